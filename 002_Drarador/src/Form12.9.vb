' Steps the bill screen back one bill number and reloads what it shows. The handler reads bill4
' twice: in full, to find the last bill in bnumber order and set the navigation labels' limits,
' and filtered, to get the rows of the target bill. If the user's rank reaches the bill's rank,
' each row is formatted and copied into the billshow table with blank padding rows, then re-read
' for the grid, and the header controls are filled from the bill's last row. Otherwise, or when
' the bill has no rows, the header is reset and a notice label is shown. It reads and updates
' form-level state such as now_number_bill12, cr11, kk19 and the add/add_update flags.
Imports DevComponents.DotNetBar
Imports DevComponents.Editors
Imports DevComponents.AdvTree
Imports System.Data
Imports System.Data.OleDb
Imports System.Data.DataTable
Imports CrystalDecisions.CrystalReports.Engine
Imports DevComponents.DotNetBar.Controls

Partial Public Class Form12
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Moves to the previous bill; every Exit Sub inside the Try still runs the Finally block, so
    ''' the cursor and progress bar are always restored.
    ''' </summary>
    Private Sub Label10_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Label10.Click
        Try

            Me.Cursor = Cursors.WaitCursor
            ListBox3.Items.Clear()

            ' In this state the click is handed to Label13_Click with action set to 1, and nothing
            ' below runs.
            If xxxl = 1 And k = h + 1 And cr11 > -1 Then
                Label13_Click(sender, e)
                action = 1
                Exit Sub
            End If

            ' The target number is computed before any change, so at bill 1 (dd = 0) the handler
            ' leaves now_number_bill12 and the navigation labels untouched.
            dd = now_number_bill12 - 1

            If dd <= 0 Then
                Exit Sub
            End If
            dd = Modify_num(dd)
            ' The full ordered list is loaded only so that its last row (data_row18) supplies the
            ' highest bnumber for the button checks at the end.
            strSQL18 = "select * from bill4 order by bnumber"
            data_adapter18 = New SqlClient.SqlDataAdapter(strSQL18, CSUD)
            data_set18 = New DataSet
            data_adapter18.Fill(data_set18)
            ' An empty bill4 table skips the whole display update and disables all four navigation
            ' labels.
            kk18 = data_set18.Tables(0).Rows.Count - 1
            If kk18 >= 0 Then

                Me.data_row18 = data_set18.Tables(0).Rows(kk18)

                ' The counter is decremented only after bill4 is known to have rows; TextBox1
                ' shows the new number.
                now_number_bill12 = now_number_bill12 - 1

                TextBox1.Text = now_number_bill12
                strSQL19 = "select * from bill4 where bnumber = @bnumber "

                data_adapter19 = New SqlClient.SqlDataAdapter(strSQL19, CSUD)
                ' The lookup uses dd as returned by Modify_num, not the raw counter, and is passed
                ' as a parameter rather than joined into the SQL text.
                data_adapter19.SelectCommand.Parameters.AddWithValue("@bnumber", If(dd, ""))
                data_set19 = New DataSet
                data_adapter19.Fill(data_set19)
                kk19 = data_set19.Tables(0).Rows.Count - 1
                If kk19 >= 0 Then
                    Me.data_row19 = data_set19.Tables(0).Rows(kk19)
                End If

                ' No rows for this number: the header is reset to its placeholder values, Label115
                ' is shown, the edit labels are disabled and the empty result is bound to the
                ' grid.
                If kk19 < 0 Then
                    Label115.Visible = True
                    Label115.BringToFront()
                    Label116.Visible = False

                    Label14.Enabled = False
                    Label15.Enabled = False
                    Label44.Enabled = False

                    TextBox7.Text = ""
                    TextBox3.Text = ""
                    Label29.Text = "0000"
                    Label23.Text = "0000"
                    TextBox2.Text = ""
                    TextBox6.Text = "00"
                    TextBox8.Text = "00"
                    Label22.Text = "0000"
                    Label2.Text = "0000"
                    Label24.Text = "0000"
                    Label48.Text = "00"
                    ComboBox4.Text = ""
                    ComboBox2.Text = ""
                    ComboBox1.Text = ""
                    DomainUpDown1.Text = 1
                    DateTimePicker1.Text = new_date

                    If use_valid = 1 Then
                        DisplayResults55()
                    ElseIf use_kind = 0 Then
                        DisplayResults555()
                    ElseIf use_kind = 1 Then
                        DisplayResults1()
                    End If
                    DataGrid1.DataSource = data_set19.Tables(0)
                ElseIf kk19 >= 0 Then
                    Label115.Visible = False

                    ' data_row19 is still the last row taken above, so its brank decides access
                    ' for the whole bill.
                    If urank >= data_row19("brank") Then
                        ' billshow is emptied first so that rows from the previously shown bill do
                        ' not stay in the grid.
                        delet_record100("billshow")
                        For i = 0 To kk19  '*** الاستعلام عن الملف **
                            Me.data_row19 = data_set19.Tables(0).Rows(i)

                            ' Each numeric column is rewritten with the count format, or set to 0
                            ' when Val reads it as zero, before being copied into billshow.
                            If Val(data_row19("a_out")) <> 0 Then
                                data_row19("a_out") = Format(Val(data_row19("a_out")), count)
                            Else
                                data_row19("a_out") = (0)
                            End If

                            If Val(data_row19("ppu")) <> 0 Then
                                data_row19("ppu") = Format(Val(data_row19("ppu")), count)
                            Else
                                data_row19("ppu") = (0)
                            End If

                            If Val(data_row19("msum")) <> 0 Then
                                data_row19("msum") = Format(Val(data_row19("msum")), count)
                            Else
                                data_row19("msum") = (0)
                            End If


                            If Val(data_row19("discount")) <> 0 Then
                                data_row19("discount") = Format(Val(data_row19("discount")), count)
                            Else
                                data_row19("discount") = (0)
                            End If


                            insert_record100("billshow", data_row19("material"), data_row19("a_out"), data_row19("unite"), data_row19("ppu"), data_row19("bill2"), data_row19("discount"), data_row19("msum"), data_row19("v_end"), data_row19("s_house"), 0, 0, 0)

                        Next i
                        kkshow = 60  'число строк на екране
                        ' For example, 3 bill rows give kk19 = 2 and kkshow = 58; the inclusive
                        ' loop then adds 59 blank rows, 62 in total. With more than 61 bill rows
                        ' kkshow is negative and no padding is added.
                        kkshow = kkshow - kk19
                        For i = 0 To kkshow
                            insert_record100("billshow", "", "", "", "", "", "", "", "", "", "", "", "")
                        Next i
                        ' billshow is read back so that the grid shows the formatted rows plus the
                        ' padding, not the raw bill4 rows.
                        strSQL100 = "select * from billshow "
                        data_adapter100 = New SqlClient.SqlDataAdapter(strSQL100, CSUD)
                        data_set100 = New DataSet
                        data_adapter100.Fill(data_set100)
                        kk100 = data_set100.Tables(0).Rows.Count - 1
                        If use_valid = 1 Then
                            DisplayResults55()
                        ElseIf use_kind = 0 Then
                            DisplayResults_use_kind()
                        ElseIf use_kind = 1 Then
                            DisplayResults1()
                        End If
                        DataGrid1.DataSource = data_set100.Tables(0)

                        Label115.Visible = False : Label116.Visible = False
                        ' The edit labels and MenuItem4 are enabled only when the matching urebuy
                        ' permission is non-zero.
                        Label14.Enabled = (urebuyd <> 0) : Label15.Enabled = (urebuyu <> 0) : MenuItem4.Enabled = (urebuyu <> 0)
                        Label44.Enabled = (urebuyp <> 0)
                        ' Header fields come from data_row19, which after the loop is the bill's
                        ' last row.
                        now_orderz = data_row19("orderz")
                        TextBox2.Text = data_row19("acount")
                        TextBox7.Text = data_row19("scubnum")
                        TextBox3.Text = data_row19("declaration")
                        If Val(data_row19("fdiscount")) <> 0 Then
                            data_row19("fdiscount") = Format(Val(data_row19("fdiscount")), count)
                        Else
                            data_row19("fdiscount") = (0)
                        End If

                        If Val(data_row19("transport")) <> 0 Then
                            data_row19("transport") = Format(Val(data_row19("transport")), count)
                        Else
                            data_row19("transport") = (0)
                        End If


                        TextBox6.Text = data_row19("fdiscount")
                        TextBox8.Text = data_row19("transport")

                        ' A diskind value other than 0, 1 or 2 leaves the radio buttons as they
                        ' were.
                        If data_row19("diskind") = 0 Then
                            RadioButton1.Checked = True
                        ElseIf data_row19("diskind") = 1 Then
                            RadioButton3.Checked = True
                        ElseIf data_row19("diskind") = 2 Then
                            RadioButton4.Checked = True
                        End If


                        If Val(data_row19("aco_bal")) <> 0 Then
                            data_row19("aco_bal") = Format(Val(data_row19("aco_bal")), count)
                        Else
                            data_row19("aco_bal") = (0)
                        End If

                        Label29.Text = data_row19("aco_bal")
                        DomainUpDown1.Text = data_row19("brank")
                        ComboBox1.Text = data_row19("payway")
                        ComboBox2.Text = data_row19("place")
                        ComboBox4.Text = data_row19("opp_aco")

                        ' The lode_ComboBox values keep a copy of the loaded m_center, m_discount
                        ' and m_tran values next to the combo box text.
                        ComboBox7.Text = data_row19("m_center")
                        lode_ComboBox7 = data_row19("m_center")
                        ComboBox8.Text = data_row19("m_discount")
                        lode_ComboBox8 = data_row19("m_discount")
                        ComboBox9.Text = data_row19("m_tran")
                        lode_ComboBox9 = data_row19("m_tran")
                        DateTimePicker1.Text = data_row19("bdate")
                        Label78.Text = data_row19("bname")
                        TextBox6.Text = data_row19("fdiscount")
                        TextBox8.Text = data_row19("transport")
                        ' cr11 holds the index of the last row and Label48 the row count, so 3
                        ' rows give cr11 = 2 and Label48 = 3.
                        cr11 = kk19
                        Label48.Text = kk19 + 1
                        ' An empty bill1 or bill3 counts as 0, and any value that is not positive
                        ' is shown as "0000".
                        If data_row19("bill1") = "" Then
                            bi = 0
                        Else
                            bi = data_row19("bill1")
                        End If
                        If bi > 0 Then
                            Label22.Text = Format(bi, count)
                        Else
                            Label22.Text = "0000"
                        End If
                        If data_row19("bill3") = "" Then
                            bbi = 0
                        Else
                            bbi = data_row19("bill3")
                        End If
                        If bbi > 0 Then
                            Label23.Text = Format(bbi, count)
                        Else
                            Label23.Text = "0000"
                        End If

                        ' Label2 shows the sum of the final discount and bill3 as read by Val; for
                        ' example 5 and 20 give 25. Both being zero, or a negative sum, shows
                        ' "0000".
                        If TextBox6.Text = 0 And Label23.Text = 0 Then
                            bib = 0
                        Else
                            bib = Val(TextBox6.Text) + Val(Label23.Text)
                        End If

                        If bib > 0 Then
                            Label2.Text = Format(bib, count)
                        Else
                            Label2.Text = "0000"
                        End If

                        bbii = data_row19("price")
                        If bbii > 0 Then
                            Label24.Text = Format(bbii, count)
                        Else
                            Label24.Text = "0000"
                        End If
                    Else

                        ' Rank too low: Label116 is shown instead of the bill, the header is
                        ' cleared and only the bill's rank is displayed.
                        Label115.Visible = False : Label116.Visible = True
                        Label14.Enabled = False
                        Label15.Enabled = False
                        Label44.Enabled = False


                        TextBox2.Text = ""
                        TextBox7.Text = "" : TextBox3.Text = ""
                        Label29.Text = "0000" : Label23.Text = "0000" : TextBox6.Text = "00" : TextBox8.Text = "00"
                        Label22.Text = "0000" : Label2.Text = "0000" : Label24.Text = "0000"
                        Label48.Text = "00"

                        ComboBox4.Text = "" : ComboBox2.Text = "" : ComboBox1.Text = ""
                        DomainUpDown1.Text = data_row19("brank")


                        ' The grid is rebound to the result of a query on a fixed bnumber, so the
                        ' restricted bill's rows are not placed in it.
                        dd = 9000000
                        strSQL19 = "select * from bill4 where bnumber = '" & dd & "' "

                        data_adapter19 = New SqlClient.SqlDataAdapter(strSQL19, CSUD)
                        data_set19 = New DataSet
                        data_adapter19.Fill(data_set19)
                        kk19 = data_set19.Tables(0).Rows.Count - 1

                        If use_valid = 1 Then
                            DisplayResults55()
                        ElseIf use_kind = 0 Then
                            DisplayResults555()
                        ElseIf use_kind = 1 Then
                            DisplayResults1()
                        End If
                        DataGrid1.DataSource = data_set19.Tables(0)
                    End If
                End If

                ' The labels are set by comparing the new number with the last bnumber: at bill 1
                ' the backward labels (9, 10) are disabled, and at or past the last bill the
                ' forward labels (11, 12) are disabled.
                If (now_number_bill12 = 1 And data_row18("bnumber") = 1) Then
                    Label9.Enabled = False : Label10.Enabled = False : Label11.Enabled = False : Label12.Enabled = False
                ElseIf (now_number_bill12 = 1) Then
                    ' For example, at bill 1 with a last bnumber of 5, only the forward labels
                    ' stay enabled.
                    Label9.Enabled = False : Label10.Enabled = False : Label11.Enabled = True : Label12.Enabled = True
                ElseIf (now_number_bill12 > 1 And now_number_bill12 < data_row18("bnumber")) Then
                    Label9.Enabled = True : Label10.Enabled = True : Label11.Enabled = True : Label12.Enabled = True
                ElseIf now_number_bill12 = data_row18("bnumber") Then
                    ' A number equal to or above the last bnumber gives the same state as the
                    ' previous branch.
                    Label9.Enabled = True : Label10.Enabled = True : Label11.Enabled = False : Label12.Enabled = False
                ElseIf now_number_bill12 > data_row18("bnumber") Then
                    Label9.Enabled = True : Label10.Enabled = True : Label11.Enabled = False : Label12.Enabled = False
                End If
            Else
                Label9.Enabled = False : Label10.Enabled = False : Label11.Enabled = False : Label12.Enabled = False
            End If
            ' These flags are set on every path that reaches the end of the Try, including an
            ' empty bill4, but not after the early exits.
            Label13.Enabled = False
            MenuItem7.Enabled = False
            add_update = 1
            add = "no"
        Catch ex As Exception
            ' Any failure in the queries or row conversions stops the update at that point and is
            ' shown in a message box, so the controls may be partly updated.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4633")
        Finally
            Me.Cursor = Cursors.Default
            ProgressBar1.Value = 0
        End Try


    End Sub

End Class
