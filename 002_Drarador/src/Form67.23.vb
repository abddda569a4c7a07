' Runs a sales invoice screen: item search into a pick list, quantity changes on invoice lines,
' switching between card and cash payment, and a batch pass that reloads and reprocesses saved
' bills from SQL Server through CSUD. Search text goes through TextBox1_TextChanged into
' ListView1, and a chosen entry's number goes to Add_new_item. The doi_67 flag keeps the textbox
' clearing that follows from starting another search. Quantity buttons edit the DataGridView1 row
' named by pluss_row, or the current row, and then call tut(). The batch pass loads each bill
' through TextBox4_Leave and re-runs the payment, date and Label34 handlers on it, with msg1_67
' held at 5 until the pass ends.
Imports System.Data.SqlClient
Imports System.Math
Imports System.Drawing.Printing
Imports JbsaPrintDataGridView
Imports QRCoder

Imports System.Security.Cryptography
Imports System.Drawing.Drawing2D


Imports stdole
Partial Public Class Form67
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Finds the drarador026 row whose taa02 equals the chosen entry and copies its taa01 into
    ''' ToolStripComboBox1 and branch_ar. With several matches the last row read wins; with none,
    ''' both keep their previous values.
    ''' </summary>
    Private Sub ToolStripComboBox2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripComboBox2.SelectedIndexChanged
        Try
            query13 = "select * from drarador026 where taa02=@taa02 "
            data_adapter13 = New SqlDataAdapter(query13, CSUD)
            data_adapter13.SelectCommand.Parameters.AddWithValue("@taa02", ToolStripComboBox2.Text)
            data_set13 = New DataSet()
            data_adapter13.Fill(data_set13)
            ' kk13 is the last row index, so -1 means no match and the update is skipped.
            kk13 = data_set13.Tables(0).Rows.Count - 1
            If kk13 >= 0 Then
                data_row13 = data_set13.Tables(0).Rows(kk13)

                ToolStripComboBox1.Text = data_row13("taa01")


                branch_ar = ToolStripComboBox1.Text

            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4161")
        End Try
    End Sub
    ''' <summary>
    ''' Re-applies row colouring and numbering whenever rows are added, so inserted rows pick up
    ''' both.
    ''' </summary>
    Private Sub DataGridView1_RowsAdded(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewRowsAddedEventArgs) Handles DataGridView1.RowsAdded
        Coloring_rows_DataGridView(DataGridView1)
        AutoNumberDataGridRows(DataGridView1)
    End Sub
    ''' <summary>
    ''' Live search, active only while SwitchButton2 is on. doi_67 = 1 makes one call skip the
    ''' search. The Finally block sets it back to 0 on every exit path, including that skip, so the
    ''' next keystroke searches again.
    ''' </summary>
    Private Sub TextBox1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox1.TextChanged
        Try
            If SwitchButton2.Value = True Then
                If doi_67 = 1 Then
                    Exit Sub
                End If

                ListView1.Items.Clear()
                Dim str1 As String = TextBox1.Text.Trim
                ' Fewer than two characters after trimming hides the list and stops before any
                ' query.
                If str1 = "" Or str1.Length < 2 Then
                    ListView1.Visible = False
                    Exit Sub
                End If


                ' AND binds tighter than OR, so each pair reads "field equals the text and mchek
                ' is 1, 4 or 5". A row qualifies if any of mname, mnumber, trem10 or trem11
                ' matches.
                strSQL2 = "select * from treetable1 where mname =@str1 AND mchek = '1' OR mname =@str1 AND mchek = '4' OR mname =@str1 AND mchek = '5' or mnumber =@str1 AND mchek = '1' or mnumber =@str1 AND mchek = '4' or mnumber =@str1 AND mchek = '5' or trem10 =@str1 AND mchek = '1' or trem10 =@str1 AND mchek = '4' or trem10 =@str1 AND mchek = '5' or trem11 =@str1 AND mchek = '1' or trem11 =@str1 AND mchek = '4' or trem11 =@str1 AND mchek = '5' order by mname, mnumber asc"
                data_adapter2 = New SqlDataAdapter(strSQL2, CSUD)
                data_adapter2.SelectCommand.Parameters.AddWithValue("@str1", str1)
                data_set2 = New DataSet()
                data_adapter2.Fill(data_set2)
                kk2 = data_set2.Tables(0).Rows.Count - 1
                If kk2 < 0 Then
                    ListView1.Visible = False
                End If


                ' Uses the same filter with substring matching; its result replaces data_set2 and
                ' is what fills the list. For example, "ab" finds both "ab" and "Cable".
                strSQL2 = "select * from treetable1 where mname like '%' + @str1 + '%' AND mchek = '1' OR mname like '%' + @str1 + '%' AND mchek = '4' OR mname like '%' + @str1 + '%' AND mchek = '5' or mnumber like '%' + @str1 + '%' AND mchek = '1' or mnumber like '%' + @str1 + '%' AND mchek = '4' or mnumber like '%' + @str1 + '%' AND mchek = '5' or trem10 like '%' + @str1 + '%' AND mchek = '1' or trem10 like '%' + @str1 + '%' AND mchek = '4' or trem10 like '%' + @str1 + '%' AND mchek = '5' or trem11 like '%' + @str1 + '%' AND mchek = '1' or trem11 like '%' + @str1 + '%' AND mchek = '4' or trem11 like '%' + @str1 + '%' AND mchek = '5' order by mname, mnumber asc"
                data_adapter2 = New SqlDataAdapter(strSQL2, CSUD)
                data_adapter2.SelectCommand.Parameters.AddWithValue("@str1", str1)
                data_set2 = New DataSet()
                data_adapter2.Fill(data_set2)
                kk2 = data_set2.Tables(0).Rows.Count - 1
                If kk2 < 0 Then
                    ListView1.Visible = False
                ElseIf kk2 >= 0 Then
                    For it72 = 0 To kk2

                        data_row2 = data_set2.Tables(0).Rows(it72)
                        ' Column 0 holds mnumber, which ListView1_DoubleClick reads back as the
                        ' item key; column 1 holds mname.
                        Item = ListView1.Items.Add(data_row2("mnumber")) '0
                        Item.SubItems.Add(data_row2("mname")) '1

                    Next it72
                    ListView1.Visible = True
                    ListView1.BringToFront()
                End If
                ' kk alternates between 1 and 2 to stripe the list: index 0 light blue, 1 white, 2
                ' light blue, and so on.
                Dim kk As Integer = 1
                Try

                    For i = 0 To ListView1.Items.Count - 1
                        If kk = 1 Then
                            ListView1.Items(i).BackColor = Color.LightSkyBlue
                            kk = 2

                        ElseIf kk = 2 Then
                            ListView1.Items(i).BackColor = Color.White
                            kk = 1

                        End If
                    Next

                    kk = 1
                Catch ex As Exception

                End Try
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4583")
        Finally
            doi_67 = 0
        End Try
    End Sub
    ''' <summary>
    ''' Takes the mnumber of the selected entry (the last one if several are selected) and hands it
    ''' to Add_new_item. doi_67 is set first because clearing TextBox1 afterwards raises
    ''' TextChanged, which then returns without searching or clearing the list.
    ''' </summary>
    Private Sub ListView1_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListView1.DoubleClick
        Dim xx As String
        Try

            For Each selectedItem As ListViewItem In ListView1.SelectedItems
                ' If nothing is selected, xx is still Nothing when it reaches Add_new_item.
                xx = selectedItem.SubItems.Item(0).Text.Trim
                Dim yy As String = selectedItem.SubItems.Item(1).Text.Trim
            Next

            doi_67 = 1

            Add_new_item(xx)

            TextBox1.Text = ""
            TextBox1.Select()
            TextBox1.Focus()
            ListView1.Visible = False

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4287")
        End Try
    End Sub
    ''' <summary>
    ''' Enter acts like a double-click on the selection. Escape closes the list and returns to an
    ''' empty search box without adding anything.
    ''' </summary>
    Private Sub ListView1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ListView1.KeyPress
        If e.KeyChar = Microsoft.VisualBasic.ChrW(13) Then
            ListView1_DoubleClick(sender, e)
        End If
        If e.KeyChar = Microsoft.VisualBasic.ChrW(27) Then
            ListView1.Visible = False
            TextBox1.Text = ""
            TextBox1.Select()
            TextBox1.Focus()
        End If
    End Sub
    ''' <summary>
    ''' Lowers Column3 by one on the row given by pluss_row, or on the current row when pluss_row is
    ''' negative, and never goes below 1. Column10 and Column12 both become Column7 times the new
    ''' quantity, and tut() runs in either case.
    ''' </summary>
    Private Sub Button16_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button16.Click
        If pluss_row >= 0 Then
            ' At a quantity of 1 or less the value is set to 1 and the totals are left unchanged.
            ' Example: Column7 = 2.5 and Column3 = 3 gives Column3 = 2 and Column10 = Column12 =
            ' 5.
            If Val(DataGridView1.Rows.Item(pluss_row).Cells("Column3").Value) <= 1 Then
                DataGridView1.Rows.Item(pluss_row).Cells("Column3").Value = 1
            Else
                DataGridView1.Rows.Item(pluss_row).Cells("Column3").Value = Val(DataGridView1.Rows.Item(pluss_row).Cells("Column3").Value) - 1
                DataGridView1.Rows.Item(pluss_row).Cells("Column10").Value = Val(DataGridView1.Rows.Item(pluss_row).Cells("Column7").Value) * Val(DataGridView1.Rows.Item(pluss_row).Cells("Column3").Value)
                DataGridView1.Rows.Item(pluss_row).Cells("Column12").Value = Val(DataGridView1.Rows.Item(pluss_row).Cells("Column7").Value) * Val(DataGridView1.Rows.Item(pluss_row).Cells("Column3").Value)
            End If
            tut()
        Else
            uu = DataGridView1.CurrentRow.Index
            If Val(DataGridView1.Rows.Item(uu).Cells("Column3").Value) <= 1 Then
                DataGridView1.Rows.Item(uu).Cells("Column3").Value = 1
            Else
                DataGridView1.Rows.Item(uu).Cells("Column3").Value = Val(DataGridView1.Rows.Item(uu).Cells("Column3").Value) - 1
                DataGridView1.Rows.Item(uu).Cells("Column10").Value = Val(DataGridView1.Rows.Item(uu).Cells("Column7").Value) * Val(DataGridView1.Rows.Item(uu).Cells("Column3").Value)
                DataGridView1.Rows.Item(uu).Cells("Column12").Value = Val(DataGridView1.Rows.Item(uu).Cells("Column7").Value) * Val(DataGridView1.Rows.Item(uu).Cells("Column3").Value)
            End If
            tut()
        End If
        TextBox1.Text = ""
        TextBox1.Select()
        TextBox1.Focus()
    End Sub
    ''' <summary>
    ''' Raises the quantity by one on the same row choice as Button16_Click, with no upper limit.
    ''' Example: Column7 = 4 and Column3 = 2 becomes 3, with both totals at 12, before tut() runs.
    ''' </summary>
    Private Sub Button15_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button15.Click
        If pluss_row >= 0 Then
            DataGridView1.Rows.Item(pluss_row).Cells("Column3").Value = Val(DataGridView1.Rows.Item(pluss_row).Cells("Column3").Value) + 1
            DataGridView1.Rows.Item(pluss_row).Cells("Column10").Value = Val(DataGridView1.Rows.Item(pluss_row).Cells("Column7").Value) * Val(DataGridView1.Rows.Item(pluss_row).Cells("Column3").Value)
            DataGridView1.Rows.Item(pluss_row).Cells("Column12").Value = Val(DataGridView1.Rows.Item(pluss_row).Cells("Column7").Value) * Val(DataGridView1.Rows.Item(pluss_row).Cells("Column3").Value)
            tut()
        Else
            uu = DataGridView1.CurrentRow.Index
            DataGridView1.Rows.Item(uu).Cells("Column3").Value = Val(DataGridView1.Rows.Item(uu).Cells("Column3").Value) + 1
            DataGridView1.Rows.Item(uu).Cells("Column10").Value = Val(DataGridView1.Rows.Item(uu).Cells("Column7").Value) * Val(DataGridView1.Rows.Item(uu).Cells("Column3").Value)
            DataGridView1.Rows.Item(uu).Cells("Column12").Value = Val(DataGridView1.Rows.Item(uu).Cells("Column7").Value) * Val(DataGridView1.Rows.Item(uu).Cells("Column3").Value)
            tut()
        End If
        TextBox1.Text = ""
        TextBox1.Select()
        TextBox1.Focus()
    End Sub
    ''' <summary>
    ''' Switches payment between card (on) and cash (off), recorded in pay_kind67. Card mode shows
    ''' the card inputs, locks TextBox5 to Label13's amount, and seeds TextBox22 from Label13 only
    ''' when it is zero. Cash mode hides those inputs and resets the amount and text fields to 0 or
    ''' empty.
    ''' </summary>
    Private Sub SwitchButton1_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles SwitchButton1.ValueChanged
        Try

            If SwitchButton1.Value Then

                'نظام البطاقات
                TextBox9.Visible = True

                TabItem4.Visible = True
                TabControl3.SelectedTab = TabItem4
                ComboBox12.Visible = True
                pay_kind67 = "بطاقة"

                TextBox5.Text = Label13.Text
                ' A nonzero TextBox22 is kept, so an amount already entered survives turning the
                ' switch on again.
                If Val(TextBox22.Text.Trim) = 0 Then
                    TextBox22.Text = Label13.Text
                End If
                TextBox5.Enabled = False

                TextBox9.Select()
                TextBox9.Focus()
            Else
                TextBox9.Visible = False

                TabItem4.Visible = False
                ComboBox12.Visible = False
                pay_kind67 = "نقدي"
                ' Process3_Exited relies on this reset when it toggles the switch off and on.
                ' Turning it off zeroes TextBox22, so turning it on refills it from Label13.
                TextBox5.Text = "0"
                TextBox5.Enabled = True
                TextBox22.Text = "0"
                TextBox25.Text = "0"
                TextBox27.Text = "0"
                TextBox29.Text = "0"
                Label91.Text = "0"
                Label92.Text = "0"
                TextBox9.Text = ""
                TextBox24.Text = ""
                TextBox26.Text = ""

            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4582")
        End Try
    End Sub
    ''' <summary>
    ''' Button18 and Button17 build the value in Label25 as text, appending "00" or a decimal point
    ''' to what is already there.
    ''' </summary>
    Private Sub Button18_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button18.Click
        Label25.Text = Label25.Text + "00"
    End Sub
    Private Sub Button17_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button17.Click
        Label25.Text = Label25.Text + "."
    End Sub
    ''' <summary>
    ''' Shows the panel that ButtonX2 hides again after a batch run.
    ''' </summary>
    Private Sub ToolStripMenuItem88_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem88.Click
        GroupPanel1.Visible = True
        GroupPanel1.BringToFront()
    End Sub
    ''' <summary>
    ''' The button stays disabled while the synchronous run lasts, so clicks during it, including
    ''' those processed by DoEvents, start no second pass.
    ''' </summary>
    Private Sub ButtonX2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonX2.Click
        ButtonX2.Enabled = False
        Process3_Exited(sender, e)
        GroupPanel1.Visible = False
        GroupPanel1.SendToBack()
        ButtonX2.Enabled = True
    End Sub
    ''' <summary>
    ''' Reprocesses saved bills whose bill45 and bill31 are '1'. RadioButton2 selects one branch or
    ''' all branches, and RadioButton5 selects a bill-number range in the current branch. This runs
    ''' from ButtonX2_Click as well as on Process3's Exited event.
    ''' </summary>
    Private Sub Process3_Exited(ByVal sender As Object, ByVal e As System.EventArgs) Handles Process3.Exited
        Try
            Try
                Dim params41 As New List(Of SqlParameter)
                If RadioButton2.Checked = True Then
                    ' "كل الفروع" in ComboBox1 drops the branch filter.
                    If ComboBox1.Text = "كل الفروع" Then
                        strSQL41 = "select * from bill2 where bill45 = '1' and bill31='1' order by bnumber"
                    Else
                        strSQL41 = "select * from bill2 where bill40 = @branch and bill45 = '1' and bill31='1' order by bnumber"
                        params41.Add(New SqlParameter("@branch", ComboBox1.Text))
                    End If
                ElseIf RadioButton5.Checked = True Then
                    ' A blank or non-positive bound in either box ends the run before any query.
                    If Val(TextBox15.Text.Trim) <= 0 Or Val(TextBox16.Text.Trim) <= 0 Then
                        Exit Sub
                    End If
                    ' Decod pads each bound to eight digits, e.g. 15 becomes "00000015", so a text
                    ' comparison orders bill numbers numerically. A Nothing result is replaced by
                    ' "" below.
                    Dim bnumber1 As String = Decod(Val(TextBox15.Text.Trim))
                    Dim bnumber2 As String = Decod(Val(TextBox16.Text.Trim))

                    strSQL41 = "select * from bill2 where bill40 = @branch and bnumber >= @bnumber1 and bnumber <= @bnumber2 and bill45 = '1' and bill31='1' order by bnumber"
                    params41.Add(New SqlParameter("@branch", ToolStripComboBox1.Text))
                    params41.Add(New SqlParameter("@bnumber1", If(bnumber1, "")))
                    params41.Add(New SqlParameter("@bnumber2", If(bnumber2, "")))
                End If

                data_adapter41 = New SqlDataAdapter(strSQL41, CSUD)
                data_adapter41.SelectCommand.Parameters.AddRange(params41.ToArray())
                data_set41 = New DataSet()
                data_adapter41.Fill(data_set41)
                kk41 = data_set41.Tables(0).Rows.Count - 1

                ' With no rows kk41 is -1 and the loop body never runs, but the completion notice
                ' still appears.
                For luu = 0 To kk41

                    data_row41 = data_set41.Tables(0).Rows(luu)


                    ' Sets the branch from the bill, then loads the bill by number through
                    ' TextBox4_Leave. Val drops the padding, e.g. "00000015" becomes 15.
                    ToolStripComboBox1.Text = data_row41("bill40")

                    TextBox4.Text = Val(data_row41("bnumber"))
                    TextBox4_Leave(sender, e)

                    ' DoEvents lets the form process pending messages before the next steps.
                    ' msg1_67 stays 5 for the rest of the pass and is restored to 1 in Finally.
                    System.Windows.Forms.Application.DoEvents()
                    msg1_67 = 5

                    ' When card mode is on, Label20 is nonzero and TextBox25, TextBox27 and
                    ' TextBox29 are all zero, toggling the switch off and on re-runs
                    ' SwitchButton1_ValueChanged. That handler clears the card fields and then
                    ' refills TextBox5 and TextBox22 from Label13.
                    If SwitchButton1.Value = True And Val(Label20.Text) <> 0 And (
                       Val(TextBox25.Text) = 0 And
                       Val(TextBox27.Text) = 0 And
                       Val(TextBox29.Text) = 0) Then

                        SwitchButton1.Value = False
                        SwitchButton1.Value = True

                    End If
                    DateTimePicker1_ValueChanged(sender, e)
                    Label34_Click(sender, e)


                Next

                ' close_lan "1" or "3" shows the Arabic notice and "2" the English one; any other
                ' value shows none.
                If close_lan = "1" Or close_lan = "3" Then
                    MsgBox("تمت عملية تعديل كل الفواتير", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")

                ElseIf close_lan = "2" Then
                    MsgBox("All invoices have been modified", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "Warning")
                End If
            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4388")
            Finally
                msg1_67 = 1
            End Try


        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4586")
        End Try

    End Sub
    ''' <summary>
    ''' Left-pads a number with zeros to eight characters and returns numbers of eight or more
    ''' digits unchanged. With no declared return type it returns Object, and Nothing if the Catch
    ''' block runs. Callers pass Val's Double, which is converted to Integer at the call.
    ''' </summary>
    Function Decod(ByVal t1 As Integer)

        Try
            Dim yy As String


            ' Each step down adds one fewer zero as the digit count grows: 7 becomes "00000007"
            ' and 123456 becomes "00123456". Non-positive input takes this first branch, though
            ' Process3_Exited never passes it.
            If t1 <= 9 Then
                yy = "0000000" & t1
            ElseIf t1 <= 99 Then
                yy = "000000" & t1
            ElseIf t1 <= 999 Then
                yy = "00000" & t1
            ElseIf t1 <= 9999 Then
                yy = "0000" & t1
            ElseIf t1 <= 99999 Then
                yy = "000" & t1
            ElseIf t1 <= 999999 Then
                yy = "00" & t1
            ElseIf t1 <= 9999999 Then
                yy = "0" & t1
            Else
                yy = t1
            End If

            Decod = yy
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A5116")
        End Try
    End Function
    ''' <summary>
    ''' Mirrors the search switch into serh67 as 1 or 0. TextBox1_TextChanged reads
    ''' SwitchButton2.Value directly rather than serh67.
    ''' </summary>
    Private Sub SwitchButton2_ValueChanged(ByVal sender As Object, ByVal e As EventArgs) Handles SwitchButton2.ValueChanged
        If SwitchButton2.Value Then

            serh67 = 1
        Else
            serh67 = 0
        End If
        ' Stored through SaveSetting under Drarador2004\SyvoLix, so the choice persists across runs
        ' for the current Windows user.
        SaveSetting("Drarador2004", "SyvoLix", "serh67", serh67)

        TextBox1.Select()
        TextBox1.Focus()
        ' Clearing TextBox1 raises TextChanged. With the switch on, the empty text hides the list,
        ' so no earlier results stay visible.
        TextBox1.Text = ""
    End Sub
End Class
