Imports System.Data.SqlClient
Imports System.Math
Imports Microsoft.Reporting.WinForms
Imports System.Drawing.Printing

Partial Public Class Form167
    Inherits System.Windows.Forms.Form

    Private Sub ToolStripTextBox1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripTextBox1.Click
    End Sub

    Private Sub DataGridView1_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles DataGridView1.MouseClick
        Try

            Dim rindex As Integer = DataGridView1.CurrentRow.Index.ToString
            i_kode = DataGridView1.Rows(rindex).Cells("Column1").Value.ToString
            infooo(rindex)
        Catch ex As Exception

        End Try
    End Sub

    Private Sub DataGridView1_RowPostPaint(sender As Object, e As DataGridViewRowPostPaintEventArgs) Handles DataGridView1.RowPostPaint
        Try

            ' Uses the current row rather than e.RowIndex, so every painted row reloads the same
            ' selection. A missing current row throws, and the exception is swallowed.
            Dim rindex As Integer = DataGridView1.CurrentRow.Index.ToString
            i_kode = DataGridView1.Rows(rindex).Cells("Column1").Value.ToString
            infooo(rindex)
        Catch ex As Exception

        End Try
    End Sub

    Private Sub DataGridView1_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridView1.CellContentClick


    End Sub

    Private Sub TextBox41_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox41.TextChanged
        Dim total, total0, mn2, mr1, tnb As Decimal

        Try
            If text_41 = 2 Then
                Exit Sub
            End If

            If tut_01 = 2 Then
                Exit Sub
            End If

            If RadioButton1.Checked = True Then

                mn2 = Val(TextBox40.Text) + Val(TextBox6.Text)

            ElseIf RadioButton3.Checked = True Then

                mn2 = Val(TextBox40.Text) + Val(TextBox6.Text)

            ElseIf RadioButton4.Checked = True Then

                ' Divides only when TextBox18 is positive: Label26 100 and TextBox18 4 give 100 -
                ' 25 = 75 before the two additions.
                If Val(TextBox18.Text) > 0 Then

                    mn2 = Val(Label26.Text) - (Val(Label26.Text) / Val(TextBox18.Text)) + Val(TextBox40.Text) + Val(TextBox6.Text)
                Else

                    TextBox18.Text = "0"
                    mn2 = Val(TextBox40.Text) + Val(TextBox6.Text)
                End If

            End If

            If mn2 = 0 Then
                Label2.Text = 0
            Else
                mn2 = Val(mn2.ToString(countn))
                Label2.Text = mn2
            End If

            Dim tar_d1 As String = Format(DateTimePicker1.Value, "yyyy/MM/dd")
            ' Dates are compared as strings, which follows calendar order only because yyyy/MM/dd
            ' has a fixed width, so the bounds must use the same format.
            If tar_d1 <= bas719 Then
                Pvat = bas654

            ElseIf tar_d1 <= bas722 Then
                Pvat = bas720

            ElseIf tar_d1 <= bas725 Then
                Pvat = bas723

            ElseIf tar_d1 <> bas728 Or datese_vat = bas728 Then

                Pvat = bas726

            End If

            ' Pvat holds the rate's digits: "5" gives 1.05 and "15" gives 1.15. Any other length
            ' leaves mr1 at zero, so the division below throws and the message box shows it. If no
            ' date branch matched, Pvat keeps its previous value.
            If Pvat.Length = 1 Then
                mr1 = CDec("1.0" & Pvat)
            ElseIf Pvat.Length = 2 Then
                mr1 = CDec("1." & Pvat)
            End If

            If ComboBox21.Text = "مبيعات للمواطنين" Or ComboBox21.Text = "الصادرات" Then
                ' For these two sale types no tax is applied, so the total equals Label26.
                Label26.Text = Val(Label22.Text) - Val(TextBox40.Text)
                Label25.Text = 0

                ' Setting TextBox41.Text below raises this handler again; with text_41 = 2 the
                ' nested call leaves at once, and Finally puts it back to 1.
                text_41 = 2

                TextBox41.Text = Val(Label26.Text) + Val(Label25.Text)

                TextBox17.Text = Val(TextBox41.Text) - Val(TextBox6.Text)

            ElseIf ComboBox21.Text = "مبيعات ضريبية" And cat_izz = "" Or cat_izz = "1" Then
            Else
                ' Reached for any other sale type, or a taxable sale when cat_izz is neither blank
                ' nor "1". And binds before Or, so cat_izz = "1" skips this block for every sale
                ' type.
                Dim total01 As Decimal = Val(TextBox41.Text.Trim)
                ' Takes the VAT out of the gross: 115 / 1.15 = 100, so tnb is 15.
                total = total01 / mr1
                If decm02(total) = 5 Then
                    total = decm01(total)
                Else
                    total = total.ToString(countn)
                End If
                tnb = total01 - total
                If total01 > Val(Label22.Text) + total Then
                    text_40 = 2
                    TextBox40.Text = Val(Label22.Text)
                End If
                total0 = Val(Label22.Text) - total
                total0 = Val(total0.ToString(countn))
                Label25.Text = tnb

                Label26.Text = total
                text_40 = 2
                TextBox40.Text = total0
                Label2.Text = Val(TextBox6.Text) + Val(TextBox40.Text)
            End If


            text_41 = 2
            TextBox41.Text = Val(Label26.Text) + Val(Label25.Text)

            TextBox17.Text = Val(TextBox41.Text) - Val(TextBox6.Text)

        Catch ex As Exception
            ' Errors are shown and not rethrown, and Finally still clears the guard.
            MsgBox(ex.Message, 48 + 0, "DorroRio - A5221")
        Finally
            text_41 = 1
        End Try
    End Sub

    Private Sub TextBox4_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox4.Leave

        ' Only the length is checked, and an empty field is accepted. On a wrong length, focus
        ' returns with the caret at the end.
        If TextBox4.Text.Trim.Length <> 10 And TextBox4.Text.Trim <> "" Then
            MsgBox("الرجاء التاكد من رقم الجوال",
            MsgBoxStyle.Information Or
            MsgBoxStyle.MsgBoxRight, "تنبيه")
            TextBox4.Select()
            TextBox4.Focus()
            TextBox4.SelectionStart = TextBox4.Text.Length
            TextBox4.SelectionLength = "0"
            Exit Sub
        End If

    End Sub

    Private Sub ButtonX2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonX2.Click
        Dim myForm As New Form247
        myForm.Show()
    End Sub

    Private Sub TextBox4_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox4.KeyPress
        Try

            If e.KeyChar = Microsoft.VisualBasic.ChrW(13) Then


                strSQL3 = "select * from drarador49 where taa10 = @taa10 "

                data_adapter3 = New SqlDataAdapter(strSQL3, CSUD)
                ' Val keeps only leading digits and drops leading zeros, so "0501234567" is looked
                ' up as "501234567".
                data_adapter3.SelectCommand.Parameters.AddWithValue("@taa10", CStr(Val(TextBox4.Text.Trim)))
                data_set3 = New DataSet
                data_adapter3.Fill(data_set3)

                ' If several rows match, the last one is used.
                kk3 = data_set3.Tables(0).Rows.Count - 1

                If kk3 >= 0 Then
                    data_row3 = data_set3.Tables(0).Rows(kk3)
                    TextBox9.Text = data_row3("taa11")
                    TextBox28.Text = data_row3("taa12")

                    TextBox15.Text = data_row3("taa18") & " - " & data_row3("taa19") & " - " & data_row3("taa20") & " - " & data_row3("taa21")
                Else

                    ' With no match the fields are cleared so earlier customer details do not
                    ' remain.
                    TextBox9.Text = ""
                    TextBox28.Text = ""
                    TextBox15.Text = ""

                End If
            End If

        Catch ex As Exception
            MsgBox(ex.Message, 48 + 0, "DorroRio - A5367")
        End Try
    End Sub

    Private Class FieldInfo
        Public DbName As String
        Public DisplayName As String
        Public Delimiter As String
        Public IsSelectField As Boolean
        Public IsDisplayField As Boolean
        Public r As Integer
        Public FieldAlignment As HorizontalAlignment

        Public Sub New(ByVal db_name As String, ByVal display_name As String, ByVal field_delimiter As String, ByVal is_select_field As Boolean, ByVal is_display_field As Boolean, ByVal field_alignment As HorizontalAlignment)
            DbName = db_name
            DisplayName = display_name
            Delimiter = field_delimiter
            IsSelectField = is_select_field
            IsDisplayField = is_display_field
            FieldAlignment = field_alignment
        End Sub
    End Class

    Public Delegate Sub RecordSelectedEventHandler(ByVal form_id As String, ByVal data_row_view As DataRowView)
End Class
