' When a tree node is picked, the employee whose ecom matches the node text is looked up and shown
' in one of two forms. Rows whose chek is 2 or 3 fill a short panel on TabPage2. Any other row
' fills the full record across many controls. After either branch, datag1 and datag2 may be run,
' using table names held in TextBox47 and TextBox4, and then lode_ListView2 is called. datag1
' reads a ledger table, fills DataGridView1 with a running balance and writes debit and credit
' totals to labels. Every step goes through form-level fields such as data_row11 and the data_set
' fields, so each call replaces what the last one left.
Imports System.Data.SqlClient
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports CrystalDecisions.ReportSource

Partial Public Class Form123
    Inherits System.Windows.Forms.Form

    Private Sub TreeView1_AfterSelect(ByVal sender As System.Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles TreeView1.AfterSelect
        Try
            d = e.Node.Text
            selected_mat = d
            ' The node text is passed as the @ecom parameter rather than pasted into the SQL text.
            strSQL11 = "select * from employee where ecom = @ecom"
            data_adapter11 = New SqlDataAdapter(strSQL11, CSUD)
            data_adapter11.SelectCommand.Parameters.AddWithValue("@ecom", selected_mat)
            data_set11 = New DataSet
            data_adapter11.Fill(data_set11)
            ' kk11 is the index of the last matching row, or -1 when nothing matches. When several
            ' rows match, the last one is used.
            kk11 = data_set11.Tables(0).Rows.Count - 1
            If kk11 >= 0 Then
                data_row11 = data_set11.Tables(0).Rows(kk11)
                chh = data_row11("chek")
                ' For example, chek = 2 fills only the number, name and eprime boxes and switches
                ' to TabPage2. Every other value takes the full branch below.
                If chh = 3 Or chh = 2 Then
                    TextBox1.Text = data_row11("enumber")
                    TextBox2.Text = data_row11("ename")
                    TextBox3.Text = data_row11("eprime")
                    TabControl1.SelectTab(TabPage2)
                Else
                    ' Calling Focus tries to move input focus to TabPage2. Only when that returns
                    ' True does the tab control switch to TabPage3.
                    If TabPage2.Focus = True Then TabControl1.SelectTab(TabPage3)
                    TextBox19.Text = data_row11("enumber")
                    TextBox18.Text = data_row11("ename")
                    old_sales = data_row11("ename")
                    Label27.Text = data_row11("ename")
                    Label150.Text = data_row11("enumber")


                    TextBox16.Text = data_row11("mother")
                    TextBox15.Text = data_row11("father")
                    ComboBox11.Text = data_row11("taa70")
                    TextBox17.Text = data_row11("bplace")
                    DateTimePicker2.Value = data_row11("bdate")
                    DateTimePicker15.Value = data_row11("bdate")
                    ' An empty taa66 puts today's date in the picker. Otherwise the stored text is
                    ' converted to a date, and text that is not a date raises and goes to the
                    ' outer Catch.
                    If data_row11("taa66") = "" Then DateTimePicker14.Value = Now() Else DateTimePicker14.Value = data_row11("taa66")
                    TextBox19.Text = data_row11("enumber")
                    ComboBox3.Text = data_row11("study")
                    ComboBox5.Text = data_row11("eaddress")
                    TextBox5.Text = data_row11("phon1")
                    TextBox9.Text = data_row11("phon2")
                    Label31.Text = data_row11("mob1")
                    ComboBox6.Text = data_row11("eprime")
                    ComboBox4.Text = data_row11("pacount")
                    TextBox20.Text = data_row11("sacount")
                    DateTimePicker3.Value = data_row11("hdate")
                    ComboBox2.Text = data_row11("payment")
                    TextBox6.Text = data_row11("taa01")
                    TextBox11.Text = data_row11("taa65")
                    TextBox22.Text = data_row11("taa67")
                    TextBox65.Text = data_row11("taa68")
                    TextBox30.Text = data_row11("taa69")
                    TextBox61.Text = data_row11("taa72")
                    TextBox62.Text = data_row11("taa73")
                    TextBox63.Text = data_row11("taa74")
                    TextBox66.Text = data_row11("taa75")
                    TextBox64.Text = data_row11("taa76")
                    TextBox69.Text = data_row11("taa84")
                    TextBox70.Text = data_row11("taa85")
                    ' Each flag column sets its check box and the matching chhh field together.
                    ' The value "1" gives checked and "1"; anything else gives unchecked and "0".
                    If data_row11("taa77") = "1" Then CheckBox1.Checked = True : chhh1 = "1" Else CheckBox1.Checked = False : chhh1 = "0"
                    If data_row11("taa78") = "1" Then CheckBox4.Checked = True : chhh4 = "1" Else CheckBox4.Checked = False : chhh4 = "0"
                    If data_row11("taa79") = "1" Then CheckBox5.Checked = True : chhh5 = "1" Else CheckBox5.Checked = False : chhh5 = "0"
                    If data_row11("taa80") = "1" Then CheckBox6.Checked = True : chhh6 = "1" Else CheckBox6.Checked = False : chhh6 = "0"
                    If data_row11("taa81") = "1" Then CheckBox7.Checked = True : chhh7 = "1" Else CheckBox7.Checked = False : chhh7 = "0"
                    If data_row11("taa83") = "1" Then CheckBox8.Checked = True : chhh8 = "1" Else CheckBox8.Checked = False : chhh8 = "0"


                    ' An agent value of 0 to 3 selects RadioButton3 to RadioButton6. Any other
                    ' value leaves the radio buttons as they were.
                    If data_row11("agent") = "0" Then
                        RadioButton3.Checked = True
                    ElseIf data_row11("agent") = "1" Then
                        RadioButton4.Checked = True
                    ElseIf data_row11("agent") = "2" Then
                        RadioButton5.Checked = True
                    ElseIf data_row11("agent") = "3" Then
                        RadioButton6.Checked = True
                    End If
                    If data_row11("pro") = 1 Then
                        RadioButton1.Checked = True
                    ElseIf data_row11("pro") = 2 Then
                        RadioButton2.Checked = True

                    End If
                    ' An empty taa86 or the value 3 selects RadioButton9, 1 selects RadioButton7,
                    ' and 2 selects RadioButton8. The empty test comes first, before the numeric
                    ' comparisons.
                    If data_row11("taa86") = "" Then
                        RadioButton9.Checked = True
                    ElseIf data_row11("taa86") = 1 Then
                        RadioButton7.Checked = True
                    ElseIf data_row11("taa86") = 2 Then
                        RadioButton8.Checked = True
                    ElseIf data_row11("taa86") = 3 Then
                        RadioButton9.Checked = True
                    End If

                    TextBox49.Text = data_row11("a_percent")
                    rr1 = 1
                    ' Each DateTimePicker assignment on these packed lines converts the column to
                    ' a date. A value that is not a date raises at that point, and the fields
                    ' after it keep their earlier values.
                    ComboBox1.Text = data_row11("taa02") : TextBox12.Text = data_row11("taa03") : TextBox10.Text = data_row11("taa04") : TextBox14.Text = data_row11("taa05")
                    TextBox67.Text = data_row11("taa06") : TextBox68.Text = data_row11("taa07") : TextBox13.Text = data_row11("taa08") : TextBox24.Text = data_row11("taa09")
                    TextBox23.Text = data_row11("taa10") : DateTimePicker4.Value = data_row11("taa11") : TextBox29.Text = data_row11("taa12") : TextBox27.Text = data_row11("taa13")
                    DateTimePicker5.Value = data_row11("taa14") : TextBox26.Text = data_row11("taa15") : DateTimePicker6.Value = data_row11("taa16") : TextBox25.Text = data_row11("taa17")
                    DateTimePicker7.Value = data_row11("taa18") : TextBox28.Text = data_row11("taa19") : TextBox32.Text = data_row11("taa20") : TextBox31.Text = data_row11("taa21")
                    ' TextBox30 was already given taa69 above. This later assignment from taa24 is
                    ' the value that stays.
                    DateTimePicker8.Value = data_row11("taa22") : DateTimePicker9.Value = data_row11("taa23") : TextBox30.Text = data_row11("taa24") : TextBox33.Text = data_row11("taa25")
                    TextBox37.Text = data_row11("taa26") : TextBox36.Text = data_row11("taa27") : DateTimePicker11.Value = data_row11("taa28") : DateTimePicker10.Value = data_row11("taa29")
                    ComboBox7.Text = data_row11("taa30") : TextBox34.Text = data_row11("taa31") : TextBox38.Text = data_row11("taa32") : TextBox41.Text = data_row11("taa33")
                    TextBox40.Text = data_row11("taa34") : DateTimePicker12.Value = data_row11("taa35") : TextBox47.Text = data_row11("taa36") : TextBox4.Text = data_row11("taa37")
                    TextBox7.Text = data_row11("taa38") : TextBox59.Text() = data_row11("taa57")

                    If data_row11("taa41") = "" Then DateTimePicker13.Value = Now() Else DateTimePicker13.Value = data_row11("taa41")
                    ComboBox9.Text = data_row11("taa40")
                    ' Val reads the leading number from the text, so "12abc" gives 12 and an empty
                    ' value gives 0.
                    TextBox8.Text = Val(data_row11("taa39"))


                    TextBox35.Text = Val(data_row11("taa43"))
                    TextBox48.Text = Val(data_row11("taa44"))
                    TextBox50.Text = Val(data_row11("taa45"))
                    TextBox51.Text = Val(data_row11("taa46"))
                    TextBox52.Text = Val(data_row11("taa47"))
                    TextBox53.Text = Val(data_row11("taa48"))
                    TextBox54.Text = Val(data_row11("taa50"))
                    TextBox55.Text = Val(data_row11("taa51"))
                    TextBox57.Text = Val(data_row11("taa52"))
                    TextBox56.Text = Val(data_row11("taa53"))
                    TextBox58.Text = Val(data_row11("taa54"))

                    Label106.Text = Val(data_row11("taa42"))
                    Label113.Text = Val(data_row11("taa49"))
                    Label115.Text = Val(data_row11("taa55"))
                    Label125.Text = Val(data_row11("taa56"))
                    Label131.Text = data_row11("taa61")
                    Label133.Text = data_row11("taa62")
                    Label136.Text = data_row11("taa63")
                    Label140.Text = data_row11("taa64")
                    Label132.Text = data_row11("taa71")
                    ListBox1.Visible = False
                    ListBox2.Visible = False
                    ListBox22.Visible = False

                    TextBox60.Text = data_row11("taa59")
                    ComboBox8.Text = data_row11("taa58")
                    ' taa60 may hold a digit code or a status word. For example, "3" or its word
                    ' selects Items(3). Empty, "0" and the two working-status words select
                    ' Items(0), and any unrecognised value also falls back to Items(0).
                    If data_row11("taa60") = "0" Or data_row11("taa60") = "" Or data_row11("taa60") = "يعمل" Or data_row11("taa60") = "على رأس العمل" Then
                        ComboBox10.Text = ComboBox10.Items(0)
                    ElseIf data_row11("taa60") = "1" Or data_row11("taa60") = "مستقيل" Then
                        ComboBox10.Text = ComboBox10.Items(1)
                    ElseIf data_row11("taa60") = "2" Or data_row11("taa60") = "مفصول" Then
                        ComboBox10.Text = ComboBox10.Items(2)
                    ElseIf data_row11("taa60") = "3" Or data_row11("taa60") = "مجمد" Then
                        ComboBox10.Text = ComboBox10.Items(3)
                    ElseIf data_row11("taa60") = "4" Or data_row11("taa60") = "متغيب عن العمل" Then
                        ComboBox10.Text = ComboBox10.Items(4)
                    Else
                        ComboBox10.Text = ComboBox10.Items(0)
                    End If

                End If

                ' This runs for both branches. In the chek 2 or 3 branch, TextBox47 and TextBox4
                ' are not refilled, so they still hold the names from the previous selection.
                If TextBox47.Text.Trim <> "" Then
                    datag1(TextBox47.Text.Trim)
                End If
                If TextBox4.Text.Trim <> "" Then
                    datag2(TextBox4.Text.Trim)
                End If
                ComboBox12.Text = data_row11("taa82")
                lode_ListView2()
            Else
                ' When no employee matches, only ListView2 and the two header labels are cleared.
                ' All other controls keep the previous employee's data.
                ListView2.Items.Clear()
                Label27.Text = ""
                Label150.Text = ""

            End If
        Catch ex As Exception
            ' Any failure while loading or converting a column ends the handler here, with code
            ' A2959.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2959")
        End Try

    End Sub
    ''' <summary>
    ''' Builds a statement for one ledger table: rows in date order, a running balance per row, and
    ''' closing totals in Label69, Label73, Label68, Label71, Label64 and Label45.
    ''' </summary>
    Sub datag1(ByVal t1 As String)
        Dim dab As Decimal
        Dim dae As Decimal
        Try
            Try
                ' The table name passes through Modify_table three times in a row. It is then
                ' concatenated into the SQL, since a table name cannot be sent as a parameter.
                name2 = Modify_table(t1)
                name2 = Modify_table(name2)
                name2 = Modify_table(name2)
                ' Ordering by dedate and then orderz makes the running balance build up in ledger
                ' order.
                strSQL10 = "select * from " & name2 & " order by dedate,orderz asc"
                data_adapter10 = New SqlDataAdapter(strSQL10, CSUD)
                data_set10 = New DataSet
                data_adapter10.Fill(data_set10)
                ' An empty table gives kk10 = -1, so the loop below does not run and all totals
                ' come out as 0.
                kk10 = data_set10.Tables(0).Rows.Count - 1
            Catch ex As Exception
                ' If the query fails, the grid and totals are cleared and the message is shown.
                DataGridView1.Rows.Clear()
                Label69.Text = "" : Label73.Text = "" : Label68.Text = "" : Label71.Text = ""
                Label64.Text = "" : Label45.Text = ""
                MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2969")
                Exit Sub
            End Try

            ' The grid is emptied first so that row i of the grid lines up with row i of the
            ' table.
            DataGridView1.Rows.Clear()
            For i As Integer = 0 To kk10
                data_row10 = data_set10.Tables(0).Rows(i)
                DataGridView1.Rows.Add()
                ' dab and dae start at 0 and collect the debit and credit totals. Val turns blank
                ' or non-numeric leading text into 0.
                dab += Val(data_row10("debt"))
                dae += Val(data_row10("credit"))
                DataGridView1(0, i).Value = data_row10("dedate")
                ' A zero debit or credit is shown as a blank cell.
                If Val(data_row10("debt")) = 0 Then
                    DataGridView1(1, i).Value = ""
                Else
                    DataGridView1(1, i).Value = data_row10("debt")
                End If
                If Val(data_row10("credit")) = 0 Then
                    DataGridView1(2, i).Value = ""
                Else
                    DataGridView1(2, i).Value = data_row10("credit")
                End If
                ' When both debit and credit are zero, the debit cell shows "0" so the row is not
                ' left empty.
                If Val(data_row10("debt")) = 0 And Val(data_row10("credit")) = 0 Then DataGridView1(1, i).Value = "0"
                DataGridView1(3, i).Value = data_row10("declaration")
                ' Column 4 holds the running balance. For example, a debit of 100 followed by a
                ' credit of 30 shows 100 on the first row and 70 on the second.
                DataGridView1(4, i).Value = dab - dae
                DataGridView1(5, i).Value = data_row10("bkind")
                DataGridView1(6, i).Value = data_row10("bnumber")

            Next
            ' Colouring and row numbering run only after every row has been added.
            coloring_rows_DataGridView(DataGridView1)
            AutoNumberDataGridRows(DataGridView1)

            Label69.Text = dab
            Label73.Text = dae
            ' A positive net goes to Label68, and a negative net goes to Label71 as its absolute
            ' value. For example, dab 100 and dae 130 give Label71 = 30 and Label68 = 0.
            If (dab - dae) > 0 Then
                Label68.Text = dab - dae
                Label71.Text = 0

            ElseIf (dab - dae) < 0 Then
                Label71.Text = Math.Abs(dab - dae)
                Label68.Text = 0

            ElseIf (dab - dae) = 0 Then
                Label71.Text = 0
                Label68.Text = 0

            End If
            ' Each side is topped up by the opposite balance, so both labels equal the larger
            ' total. With the example above, Label64 = 100 + 30 = 130 and Label45 = 130 + 0 = 130.
            Label64.Text = Val(Label69.Text) + Val(Label71.Text)
            Label45.Text = Val(Label73.Text) + Val(Label68.Text)
        Catch ex As Exception
            ' Errors while filling the grid or labels after a successful query end up here, with
            ' the same code as the query failure.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2969")
        End Try

    End Sub

End Class
