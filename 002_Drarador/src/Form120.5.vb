' Validates and then saves or updates an accounting voucher entered in the Form120 grid, and
' removes blank lines from that grid. The toolbar save handler runs a fixed chain of guards: the
' deleted-entry flag, the demo limit, the balance check and per-row account checks. It then picks
' an insert or an update from the shared mode string hlaa, where "n" means a new voucher and "u"
' means an edit. Before handing off to savee or updatee, both branches pass each mklfa2 value that
' has no mklfa row with mklfa8 = 1 to mklfa. These routines share form-level and shared state such
' as cr11, kk2, data_adapter2, data_set2, erorr120, close_lan and the bas settings. chk_row finds
' the last grid row that carries data, deletes the empty rows at or before it, then re-colours and
' renumbers the grid.
Imports System.Data.SqlClient
Imports System.Management
Imports CrystalDecisions.Windows.Forms
Imports CrystalDecisions.CrystalReports.Engine

Partial Public Class Form120
    Inherits System.Windows.Forms.Form

    Friend WithEvents ToolStripButton2 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripMenuItem22 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Column2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column14 As System.Windows.Forms.DataGridViewTextBoxColumn

    ''' <summary>
    ''' In the update path a value of 1 or 2 blocks the change: 1 reports a link to a car
    ''' transaction and 2 a link to a real-estate rental contract.
    ''' </summary>
    Dim bon_2 As Integer 'تأكيد رقم سند الايجار العقاري

    ''' <summary>
    ''' Guards run in order and the first failure ends the handler, so nothing is written unless
    ''' every earlier check passed. save_b is set to 1 before any of them, even when the save is
    ''' then abandoned.
    ''' </summary>
    Private Sub ToolStripButton11_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripButton11.Click
        Try
            save_b = 1

            ' A visible ToolStripLabel5 marks the loaded voucher as deleted, so saving is refused
            ' outright.
            If ToolStripLabel5.Visible = True Then
                MsgBox("لا يمكن الحفظ على قيد محذوف", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
                Exit Sub
            End If

            ' In demo mode c_dem sets tajw. On "d" the panel GroupBox23 is brought to the front
            ' and the save-related commands are disabled instead of saving.
            If demo1 = 1 Then
                c_dem("bond1")
                If tajw = "d" Then
                    GroupBox23.Visible = True
                    GroupBox23.BringToFront()
                    ToolStripButton2.Enabled = False
                    ToolStripButton3.Enabled = False
                    ToolStripMenuItem14.Enabled = False
                    ToolStripMenuItem22.Enabled = False
                    Exit Sub
                End If
            End If

            ' EndEdit commits the cell still being edited, so refdata and the checks below see its
            ' new value rather than the old one.
            DataGridView1.EndEdit()

            ' refdata refreshes the totals. A nonzero value in Label11 or Label12 means the
            ' voucher is unbalanced and the save stops. When close_lan is not 1, 2 or 3 no message
            ' is shown, but the save still stops.
            refdata()
            If (Label11.Text <> 0) Or (Label12.Text <> 0) Then
                If close_lan = "1" Or close_lan = "3" Then
                    MsgBox("الرجاء التحقق من مجموع السند لانه غير متوازن", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
                ElseIf close_lan = "2" Then
                    MsgBox("Please check your total voucher because it is unbalanced", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "Warning")
                End If

                Exit Sub
            Else

            End If
            Dim kj As String

            ' The loop runs from row 0 to cr11, so cr11 must hold the last row index to check once
            ' lap_datagridveiw1 has run.
            lap_datagridveiw1()

            Dim uq As Integer
            For uq = 0 To cr11
                ' A missing value throws on ToString and is treated as an empty account code, and
                ' empty codes are skipped.
                Try
                    kj = DataGridView1.Rows(uq).Cells("Column13").Value.ToString
                Catch ex As Exception
                    kj = ""
                End Try
                If kj = Nothing Or kj.Trim = "" Then

                Else

                    ' Codes equal to bas578 or bas584 are rejected, since the messages tie those
                    ' accounts to the default inventory and opening-balance postings.
                    If bas578 = kj.Trim Then
                        MsgBox("لايمكن حفظ حركة سند قيد للحساب " & kj.Trim & " لانه مستخدم في حساب المخزون والجرد الافتراضي", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
                        Exit Sub
                    End If

                    If bas584 = kj.Trim Then
                        MsgBox("لايمكن حفظ حركة سند قيد للحساب " & kj.Trim & " لانه مستخدم في حساب اول المدة الافتراضي", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
                        Exit Sub
                    End If

                    ' Each code must exist in treetable with cchek other than 2. kk2 is the row
                    ' count minus one, so -1 means no match, and the save stops at the first
                    ' unknown code.
                    strSQL1 = "select * from treetable where acom = @acom AND cchek <> 2 order by aname asc"
                    data_adapter2 = New SqlDataAdapter(strSQL1, CSUD)
                    data_adapter2.SelectCommand.Parameters.AddWithValue("@acom", kj.Trim)
                    data_set2 = New DataSet
                    data_adapter2.Fill(data_set2)
                    kk2 = data_set2.Tables(0).Rows.Count - 1
                    If kk2 < 0 Then

                        If close_lan = "1" Or close_lan = "3" Then
                            MsgBox("هذا الحساب غير موجود " & kj.Trim, MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
                        ElseIf close_lan = "2" Then
                            MsgBox("This account does not exist " & kj.Trim, MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "Warning")
                        End If
                        Exit Sub

                    Else

                    End If
                End If
777:
            Next

            ' bas84 chooses how the voucher date becomes text. For 10, 1, 12 and 2 the picker
            ' value is formatted as yyyy/MM/dd. For 6 and 0 the displayed text is used, and any
            ' other value leaves date1 as it was.
            If bas84 = "10" Or bas84 = "1" Or bas84 = "12" Or bas84 = "2" Then
                date1 = Format(DateTimePicker1.Value, "yyyy/MM/dd")
            ElseIf bas84 = "6" Or bas84 = "0" Then
                date1 = DateTimePicker1.Text.ToString
                ' A slash as the third character is taken as dd/MM/yyyy text, which is rebuilt as
                ' yyyy/MM/dd from characters 6-9, 3-4 and 0-1. Otherwise the text is kept as
                ' shown.
                If date1.Substring(2, 1).ToString = "/" Then
                    Dim day_d As String = date1.Substring(0, 2).ToString
                    Dim month_d As String = date1.Substring(3, 2).ToString
                    Dim year_d As String = date1.Substring(6, 4).ToString
                    date1 = year_d & "/" & month_d & "/" & day_d
                Else

                End If

            End If

            ' Unless msg1_120 is 5, and only when bas655 is "1", bagket is called with each row's
            ' account code and the voucher date.
            If msg1_120 <> 5 Then
                If bas655 = "1" Then
                    For uq = 0 To cr11
                        kj = DataGridView1.Rows(uq).Cells("Column13").Value
                        bagket(kj, date1)
                    Next

                End If
            End If

            Dim vgb As Integer = Column10.Visible

            ' The voucher is flagged as a draft through draft1 and draft2 before either branch
            ' runs.
            draft1 = 1
            draft2 = "draft"
            ' hlaa picks the action: "n" inserts a new voucher, "u" updates the loaded one, and
            ' any other value does nothing.
            If hlaa = "n" Then
                ' When msg1_120 is 5, both the add-permission check and the confirmation prompt
                ' are skipped, so the insert proceeds without asking.
                If msg1_120 <> 5 Then

                    If ubonda <> 1 Then
                        If close_lan = "1" Or close_lan = "3" Then
                            MsgBox("عذراً لاتملك صلاحية اضافة هذا السند", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
                        ElseIf close_lan = "2" Then
                            MsgBox("Sorry do not have permission add this voucher", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "Warning")
                        End If
                        Exit Sub
                    Else
                    End If

                    If close_lan = "1" Or close_lan = "3" Then
                        If MessageBox.Show("هل تريد حفظ هذا السند ", "تنبيه", MessageBoxButtons.OKCancel, MessageBoxIcon.Asterisk, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign) <> Windows.Forms.DialogResult.OK Then
                            Exit Sub
                        End If
                    ElseIf close_lan = "2" Then
                        If MessageBox.Show("Do you want to save this voucher ", "Warning", MessageBoxButtons.OKCancel, MessageBoxIcon.Asterisk, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign) <> Windows.Forms.DialogResult.OK Then
                            Exit Sub
                        End If
                    End If
                End If

                Me.Cursor = Cursors.WaitCursor

                ' When bas139 is not "1", only the single value in ComboBox19 is checked.
                ' Otherwise each row's Column14 is checked, and every value with no mklfa row
                ' where mklfa8 = 1 is passed to mklfa before the voucher is written.
                If bas139 <> "1" Then
                    strSQL2 = "select * from mklfa where mklfa2 = @mklfa2 and mklfa8 =1"
                    data_adapter2 = New SqlDataAdapter(strSQL2, CSUD)
                    data_adapter2.SelectCommand.Parameters.AddWithValue("@mklfa2", ComboBox19.Text.Trim)
                    data_set2 = New DataSet
                    data_adapter2.Fill(data_set2)
                    kk2 = data_set2.Tables(0).Rows.Count - 1
                    If kk2 < 0 Then
                        mklfa(ComboBox19.Text.Trim)
                    Else

                    End If
                ElseIf bas139 = 1 Then
                    Dim ui As String
                    Dim uz As Integer
                    For uz = 0 To cr11
                        ui = DataGridView1.Rows(uz).Cells("Column14").Value
                        ' Nothing becomes an empty string, and empty values are skipped, so rows
                        ' without a Column14 entry trigger no lookup.
                        If ui = Nothing Then
                            ui = ""
                        End If

                        If ui.Trim = "" Then

                        Else

                            strSQL2 = "select * from mklfa where mklfa2 = @mklfa2 and mklfa8 =1"
                            data_adapter2 = New SqlDataAdapter(strSQL2, CSUD)
                            data_adapter2.SelectCommand.Parameters.AddWithValue("@mklfa2", ui.Trim)
                            data_set2 = New DataSet
                            data_adapter2.Fill(data_set2)
                            kk2 = data_set2.Tables(0).Rows.Count - 1
                            If kk2 < 0 Then
                                mklfa(ui.Trim)
                            Else

                            End If
                        End If
                    Next
                End If

                ' savee reports failure through erorr120. On 0 the mode becomes "s" and
                ' ToolStripButton1_Click runs with the same sender and event. Otherwise the mode
                ' returns to "n" so the user can retry, and erorr120 is cleared for the next
                ' attempt.
                Call savee()
                If erorr120 = 0 Then
                    hlaa = "s"
                    ToolStripButton1_Click(sender, e)
                Else
                    hlaa = "n"
                    Me.Cursor = Cursors.Default
                    MsgBox("لم يتم حفظ القيد الرجاء التحقق منه", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
                    erorr120 = 0
                End If
            ElseIf hlaa = "u" Then

                ' An old_num of 0 ends the update without any message.
                If old_num = 0 Then
                    Exit Sub
                End If

                ' Unlike the add check, the modify-permission check ubondu applies even when
                ' msg1_120 is 5.
                If ubondu <> 1 Then
                    If close_lan = "1" Or close_lan = "3" Then
                        MsgBox("عذراً لاتملك صلاحية تعديل هذا السند", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
                    ElseIf close_lan = "2" Then
                        MsgBox("Sorry do not have permission to modify this voucher", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "Warning")
                    End If
                    Exit Sub
                Else
                End If

                ' Vouchers tied to other records through bon_2 cannot be edited from this form.
                ' The message appends kj, the value left from the last pass of the earlier loops.
                If bon_2 = 1 Then
                    If close_lan = "1" Or close_lan = "3" Then
                        MsgBox("لا يمكن تعديل هذا السند لانه مرتبط بمعاملة سيارة " & kj, MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
                    ElseIf close_lan = "2" Then
                        MsgBox("You can not modify this voucher because it is linked to the treatment of car " & kj, MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "Warning")
                    End If
                    Exit Sub
                ElseIf bon_2 = 2 Then
                    If close_lan = "1" Or close_lan = "3" Then
                        MsgBox("لا يمكن تعديل هذا السند لانه مرتبط بعقد تأجير عقاري " & kj, MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
                    ElseIf close_lan = "2" Then
                        MsgBox("This can not be modified because it is linked voucher real estate rental contract " & kj.Trim, MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "Warning")
                    End If
                    Exit Sub
                End If


                ' As on insert, msg1_120 = 5 suppresses the confirmation prompt.
                If msg1_120 <> 5 Then
                    If close_lan = "1" Or close_lan = "3" Then
                        If MessageBox.Show("هل تريد تعديل هذا السند ", "تنبيه", MessageBoxButtons.OKCancel, MessageBoxIcon.Asterisk, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign) <> Windows.Forms.DialogResult.OK Then
                            Exit Sub
                        End If
                    ElseIf close_lan = "2" Then
                        If MessageBox.Show("Do you want to modify this voucher ", "Warning", MessageBoxButtons.OKCancel, MessageBoxIcon.Asterisk, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign) <> Windows.Forms.DialogResult.OK Then
                            Exit Sub
                        End If
                    End If
                End If

                ' This is the same mklfa registration as the insert path, so both branches make
                ' the referenced entries present before writing.
                If bas139 <> "1" Then
                    strSQL2 = "select * from mklfa where mklfa2 = @mklfa2 and mklfa8 =1"
                    data_adapter2 = New SqlDataAdapter(strSQL2, CSUD)
                    data_adapter2.SelectCommand.Parameters.AddWithValue("@mklfa2", ComboBox19.Text.Trim)
                    data_set2 = New DataSet
                    data_adapter2.Fill(data_set2)
                    kk2 = data_set2.Tables(0).Rows.Count - 1
                    If kk2 < 0 Then
                        mklfa(ComboBox19.Text.Trim)
                    Else

                    End If
                ElseIf bas139 = 1 Then
                    Dim ui As String
                    Dim uz As Integer
                    For uz = 0 To cr11
                        ui = DataGridView1.Rows(uz).Cells("Column14").Value
                        If ui = Nothing Then
                            ui = ""
                        End If

                        If ui.Trim = "" Then

                        Else

                            strSQL2 = "select * from mklfa where mklfa2 = @mklfa2 and mklfa8 =1"
                            data_adapter2 = New SqlDataAdapter(strSQL2, CSUD)
                            data_adapter2.SelectCommand.Parameters.AddWithValue("@mklfa2", ui.Trim)
                            data_set2 = New DataSet
                            data_adapter2.Fill(data_set2)
                            kk2 = data_set2.Tables(0).Rows.Count - 1
                            If kk2 < 0 Then
                                mklfa(ui.Trim)
                            Else

                            End If
                        End If
                    Next
                End If

                ' updatee writes the changes, and no erorr120 check or mode change follows in this
                ' branch.
                Call updatee()
            Else

            End If

        Catch ex As Exception

            ' Any exception from the checks, queries or save restores the normal cursor and shows
            ' its message with a fixed code. Steps completed before the failure are not undone
            ' here.
            Me.Cursor = Cursors.Default
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A5664")
        End Try
    End Sub
    ''' <summary>
    ''' Holds the index of the row being scanned in chk_row's first pass, so the catch block can
    ''' report it.
    ''' </summary>
    Dim cr14 As Integer
    ''' <summary>
    ''' Works in two passes. The first finds erow, the last row holding data. The second walks from
    ''' erow back to row 0 and deletes rows whose amounts and both text cells are empty. Rows after
    ''' erow are never visited, and if no row holds data, erow stays 0 and only row 0 is tested.
    ''' </summary>
    Private Sub chk_row()

        Dim erow As Integer

        Try
            lap_datagridveiw1()

            Dim dd As Integer
            Dim sum_1 As Integer
            Dim sum_2 As Integer
            Dim chk_1 As String
            Dim chk_2 As String

            For dd = 0 To DataGridView1.Rows.Count - 1

                ' The index is copied to cr14 so an exception raised in the first pass can be
                ' reported against the row that caused it.
                cr14 = dd

                If dd = 102 Then

                    dd = dd

                End If

                Try
                    ' Val turns blank or non-numeric text into 0, and the Double result is rounded
                    ' when stored in an Integer. So 0.4 in Column1 with an empty Column2 gives
                    ' sum_1 = 0, and that amount counts as empty.
                    sum_1 = Val(DataGridView1.Rows(dd).Cells("Column1").Value) + Val(DataGridView1.Rows(dd).Cells("Column2").Value)
                Catch ex As Exception
                    sum_1 = 0
                End Try

                Try
                    sum_2 = Val(DataGridView1.Rows(dd).Cells("Column2").Value)
                Catch ex As Exception
                    sum_2 = 0
                End Try

                Try
                    ' A Nothing value in Column8 or Column7 becomes an empty string, and a read
                    ' that throws is treated the same way.
                    chk_1 = DataGridView1.Rows(dd).Cells("Column8").Value
                    If chk_1 = Nothing Then
                        chk_1 = ""
                    Else
                    End If
                Catch ex As Exception
                    chk_1 = ""
                End Try

                Try
                    chk_2 = DataGridView1.Rows(dd).Cells("Column7").Value
                    If chk_2 = Nothing Then
                        chk_2 = ""
                    Else
                    End If
                Catch ex As Exception
                    chk_2 = ""
                End Try

                ' And binds tighter than Or, so this reads sum_1 <> 0 Or (sum_2 <> 0 And both text
                ' cells empty). A row with a nonzero rounded Column1 plus Column2 always counts,
                ' and the last matching index is kept.
                If sum_1 <> 0 Or sum_2 <> 0 And chk_1 = "" And chk_2 = "" Then

                    erow = dd

                End If

            Next

            Dim oo As Integer
            Dim cm As Integer

            ' cm counts down from erow, so RemoveAt only shifts rows already checked and no row is
            ' skipped.
            For oo = 0 To erow

                cm = erow - oo

                Try
                    sum_1 = Val(DataGridView1.Rows(cm).Cells("Column1").Value) + Val(DataGridView1.Rows(cm).Cells("Column2").Value)
                Catch ex As Exception
                    sum_1 = 0
                End Try

                Try
                    sum_2 = Val(DataGridView1.Rows(cm).Cells("Column2").Value)
                Catch ex As Exception
                    sum_2 = 0
                End Try

                Try
                    chk_1 = DataGridView1.Rows(cm).Cells("Column8").Value
                    If chk_1 = Nothing Then
                        chk_1 = ""
                    Else
                    End If
                Catch ex As Exception
                    chk_1 = ""
                End Try

                Try
                    chk_2 = DataGridView1.Rows(cm).Cells("Column7").Value
                    If chk_2 = Nothing Then
                        chk_2 = ""
                    Else
                    End If
                Catch ex As Exception
                    chk_2 = ""
                End Try

                ' A row is removed when both text cells are empty and both sums are zero.
                If (sum_1 = 0 And chk_1 = "" And chk_2 = "") And (sum_2 = 0 And chk_1 = "" And chk_2 = "") Then

                    ' dooff120 is 2 only while the row is being removed and is set back to 1 right
                    ' after, so any code reading it during RemoveAt sees 2.
                    dooff120 = 2

                    DataGridView1.Rows.RemoveAt(cm)

                    dooff120 = 1

                End If

            Next
            ' Colours and row numbers are reapplied after removal so they follow the new row
            ' order.
            coloring_rows_DataGridView(DataGridView1)
            AutoNumberDataGridRows(DataGridView1)

        Catch ex As Exception
            ' The message is prefixed with cr14, which only the first pass sets, so an error in
            ' the second pass still shows the first pass's last index.
            MsgBox(cr14 & " " & ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A5704")

            ' dooff120 is forced back to 1 in case RemoveAt threw while it was 2, and the grid is
            ' re-coloured and renumbered as on success.
            dooff120 = 1

            coloring_rows_DataGridView(DataGridView1)
            AutoNumberDataGridRows(DataGridView1)
        End Try
    End Sub

End Class
