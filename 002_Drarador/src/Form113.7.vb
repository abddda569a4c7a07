' Loads the account picked in TreeView1 into the form's edit controls. The handler looks the
' account up in treetable by its node text and copies the row's fields into text boxes, combo
' boxes, check boxes and radio buttons. Stored codes become Arabic or English labels according to
' close_lan. The row's cchek value decides which panels and check boxes can be edited. For cchek 0
' or 1 the handler then reads the account's movement table, whose name comes from passing the
' account name through Modify_table three times, and shows the debit, credit and balance totals.
' Results are kept in form-level fields such as d, data_row12, data_set, xnew, ki and updat, so
' they outlast the call.
Imports Interop
Imports System.Data.SqlClient
Imports System.Math
Imports Microsoft.VisualBasic.FileIO.FileSystem
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports System.Drawing.Imaging
Imports System.Data
Imports System.Management
Imports System.IO.Ports
Imports DevComponents.DotNetBar
Partial Public Class Form113
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Whenever a node is selected, this handler sets the shared account fields and refreshes the
    ''' controls; any exception not caught inside is reported through the outer Catch.
    ''' </summary>
    Private Sub TreeView1_AfterSelect(sender As Object, e As TreeViewEventArgs) Handles TreeView1.AfterSelect
        Dim strSQL1 As String
        Dim debt_total1 As Decimal = 0
        Dim cred_total1 As Decimal = 0
        Dim mo_tot3 As Decimal
        Dim k21 As Integer
        Dim kk1 As Integer
        Dim x1 As Integer
        Dim data_row1 As DataRow
        Dim trea14 As String
        Dim trea16 As String
        Try
            ' While f_lod_113 is 2 a selection is ignored entirely, and no field or control is
            ' touched.
            If f_lod_113 = 2 Then
                Exit Sub

            End If
            ' come is set to 2 before the updat check, so it changes even when the load is
            ' skipped.
            come = 2
            ' While updat is 1 the handler only sets exi to 1 and returns; updat goes back to 0
            ' only at the end of a full load.
            If updat = 1 Then
                exi = 1
                Exit Sub
            End If
            ' xnew is cleared on every selection and is set to 1 again only for cchek values 0 and
            ' 2 below; for cchek 1 it stays 0.
            xnew = 0
            ' The trimmed node text is the account name; it is the query key, the basis of the
            ' movement table name and the value checked against acom later.
            d = e.Node.Text.Trim
            selected_mat = d
            oname = d
            Label27.Text = selected_mat
            ' Label78 is cleared here because only the cchek 0 or 1 path writes a new balance into
            ' it.
            Label78.Text = ""
            ' The menu item and the toolbar button are enabled only for a leaf node, meaning a
            ' node with no children.
            If TreeView1.SelectedNode.FirstNode Is Nothing = True Then
                ToolStripMenuItem3.Enabled = True

                ToolStripButton3.Enabled = True

            Else

                ToolStripMenuItem3.Enabled = False

                ToolStripButton3.Enabled = False

            End If
            Try
                ' The name is passed as the @acom parameter, not joined into the SQL text.
                strSQL = "select * from treetable where acom = @acom"
                data_adapter = New SqlDataAdapter(strSQL, CSUD)
                CType(data_adapter, SqlDataAdapter).SelectCommand.Parameters.AddWithValue("@acom", d)
                data_set = New DataSet
                data_adapter.Fill(data_set)
                ' If several rows share the name, the last row returned is used.
                kk12 = data_set.Tables(0).Rows.Count - 1
                ' With no row, the handler shows the message and returns after the header labels
                ' have already been updated.
                If kk12 >= 0 Then
                    data_row12 = data_set.Tables(0).Rows(kk12)
                    oname_e = data_row12.Item("trea11")
                    oname_n = data_row12.Item("anumber")
                    oname_a = data_row12.Item("aname")

                Else
                    ' The handler stops after this message, so the form is not filled from
                    ' another account's row.
                    MsgBox("الرجاء التحقق من اسم الحساب غير موجود", 64 + 524288, "تنبيه")
                    Exit Sub
                End If
            Catch ex As Exception
                ' On a query error lod_date is emptied and the handler returns before any field is
                ' filled.
                lod_date = ""
                MsgBox(ex.Message, 48, "DorroRio - A1575")
                Exit Sub
            End Try
            r_ser1 = data_row12.Item("serial")

            TextBox1.Text = data_row12.Item("anumber")
            TextBox2.Text = data_row12.Item("aname")
            TextBox4.Text = data_row12.Item("trea11")
            TextBox3.Text = data_row12.Item("aprim")
            lod_date = data_row12.Item("tdate")
            end_acc1 = data_row12.Item("aend")
            ' Each call to Modify_table takes the previous result as input, so tdd is the name
            ' after three passes; it is used below as a table name.
            tdd = Modify_table(d.Trim)
            tdd = Modify_table(tdd)
            tdd = Modify_table(tdd)
            ' Only end_acc1 values "1" to "4" change ComboBox1, and only when close_lan is "1",
            ' "2" or "3"; close_lan "1" and "3" give the Arabic text and "2" the English. Any
            ' other value leaves the previous text in place.
            If end_acc1 = "1" Then
                If close_lan = "1" Then
                    ComboBox1.Text = "ميزانية"
                ElseIf close_lan = "2" Then
                    ComboBox1.Text = "Balance"
                ElseIf close_lan = "3" Then
                    ComboBox1.Text = "ميزانية"

                End If
            ElseIf end_acc1 = "2" Then
                If close_lan = "1" Then
                    ComboBox1.Text = "أرباح وخسائر"
                ElseIf close_lan = "2" Then
                    ComboBox1.Text = "profits and losses"
                ElseIf close_lan = "3" Then
                    ComboBox1.Text = "أرباح وخسائر"

                End If
            ElseIf end_acc1 = "3" Then
                If close_lan = "1" Then
                    ComboBox1.Text = "متاجرة"
                ElseIf close_lan = "2" Then
                    ComboBox1.Text = "Trade"
                ElseIf close_lan = "3" Then
                    ComboBox1.Text = "متاجرة"

                End If
            ElseIf end_acc1 = "4" Then
                If close_lan = "1" Then
                    ComboBox1.Text = "تصنيع"
                ElseIf close_lan = "2" Then
                    ComboBox1.Text = "Manufacturing"
                ElseIf close_lan = "3" Then
                    ComboBox1.Text = "تصنيع"

                End If
            End If
            ' Val turns a non-numeric deposit into 0 instead of throwing.
            TextBox5.Text = Val(data_row12.Item("depo"))
            TextBox16.Text = data_row12.Item("trea2")
            ' trea1 codes "0" to "10" map to price-type labels, in Arabic for close_lan "1" or "3"
            ' and in English for "2". An unknown code leaves ComboBox4 unchanged.
            If close_lan = "1" Or close_lan = "3" Then
                If data_row12.Item("trea1") = "0" Then
                    ComboBox4.Text = "مستهلك"
                ElseIf data_row12.Item("trea1") = "1" Then
                    ComboBox4.Text = "مفرق"
                ElseIf data_row12.Item("trea1") = "2" Then
                    ComboBox4.Text = "تصدير"
                ElseIf data_row12.Item("trea1") = "3" Then
                    ComboBox4.Text = "موزع"
                ElseIf data_row12.Item("trea1") = "4" Then
                    ComboBox4.Text = "1/2جملة"
                ElseIf data_row12.Item("trea1") = "5" Then
                    ComboBox4.Text = "جملة"
                ElseIf data_row12.Item("trea1") = "6" Then
                    ComboBox4.Text = "آخر بيع"
                ElseIf data_row12.Item("trea1") = "7" Then
                    ComboBox4.Text = "سعرآخر بيع للزبون"
                ElseIf data_row12.Item("trea1") = "8" Then
                    ComboBox4.Text = "السعر الوسطي"
                ElseIf data_row12.Item("trea1") = "9" Then
                    ComboBox4.Text = "آخر شراء"
                ElseIf data_row12.Item("trea1") = "10" Then
                    ComboBox4.Text = "افتراضي الفاتورة"


                End If
            ElseIf close_lan = "2" Then
                If data_row12.Item("trea1") = "0" Then
                    ComboBox4.Text = "Customer"
                ElseIf data_row12.Item("trea1") = "1" Then
                    ComboBox4.Text = "Retail"
                ElseIf data_row12.Item("trea1") = "2" Then
                    ComboBox4.Text = "Export"
                ElseIf data_row12.Item("trea1") = "3" Then
                    ComboBox4.Text = "Distributor"
                ElseIf data_row12.Item("trea1") = "4" Then
                    ComboBox4.Text = "Half wholesale"
                ElseIf data_row12.Item("trea1") = "5" Then
                    ComboBox4.Text = "Wholesale"
                ElseIf data_row12.Item("trea1") = "6" Then
                    ComboBox4.Text = "Last sale"
                ElseIf data_row12.Item("trea1") = "7" Then
                    ComboBox4.Text = "Last sale customer"
                ElseIf data_row12.Item("trea1") = "8" Then
                    ComboBox4.Text = "Average price"
                ElseIf data_row12.Item("trea1") = "9" Then
                    ComboBox4.Text = "Last purchase"
                ElseIf data_row12.Item("trea1") = "10" Then
                    ComboBox4.Text = "Default invoice"


                End If
            End If
            TextBox6.Text = data_row12.Item("firm")
            TextBox7.Text = data_row12.Item("head")
            TextBox8.Text = data_row12.Item("emp1")
            TextBox9.Text = data_row12.Item("phon1")
            TextBox10.Text = data_row12.Item("phon2")
            TextBox11.Text = data_row12.Item("phon3")
            TextBox12.Text = data_row12.Item("phon4")
            TextBox13.Text = data_row12.Item("mob1")
            TextBox14.Text = data_row12.Item("mob2")
            TextBox15.Text = data_row12.Item("mob3")
            TextBox19.Text = data_row12.Item("fax1")
            TextBox20.Text = data_row12.Item("emp2")
            TextBox22.Text = data_row12.Item("fax2")
            Try
                ' If the stored tdate text cannot be assigned to the picker, the current date and
                ' time are shown instead.
                DateTimePicker1.Text = data_row12.Item("tdate")
            Catch ex As Exception
                DateTimePicker1.Value = Now


            End Try
            TextBox27.Text = data_row12.Item("trea4")
            TextBox18.Text = data_row12.Item("trea5")
            TextBox24.Text = data_row12.Item("trea6")
            TextBox26.Text = data_row12.Item("trea7")
            TextBox25.Text = data_row12.Item("trea8")
            ' A stored "0" in trea22 to trea25 is shown as an empty box rather than as 0.
            If data_row12.Item("trea22") = "0" Then
                TextBox30.Text = ""
            Else
                TextBox30.Text = data_row12.Item("trea22")
            End If
            If data_row12.Item("trea23") = "0" Then
                TextBox28.Text = ""
            Else
                TextBox28.Text = data_row12.Item("trea23")

            End If
            If data_row12.Item("trea24") = "0" Then
                TextBox23.Text = ""
            Else
                TextBox23.Text = data_row12.Item("trea24")

            End If
            If data_row12.Item("trea25") = "0" Then
                TextBox32.Text = ""
            Else
                TextBox32.Text = data_row12.Item("trea25")

            End If

            ' A "0" or empty trea26 is shown as the fixed show-all entry.
            If data_row12.Item("trea26") = "0" Or data_row12.Item("trea26") = "" Then
                ComboBox5.Text = "عرض الكل"
            Else

                ComboBox5.Text = data_row12.Item("trea26")

            End If
            ' As with trea14 below, a "0" value is shown as an empty combo text.
            trea16 = data_row12.Item("trea16")
            If trea16 = "0" Then
                trea16 = ""
            End If
            ComboBox3.Text = trea16
            TextBox17.Text = data_row12.Item("trea17")
            If data_row12.Item("trea18") = "1" Then

                CheckBox3.Checked = True
            Else

                CheckBox3.Checked = False
            End If
            If data_row12.Item("trea19") = "1" Then

                CheckBox4.Checked = True
            Else

                CheckBox4.Checked = False
            End If
            If data_row12.Item("trea20") = "1" Then

                CheckBox5.Checked = True
            Else

                CheckBox5.Checked = False
            End If
            trea14 = data_row12.Item("trea14")
            If trea14 = "0" Then
                trea14 = ""
            End If
            ComboBox2.Text = trea14
            ' Only "0" and "1" set CheckBox2; any other trea15 value leaves the box as the
            ' previous account left it.
            If data_row12.Item("trea15") = "0" Then

                CheckBox2.Checked = False
            ElseIf data_row12.Item("trea15") = "1" Then

                CheckBox2.Checked = True
            End If
            ' data_set still holds the treetable result here, so this reads the same last row as
            ' data_row12 and keeps it as data_row for the checks that follow.
            kkk = data_set.Tables(0).Rows.Count - 1
            If kkk >= 0 Then
                data_row = data_set.Tables(0).Rows(kkk)
                If data_row.Item("acom") = d Then

                    ch = data_row.Item("cchek")

                    ' ki is 1 only when cchek is 1 and 0 for every other value.
                    If data_row.Item("cchek") = 1 Then
                        ki = 1
                    Else
                        ki = 0
                    End If


                    ' For cchek "2", xnew becomes 1 and Panel2, Panel3 and the three check boxes
                    ' are disabled. For "0" the same happens except that Panel3 stays enabled. For
                    ' "1" everything is enabled and RadioButton7 is chosen.
                    If data_row.Item("cchek") = "2" Then
                        xnew = 1
                        Panel2.Enabled = False
                        Panel5.Enabled = True
                        Panel3.Enabled = False
                        RadioButton6.Checked = True
                        CheckBox3.Enabled = False
                        CheckBox4.Enabled = False
                        CheckBox5.Enabled = False
                        ch = 2


                    ElseIf data_row.Item("cchek") = "0" Then
                        xnew = 1

                        Panel2.Enabled = False
                        Panel5.Enabled = True
                        Panel3.Enabled = True
                        RadioButton6.Checked = True
                        CheckBox3.Enabled = False
                        CheckBox4.Enabled = False
                        CheckBox5.Enabled = False




                    ElseIf data_row.Item("cchek") = "1" Then
                        Panel2.Enabled = True
                        Panel5.Enabled = True
                        Panel3.Enabled = True
                        RadioButton7.Checked = True
                        CheckBox3.Enabled = True
                        CheckBox4.Enabled = True
                        CheckBox5.Enabled = True
                    End If


                    ' RadioButton8 is only ever turned on here; when trea21 is not "1" it keeps
                    ' its earlier state.
                    If data_row.Item("trea21") = "1" Then
                        RadioButton8.Checked = True
                    End If

                    ' For a credeb other than 1 or 2, RadioButton1 is checked and RadioButton2 is
                    ' explicitly cleared.
                    If data_row.Item("credeb") = 1 Then

                        RadioButton1.Checked = True
                    ElseIf data_row.Item("credeb") = 2 Then

                        RadioButton2.Checked = True
                    Else
                        RadioButton1.Checked = True

                        RadioButton2.Checked = False
                    End If
                    ' trea3 values 0, 1 and 2 select RadioButton5, RadioButton4 and RadioButton3;
                    ' any other value leaves the group unchanged.
                    If data_row.Item("trea3") = 0 Then

                        RadioButton5.Checked = True
                    ElseIf data_row.Item("trea3") = 1 Then

                        RadioButton4.Checked = True
                    ElseIf data_row.Item("trea3") = 2 Then

                        RadioButton3.Checked = True

                    End If
                    ' Panel5 is decided last, so for cchek 2 it ends up disabled even though the
                    ' branch above enabled it.
                    If data_row.Item("cchek") = 2 Then
                        Panel5.Enabled = False
                    Else
                        Panel5.Enabled = True

                    End If

                End If
            End If

            ' This runs outside the acom check and sets the radio pair again. For cchek 2 it
            ' clears both, undoing the RadioButton6 choice made above.
            If data_row.Item("cchek") = "0" Then
                RadioButton6.Checked = True
                RadioButton7.Checked = False
            ElseIf data_row.Item("cchek") = "1" Then
                RadioButton6.Checked = False
                RadioButton7.Checked = True

            ElseIf data_row.Item("cchek") = "2" Then
                RadioButton6.Checked = False
                RadioButton7.Checked = False

            End If
            If data_row.Item("trea21") = "1" Then
                RadioButton8.Checked = True
            End If


            ' Control.Focus returns True only if focus actually moved to TabPage7, so lode_haraka1
            ' runs only then; the call also moves the focus as a side effect.
            If TabPage7.Focus() = True Then
                lode_haraka1()

            End If
            ' Totals are computed only for accounts whose cchek is 0 or 1.
            If data_row.Item("cchek") = 1 Or data_row.Item("cchek") = 0 Then

                Try
                    ' The table is read in date order, then orderz, then bkind descending, so rows
                    ' appear in posting order.
                    strSQL1 = "select * from " & tdd & " order by dedate asc, orderz asc, bkind desc "
                    data_adapter = New SqlDataAdapter(strSQL1, CSUD)
                    data_set = New DataSet
                    data_adapter.Fill(data_set)
                    kk1 = data_set.Tables(0).Rows.Count - 1
                Catch ex As Exception
                    ' If that read fails, insert_table is called with the same name and the table
                    ' is read again, sorted by date alone.
                    insert_table(tdd)
                    strSQL1 = "select * from " & tdd & " order by dedate asc"
                    data_adapter = New SqlDataAdapter(strSQL1, CSUD)
                    data_set = New DataSet
                    data_adapter.Fill(data_set)
                    kk1 = data_set.Tables(0).Rows.Count - 1
                End Try
                ' data_set now holds the movement rows, while data_row still refers to the account
                ' row read earlier.
                k21 = data_set.Tables(0).Rows.Count - 1
                Try
                    For x1 = 0 To k21 _
                   Step 1
                        ' info_f keeps the current row index so the error message can show which
                        ' row failed; the totals keep whatever was summed before the failure.
                        info_f = x1
                        data_row1 = data_set.Tables(0).Rows(x1)
                        ' Non-zero debit and credit cells are rewritten in the DataTable in the
                        ' count format, and zero cells are left as they are; the sums use Val of
                        ' the stored value.
                        If Val(data_row1.Item("debt")) <> 0 Then
                            data_row1.Item("debt") = Format(Val(data_row1.Item("debt")), count)
                        End If
                        If Val(data_row1.Item("credit")) <> 0 Then
                            data_row1.Item("credit") = Format(Val(data_row1.Item("credit")), count)

                        End If

                        debt_total1 += Val(data_row1.Item("debt"))
                        cred_total1 += Val(data_row1.Item("credit"))
                    Next
                Catch ex As Exception
                    MsgBox(info_f & " " & ex.Message, 48, "DorroRio - A4981")
                End Try
                Label34.Text = ""
                Label35.Text = ""
                If debt_total1 <> 0 Then
                    debt_total1 = Format(debt_total1, count)


                Else
                    debt_total1 = 0

                End If
                If cred_total1 <> 0 Then

                    cred_total1 = Format(cred_total1, count)

                Else
                    cred_total1 = 0

                End If
                Label34.Text = debt_total1
                Label35.Text = cred_total1
                ' The balance is debit minus credit. For example, debits of 150 and credits of 40
                ' give 110 in Label78, and debits of 40 against credits of 150 give -110.
                mo_tot3 = debt_total1 - cred_total1
                If mo_tot3 <> 0 Then

                    mo_tot3 = Format(mo_tot3, count)

                Else
                    mo_tot3 = 0

                End If

                Label78.Text = mo_tot3
                ' For cchek 0 the totals already in the labels are passed through Format once
                ' more, the balance is recomputed and all three labels are written again.
                If data_row.Item("cchek") = 0 Then

                    If debt_total1 <> 0 Then

                        debt_total1 = Format(debt_total1, count)

                    Else
                        debt_total1 = 0

                    End If
                    If cred_total1 <> 0 Then

                        cred_total1 = Format(cred_total1, count)

                    Else
                        cred_total1 = 0

                    End If

                    mo_tot3 = debt_total1 - cred_total1
                    If mo_tot3 <> 0 Then

                        mo_tot3 = Format(mo_tot3, count)

                    Else
                        mo_tot3 = 0

                    End If
                    Label34.Text = debt_total1
                    Label35.Text = cred_total1

                    Label78.Text = mo_tot3
                End If
            ElseIf data_row.Item("cchek") = 2 Then
                If TabPage7.Focus() = True Then
                    scal(d.Trim)
                End If
            End If
            ' updat is cleared only when the handler reaches this point; the early returns above
            ' leave it unchanged.
            updat = 0

            ' Both list boxes are hidden after every full load.
            ListBox12.Visible = False
            ListBox2.Visible = False


        Catch ex As Exception
            MsgBox(ex.Message, 48, "DorroRio - A1583")

        End Try
    End Sub

End Class
