' Validates and saves the journal voucher shown in the form's grid when ToolStripButton2 is
' clicked. It either adds a new voucher or updates an existing one. The checks run in a fixed
' order, and any failure shows a message and leaves the handler: deleted-entry flag, the c_dem
' gate, balance totals, a database lookup of every row's account code, then the permission,
' confirmation and linkage checks. Queries share the fields strSQL1, strSQL2, data_adapter2,
' data_set2 and kk2, and each query overwrites them. The branch is chosen by hlaa: "n" ends in
' savee and "u" ends in updatee.
Imports System.Data.SqlClient
Partial Public Class Form120
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Every early Exit Sub still runs the Finally block, so the cursor goes back to default even
    ''' when the wait cursor was never set.
    ''' </summary>
    Private Sub ToolStripButton2_Click(sender As Object, e As EventArgs) Handles ToolStripButton2.Click
        Try
            save_b = 1
            ' When ToolStripLabel5 is visible, the voucher is treated as deleted and saving is
            ' refused.
            If ToolStripLabel5.Visible = True Then
                MsgBox("لا يمكن الحفظ على قيد محذوف", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
                Exit Sub
            End If
            ' When demo1 is 1, c_dem("bond1") runs first, and a tajw value of "d" stops the save.
            ' It then shows GroupBox23 and disables the save, ToolStripButton3 and two menu items.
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
            ' EndEdit commits any cell still being edited, so chk_row and refdata see the current
            ' grid values before the totals in Label11 and Label12 are checked.
            DataGridView1.EndEdit()
            chk_row()
            refdata()
            ' A non-zero value in either label blocks saving. The message language follows
            ' close_lan: "1" or "3" gives Arabic, "2" gives English, and any other value exits
            ' with no message.
            If Label11.Text <> 0 Or Label12.Text <> 0 Then
                If close_lan = "1" Or close_lan = "3" Then
                    MsgBox("الرجاء التحقق من مجموع السند لانه غير متوازن", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
                    Exit Sub
                ElseIf close_lan = "2" Then
                    MsgBox("Please check your total voucher because it is unbalanced", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "Warning")
                End If
                Exit Sub
            End If
            lap_datagridveiw1()
            Dim oo As Integer
            Dim h9 As String
            ' The loop is inclusive, so cr11 must be the index of the last data row. For example,
            ' with three rows cr11 is 2 and rows 0, 1 and 2 are checked.
            For oo = 0 To cr11
                Try
                    ' A null cell makes ToString throw, and the Catch turns that into an empty
                    ' code. The empty code then stops the save with the row's Column7 value in the
                    ' message.
                    h9 = DataGridView1.Rows(oo).Cells("Column13").Value.ToString
                Catch ex As Exception
                    h9 = ""
                End Try
                If h9 = "" Then
                    MsgBox("لا يمنك حفظ السند الرجاء التحقق من الحساب " & Convert.ToString(DataGridView1.Rows(oo).Cells("Column7").Value), MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
                    Exit Sub
                Else
                    If Not (h9 = Nothing Or h9.Trim = "") Then
                        ' An account equal to bas578 or bas584 is refused as a voucher line.
                        If bas578 = h9.Trim Then
                            MsgBox("لايمكن حفظ حركة سند قيد للحساب " & h9.Trim & " لانه مستخدم في حساب المخزون والجرد الافتراضي", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
                            Exit Sub
                        End If
                        If bas584 = h9.Trim Then
                            MsgBox("لايمكن حفظ حركة سند قيد للحساب " & h9.Trim & " لانه مستخدم في حساب اول المدة الافتراضي", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
                            Exit Sub
                        End If
                        ' Rows with cchek equal to 2 are excluded, so such an account counts as
                        ' not found.
                        strSQL1 = "select * from treetable where acom = @acom AND cchek <> 2 order by aname asc"
                        data_adapter2 = New SqlDataAdapter(strSQL1, CSUD)
                        data_adapter2.SelectCommand.Parameters.AddWithValue("@acom", h9.Trim)
                        data_set2 = New DataSet
                        data_adapter2.Fill(data_set2)
                        ' kk2 is the row count minus one, so -1 means no matching account and the
                        ' save is aborted.
                        kk2 = data_set2.Tables(0).Rows.Count - 1
                        If kk2 < 0 Then
                            If close_lan = "1" Or close_lan = "3" Then
                                MsgBox("هذا الحساب غير موجود " & h9.Trim, MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
                            ElseIf close_lan = "2" Then
                                MsgBox("This account does not exist " & h9.Trim, MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "Warning")
                            End If
                            Exit Sub
                        End If
                    End If
                End If
777:
            Next
            ' date1 is built as year/month/day. For bas84 values "10", "1", "12" and "2" it is
            ' formatted straight from the picker.
            If bas84 = "10" Or bas84 = "1" Or bas84 = "12" Or bas84 = "2" Then
                date1 = Format(DateTimePicker1.Value, "yyyy/MM/dd")
            ElseIf bas84 = "6" Or bas84 = "0" Then
                date1 = DateTimePicker1.Text.ToString
                Dim m1 As String
                Dim m2 As String
                Dim m3 As String
                ' For bas84 "6" or "0", the picker text is rearranged only when a slash sits at
                ' index 2. Text shaped "DD/MM/YYYY" becomes "YYYY/MM/DD", and any other shape is
                ' kept as displayed.
                If date1.Substring(2, 1).ToString = "/" Then
                    m1 = date1.Substring(0, 2).ToString
                    m2 = date1.Substring(3, 2).ToString
                    m3 = date1.Substring(6, 4).ToString
                    date1 = m3 & "/" & m2 & "/" & m1
                End If
            End If
            ' The bagket calls run once per grid row with the row's account code and date1. They
            ' are skipped when msg1_120 is 5 or bas655 is not "1".
            If msg1_120 <> 5 Then
                If bas655 = "1" Then
                    Dim h As Integer
                    For h = 0 To cr11
                        h9 = DataGridView1.Rows(h).Cells("Column13").Value
                        bagket(h9, date1)
                    Next
                End If
            End If
            Dim h5 As Boolean
            h5 = Column10.Visible
            If hlaa = "n" Then
                ' When msg1_120 is 5, the permission check and the confirmation prompt are both
                ' skipped. Otherwise, ubonda must be 1 and the user must answer OK.
                If msg1_120 = 5 Then

                Else
                    If ubonda <> 1 Then
                        If close_lan = "1" Or close_lan = "3" Then
                            MsgBox("عذراً لاتملك صلاحية اضافة هذا السند", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
                        ElseIf close_lan = "2" Then
                            MsgBox("Sorry do not have permission add this voucher", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "Warning")
                        End If
                        Exit Sub
                    Else
                        If close_lan = "1" Or close_lan = "3" Then
                            If MessageBox.Show("هل تريد حفظ هذا السند ", "تنبيه", MessageBoxButtons.OKCancel, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign) <> Windows.Forms.DialogResult.OK Then
                                Exit Sub
                            End If
                        ElseIf close_lan = "2" Then
                            If MessageBox.Show("Do you want to save this voucher ", "Warning", MessageBoxButtons.OKCancel, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign) <> Windows.Forms.DialogResult.OK Then
                                Exit Sub
                            End If
                        End If

                    End If
                End If
                Me.Cursor = Cursors.WaitCursor
                ' When bas139 is not "1", only the ComboBox19 value is looked up in mklfa with
                ' mklfa8 = 1. When bas139 is "1", each row's Column14 value is looked up instead.
                ' A value with no match is passed to mklfa.
                If bas139 <> "1" Then
                    strSQL2 = "select * from mklfa where mklfa2 = @mklfa2 and mklfa8 =1"
                    data_adapter2 = New SqlDataAdapter(strSQL2, CSUD)
                    data_adapter2.SelectCommand.Parameters.AddWithValue("@mklfa2", ComboBox19.Text.Trim)
                    data_set2 = New DataSet
                    data_adapter2.Fill(data_set2)
                    kk2 = data_set2.Tables(0).Rows.Count - 1
                    If kk2 < 0 Then
                        mklfa(ComboBox19.Text.Trim)
                    End If
                ElseIf bas139 = 1 Then
                    Dim h2 As Integer
                    Dim h3 As String
                    For h2 = 0 To cr11
                        h3 = DataGridView1.Rows(h2).Cells("Column14").Value
                        ' A null or blank Column14 is skipped, so rows without a value trigger no
                        ' query.
                        If h3 = Nothing Then h3 = ""
                        If Not h3.Trim = "" Then
                            strSQL2 = "select * from mklfa where mklfa2 = @mklfa2 and mklfa8 =1"
                            data_adapter2 = New SqlDataAdapter(strSQL2, CSUD)
                            data_adapter2.SelectCommand.Parameters.AddWithValue("@mklfa2", h3.Trim)
                            data_set2 = New DataSet
                            data_adapter2.Fill(data_set2)
                            kk2 = data_set2.Tables(0).Rows.Count - 1
                            If kk2 < 0 Then
                                mklfa(h3.Trim)
                            End If
                        End If
                    Next
                End If
                ' savee reports failure through erorr120. A value of 0 sets hlaa to "s" and runs
                ' the ToolStripButton1 handler with the same sender and arguments.
                savee()
                If erorr120 = 0 Then
                    hlaa = "s"
                    ToolStripButton1_Click(sender, e)
                Else
                    ' On failure, hlaa stays "n" so the next click retries as an add. erorr120 is
                    ' cleared after the message is shown.
                    hlaa = "n"
                    MsgBox("لم يتم حفظ القيد الرجاء التحقق منه", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
                    erorr120 = 0
                End If
            ElseIf hlaa = "u" Then
                ' When old_num is 0, the update path exits silently.
                If old_num = 0 Then
                    Exit Sub
                Else
                    If ubondu <> 1 Then
                        If close_lan = "1" Or close_lan = "3" Then
                            MsgBox("عذراً لاتملك صلاحية تعديل هذا السند", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
                        ElseIf close_lan = "2" Then
                            MsgBox("Sorry do not have permission to modify this voucher", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "Warning")
                        End If
                        Exit Sub
                    Else
                        ' When bon_2 is 1 or 2, the voucher is linked to another record and cannot
                        ' be modified. The message appends h9, the last account code read in the
                        ' validation loop.
                        If bon_2 = 1 Then
                            If close_lan = "1" Or close_lan = "3" Then
                                MsgBox("لا يمكن تعديل هذا السند لانه مرتبط بمعاملة سيارة " & h9, MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
                            ElseIf close_lan = "2" Then
                                MsgBox("You can not modify this voucher because it is linked to the treatment of car " & h9, MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "Warning")
                            End If

                            Exit Sub
                        ElseIf bon_2 = 2 Then
                            If close_lan = "1" Or close_lan = "3" Then
                                MsgBox("لا يمكن تعديل هذا السند لانه مرتبط بعقد تأجير عقاري " & h9, MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
                            ElseIf close_lan = "2" Then
                                MsgBox("This can not be modified because it is linked voucher real estate rental contract " & h9.Trim, MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "Warning")
                            End If
                            Exit Sub
                        Else
                            ' As with adding, msg1_120 = 5 skips the confirmation prompt. The
                            ' permission check ubondu has already run by this point.
                            If msg1_120 = 5 Then

                            Else
                                If close_lan = "1" Or close_lan = "3" Then
                                    If MessageBox.Show("هل تريد تعديل هذا السند ", "تنبيه", MessageBoxButtons.OKCancel, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign) <> Windows.Forms.DialogResult.OK Then
                                        Exit Sub
                                    End If
                                ElseIf close_lan = "2" Then
                                    If MessageBox.Show("Do you want to modify this voucher ", "Warning", MessageBoxButtons.OKCancel, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign) <> Windows.Forms.DialogResult.OK Then
                                        Exit Sub
                                    End If
                                End If

                            End If
                            ' The same mklfa lookup as the add path runs before updatee. This
                            ' keeps both paths consistent about which values are checked for an
                            ' existing record.
                            If bas139 <> "1" Then
                                strSQL2 = "select * from mklfa where mklfa2 = @mklfa2 and mklfa8 =1"
                                data_adapter2 = New SqlDataAdapter(strSQL2, CSUD)
                                data_adapter2.SelectCommand.Parameters.AddWithValue("@mklfa2", ComboBox19.Text.Trim)
                                data_set2 = New DataSet
                                data_adapter2.Fill(data_set2)
                                kk2 = data_set2.Tables(0).Rows.Count - 1
                                If kk2 < 0 Then
                                    mklfa(ComboBox19.Text.Trim)
                                End If
                            ElseIf bas139 = 1 Then
                                Dim h2 As Integer
                                Dim h3 As String
                                For h2 = 0 To cr11
                                    h3 = DataGridView1.Rows(h2).Cells("Column14").Value
                                    If h3 = Nothing Then h3 = ""
                                    If Not h3.Trim = "" Then
                                        strSQL2 = "select * from mklfa where mklfa2 = @mklfa2 and mklfa8 =1"
                                        data_adapter2 = New SqlDataAdapter(strSQL2, CSUD)
                                        data_adapter2.SelectCommand.Parameters.AddWithValue("@mklfa2", h3.Trim)
                                        data_set2 = New DataSet
                                        data_adapter2.Fill(data_set2)
                                        kk2 = data_set2.Tables(0).Rows.Count - 1
                                        If kk2 < 0 Then
                                            mklfa(h3.Trim)
                                        End If
                                    End If
                                Next
                            End If
                            updatee()
                        End If
                    End If
                End If
            End If
            Exit Sub
        Catch EX As Exception
            ' Exceptions from the queries or from the handlers called here are shown as a message
            ' box and not passed on.
            MsgBox(EX.Message, MsgBoxStyle.Exclamation, "DorroRio - R1218")
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

End Class
