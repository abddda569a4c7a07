' Validates and saves the client transaction form when ToolStripButton2 is clicked. It checks the
' required fields in order, asks for confirmation, commits the grid and recomputes the client's
' debit in Label31. It then either calls saave and ToolStripButton1_Click, or calls updatee with
' bba, depending on boi.
Imports System.Data.OleDb
Imports System.Drawing.Printing
Imports Microsoft.Reporting.WinForms
Imports System.Data.SqlClient
Partial Public Class Form218
    Inherits System.Windows.Forms.Form

    Private Sub ToolStripButton2_Click(sender As Object, e As EventArgs) Handles ToolStripButton2.Click
        Try
            ' Only the first empty field in this chain is reported and focused; the save stops
            ' there.
            If TextBox13.Text.Trim = "" Then
                MsgBox("يرجى ادخال اسم حساب العميل", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
                TextBox13.Focus()
                Exit Sub
            ElseIf ComboBox8.Text.Trim = "" Then
                MsgBox("يرجى ادخال نوع المعاملة", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
                ComboBox8.Focus()
                Exit Sub
            ElseIf ComboBox1.Text.Trim = "" Then
                MsgBox("يرجى حساب دائن الرسوم", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
                ComboBox1.Focus()
                Exit Sub
            ElseIf ComboBox2.Text.Trim = "" Then
                MsgBox("يرجى ادخال حساب دائن التأمين", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
                ComboBox2.Focus()
                Exit Sub
            ElseIf ComboBox10.Text.Trim = "" Then
                MsgBox("يرجى ادخال حساب دائن الفحص", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
                ComboBox10.Focus()
                Exit Sub
            ElseIf ComboBox3.Text.Trim = "" Then
                MsgBox("يرجى ادخال حساب دائن الأتعاب", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
                ComboBox3.Focus()
                Exit Sub
            End If
            ' Any answer other than OK leaves before the grid or Label31 is touched.
            If MessageBox.Show("هل تريد حفظ المعلومات بالتأكيد", "تنبيه", MessageBoxButtons.OKCancel, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign) <> Windows.Forms.DialogResult.OK Then Exit Sub
            ' EndEdit commits a cell still being edited, so the loop below reads its typed value.
            DataGridView1.EndEdit()
            lap_datagridveiw1()
            ' Label31, the client's debit, is what the client owes after the payment in TextBox15, as
            ' Form117 works it out: the fees, insurance, inspection, professional fees and grid lines
            ' that the save credits.
            Dim total As Decimal = Val(TextBox8.Text.Trim) + Val(TextBox9.Text.Trim) + Val(TextBox12.Text.Trim) + Val(TextBox10.Text.Trim)
            ' Rows 0 through cr11 inclusive are summed. Val gives 0 for blank text, so empty cells
            ' add nothing. For example, 100+50+20+30 plus one row of 40 gives 240, and a payment
            ' of 200 leaves 40.
            For r As Integer = 0 To cr11
                total = total + Val(DataGridView1.Item(0, r).Value & "")
            Next
            ' The difference is formatted with countn, then parsed back with CDbl, which rounds it
            ' to that format.
            Label31.Text = CDbl((total - Val(TextBox15.Text.Trim)).ToString(countn))
            dtt1 = Format(DateTimePicker1.Value, "yyyy/MM/dd")
            ' Any other value of boi ends the click with only Label31 and dtt1 changed.
            If boi = "n" Then
                saave()
                ToolStripButton1_Click(sender, e)
            ElseIf boi = "o" Then
                ' A zero bba exits with no message.
                If bba = 0 Then Exit Sub
                updatee(CStr(bba))
            End If
        Catch ex As Exception
            ' Label31 may already show the new value when an error is reported here.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2727")
        End Try
    End Sub
End Class
