' Opens other forms and sets shared values for a date-range screen. A context-menu handler reads
' the document-type label in mhm2 and opens the matching form after copying mhm1 into the shared
' number. Buttons move or reset the two date pickers. Another menu item passes the account name
' and the formatted range to a new Form16 and then clicks its toolbar button. A grid handler
' reports the indexes of the selected rows.
Imports System.Drawing.Printing
Imports System.Runtime.InteropServices
Imports DevComponents.DotNetBar
Imports Microsoft.Office.Interop
Imports Microsoft.Reporting.WinForms

Partial Public Class Form116
    Inherits System.Windows.Forms.Form

    Friend WithEvents ToolStripButton1 As ToolStripButton

    ''' <summary>
    ''' Picks a form from the exact text of mhm2, and writes mhm1 into number before creating each
    ''' form. An empty mhm2 returns at once, and a label with no matching branch opens nothing.
    ''' Several labels share one form: both purchase-return labels open Form241, and both
    ''' sales-return labels open Form176.
    ''' </summary>
    Private Sub ToolStripMenuItem2_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem2.Click
        Try


            If mhm2 = "" Then Exit Sub
            If mhm2 = "دفع" Then
                number = mhm1
                If aml = "1" Then
                    Dim y = New Form6
                    y.Show()
                ElseIf aml = "0" Then
                    Dim y = New Form6
                    y.Show()
                End If
            ElseIf mhm2 = "قبض" Then
                number = mhm1
                If aml = 1 Then
                    Dim y = New Form8
                    y.Show()
                ElseIf aml = "0" Then
                    Dim y = New Form8
                    y.Show()
                End If
            ElseIf mhm2 = "قبض قسط" Then
                number = mhm1
                Dim y = New Form90
                y.Show()

            ElseIf mhm2 = "قيد" Then
                number = mhm1

                Dim y = New Form120
                y.Show()

            ElseIf mhm2 = "يومية" Then
                number = mhm1

                Dim y = New Form9
                y.Show()


            ElseIf mhm2 = "ميزانية" Then
                number = mhm1
                Dim y = New Form14
                y.Show()


            ElseIf mhm2 = "افتتاحي" Then
                number = mhm1
                Dim y = New Form20
                y.Show()
            ElseIf mhm2 = "أول مدة" Then
                number = mhm1
                Dim y = New Form80
                y.Show()


            ElseIf mhm2 = "شراء آجل" Or mhm2 = "شراء نقدي" Then
                number = mhm1
                Dim y = New Form115
                ' If ubuys is "0", the form has already been built, so it is disposed without
                ' being shown before the handler returns. The number it was given stays in place.
                If ubuys = "0" Then MsgBox("أنت لا تملك صلاحية فتح فواتير المشتريات", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه") : y.Dispose() : Exit Sub
                y.Show()


            ElseIf mhm2 = "مبيع آجل" Or mhm2 = "مبيع نقدي" Or mhm2 = "مبيع بطاقة" Then
                ' Sales labels open Form103 when kindd1 is "0" or empty. When kindd1 is "1", the
                ' form depends on bas652, and a bas652 value other than "67" or "37" opens
                ' nothing.
                If kindd1 = "0" Or kindd1 = "" Then

                    number = mhm1
                    Dim y = New Form103
                    y.Show()

                ElseIf kindd1 = "1" Then

                    If bas652 = "67" Then
                        number = mhm1
                        Dim y = New Form67
                        y.Show()
                    ElseIf bas652 = "37" Then
                        number = mhm1
                        Dim y = New Form37
                        y.Show()


                    End If
                End If
            ElseIf mhm2 = "فاتورة تصنيع" Then
                number = mhm1
                Dim y = New Form74
                y.Show()

            ElseIf mhm2 = "مرتجع شراء آجل" Then
                number = mhm1
                Dim y = New Form241
                y.Show()

            ElseIf mhm2 = "مرتجع مبيع آجل" Then
                number = mhm1
                Dim y = New Form176
                y.Show()


            ElseIf mhm2 = "مرتجع شراء نقدي" Then
                number = mhm1
                Dim y = New Form241
                y.Show()


            ElseIf mhm2 = "مرتجع مبيع نقدي" Then
                number = mhm1
                Dim y = New Form176
                y.Show()


            ElseIf mhm2 = "فاتورة اخراج" Then
                number = mhm1
                Dim y = New Form217
                y.Show()


            End If


        Catch ex As Exception
            ' Any exception from building or showing a form ends up here and appears as a message
            ' tagged R1204.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - R1204")
        End Try


    End Sub


    Private Sub RadioButton4_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButton4.CheckedChanged


    End Sub

    Private Sub RadioButton5_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButton5.CheckedChanged


    End Sub
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        ' Resets the start date to the shared ffdate and leaves the end date unchanged.
        DateTimePicker1.Value = ffdate

    End Sub

    Private Sub Button4_Click(sender As Object, e As EventArgs) Handles Button4.Click
        DateTimePicker2.Value = Now()
    End Sub


    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        ' Steps the start forward one day and sets the end to the same day, so the range covers a
        ' single day. For example, a start of day D with any end becomes D+1 to D+1.
        DateTimePicker1.Value = DateTimePicker1.Value.AddDays(1)
        DateTimePicker2.Value = DateTimePicker1.Value
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        ' Same as the forward step but going back one day, so a start of D becomes D-1 to D-1.
        DateTimePicker1.Value = DateTimePicker1.Value.AddDays(-1)
        DateTimePicker2.Value = DateTimePicker1.Value
    End Sub

    Private Sub ToolStripMenuItem45_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem45.Click
        ' The form is shown before its fields are filled. The click comes last, so the run uses
        ' the account name and dates copied just before it.
        Dim hr = New Form16
        hr.Show()
        hr.TextBox1.Text = acc_nname
        ' Writes both dates as yyyy/MM/dd strings into the shared strtdate and enddate, then
        ' assigns those strings to the new form's pickers as text.
        strtdate = Format(DateTimePicker1.Value, "yyyy/MM/dd")
        enddate = Format(DateTimePicker2.Value, "yyyy/MM/dd")
        hr.DateTimePicker1.Text = strtdate
        hr.DateTimePicker2.Text = enddate
        hr.ToolStripButton1.PerformClick()

    End Sub


    Private Sub DataGridView1_MultiSelectChanged(sender As Object, e As EventArgs) Handles DataGridView1.MultiSelectChanged
        Try
            Dim aa As Integer
            If DataGridView1.Rows.Count < -1 Then Exit Sub
            ' Reading CurrentCell or CurrentRow throws when the grid has no current cell. The
            ' inner catch turns that into a silent return instead of the outer error message.
            Try
                aa = DataGridView1.CurrentCell.ColumnIndex
                aa = DataGridView1.CurrentRow.Index
                aa = aa.ToString
            Catch ex As Exception
                Exit Sub
            End Try

            ' Shows one message box per selected row, giving that row's zero-based index.
            For Each drow As DataGridViewRow In DataGridView1.SelectedRows
                aa = drow.Index
                MessageBox.Show(aa.ToString)


            Next
        Catch ex As Exception
            ' Other failures appear tagged A4854.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4854")
        End Try
    End Sub
End Class
