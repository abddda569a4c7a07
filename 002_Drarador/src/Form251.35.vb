' Event handlers for a form that spreads an entered amount across grid rows, looks up membership
' and payment cards in SQL Server tables through the CSUD connection string, totals four payment
' boxes against a due amount, and writes checked list items into libraa07. The handlers share
' form-level state rather than passing values to each other. A grid click or repaint stores the
' row code in i_kode, which PictureBox2 later hands to Form27. Each card selection fills its own
' numbered set of fields, such as ar_card1 and bank1_acc. Button12 sets invoice_id before calling
' Process6_Exited to save. Every lookup takes the last row the query returns.
Imports System.Drawing.Printing
Imports System.Data.SqlClient
Imports DevComponents.DotNetBar.Metro
Imports System.Management
Imports Microsoft.Reporting.WinForms
Imports System.Drawing.Imaging
Imports DevComponents.DotNetBar
Imports CrystalDecisions.Shared
Imports JbsaPrintDataGridView
Imports CrystalDecisions.CrystalReports.Engine
Imports System.Net.NetworkInformation

Partial Public Class Form251
    Inherits Form


    ''' <summary>
    ''' Spreads the amount in TextBox6 over the grid using the price in Label22, then writes back
    ''' what was left unspread. Example: Total1 = 100 and Price2 = 8 give a ratio of 12.5. A row
    ''' with Column7 = 2 gets Column8 = 25, and with Column3 = 3 it adds 75 to total3.
    ''' </summary>
    Private Sub Button11_Click(sender As Object, e As EventArgs) Handles Button11.Click
        Try

            ' Val reads only the leading number, so a blank or non-numeric box gives 0 and is
            ' reset to "0" before anything is computed.
            Dim Total1 As Decimal = Val(TextBox6.Text.Trim)
            If Total1 <= 0 Then
                TextBox6.Text = "0"
                Exit Sub
            End If
            Dim Price2 As Decimal = Val(Label22.Text)
            Dim Total2, kataa As Decimal
            ' A zero or blank price makes this Decimal division throw, and the empty Catch below
            ' then leaves the grid and TextBox6 as they were.
            kataa = Total1 / Price2
            ' Formatting to "n6" and assigning back rounds the ratio to six decimals before it is
            ' applied to any row.
            kataa = Format(kataa, "n6")
            ' Lap_datagridveiw1 runs before the loop, and the loop then walks rows 0 through cr11
            ' inclusive.
            Call Lap_datagridveiw1()
            Dim total3 As Decimal = "0"
            For MY_I = "0" To cr11
                Total2 = Val(DataGridView1.Rows(MY_I).Cells("Column7").Value) * kataa
                ' Each row's share is rounded with the countn format before it is stored, so the
                ' remainder below reflects the rounded values.
                Total2 = Format(Total2, countn)
                DataGridView1.Rows(MY_I).Cells("Column8").Value = Total2
                total3 = total3 + (Total2 * Val(DataGridView1.Rows(MY_I).Cells("Column3").Value))
            Next
            ' Total1 minus the rounded shares times Column3 becomes the new TextBox6 value; with
            ' the single row in the example this is 100 - 75 = 25.
            TextBox6.Text = Total1 - total3
            Refdata()
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Records the current row's Column1 code in i_kode and opens its details through Infooo when
    ''' the row has a Column2 value and a code longer than two characters.
    ''' </summary>
    Private Sub DataGridView1_MouseClick(sender As Object, e As MouseEventArgs) Handles DataGridView1.MouseClick
        Try
            ' With no current row this throws, and the empty Catch swallows it.
            Dim RowIndex As Integer = DataGridView1.CurrentRow.Index.ToString()
            Dim RolIndex1 As String = DataGridView1.Rows(RowIndex).Cells("Column1").Value.ToString
            ' i_kode is set before the Column2 check, so even a row with an empty Column2 becomes
            ' the code that PictureBox2_DoubleClick uses.
            i_kode = RolIndex1

            If DataGridView1.Rows(RowIndex).Cells("Column2").Value = Nothing Then
                Exit Sub
            End If

            Dim RolIndex2 As String = DataGridView1.Rows(RowIndex).Cells("Column2").Value.ToString.Trim

            If RolIndex2 <> "" And RolIndex1.Length > 2 Then
                Infooo(RowIndex)

            End If

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Same logic as the mouse-click handler, but it fires for every painted row and always reads
    ''' CurrentRow instead of e.RowIndex. Each repaint therefore repeats Infooo for the selected
    ''' row.
    ''' </summary>
    Private Sub DataGridView1_RowPostPaint(sender As Object, e As DataGridViewRowPostPaintEventArgs) Handles DataGridView1.RowPostPaint
        Try
            Dim RowIndex As Integer = DataGridView1.CurrentRow.Index.ToString()
            Dim RolIndex1 As String = DataGridView1.Rows(RowIndex).Cells("Column1").Value.ToString
            i_kode = RolIndex1

            If DataGridView1.Rows(RowIndex).Cells("Column2").Value = Nothing Then
                Exit Sub
            End If

            Dim RolIndex2 As String = DataGridView1.Rows(RowIndex).Cells("Column2").Value.ToString.Trim

            If RolIndex2 <> "" And RolIndex1.Length > 2 Then
                Infooo(RowIndex)

            End If

        Catch ex As Exception

        End Try
    End Sub

    Private Sub PictureBox2_DoubleClick(sender As Object, e As EventArgs) Handles PictureBox2.DoubleClick
        Try
            ' Opens Form27 for whatever code the last grid click or repaint left in i_kode.
            lode_mat11 = i_kode
            Dim frm As New Form27
            frm.Show()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4034")
        End Try
    End Sub

    Private Sub Button10_Click(sender As Object, e As EventArgs) Handles Button10.Click
        Dim x As Form181 = New Form181
        ' Val turns the invoice text into a number, so text with a non-numeric start shows as 0.
        x.Label3.Text = Val(ToolStripTextBox1.Text.Trim())
        ' In a .NET custom date format, "/" is replaced by the current culture's date separator.
        x.Label4.Text = Format(DateTimePicker1.Value, "yyyy/MM/dd")
        x.Show()

    End Sub

    Private Sub ToolStripMenuItem25_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem25.Click

        GroupPanel1.Visible = True
        GroupPanel1.BringToFront()
    End Sub

    Sub Update_record33(table_name As String, t1 As String, t2 As String, t3 As String, t4 As String)
        Try

            oCmd = New SqlClient.SqlCommand
            ' The shared oCmd field only carries a new connection for this call, and the Finally
            ' block closes that same connection.
            oCmd.Connection = New SqlClient.SqlConnection(CSUD)
            Dim str1 As String
            str1 = "update " & table_name & " set " & t1 & " = @value where " & t3 & " = @key"

            Dim cmd As SqlCommand = New SqlCommand(str1, oCmd.Connection)
            cmd.Parameters.AddWithValue("@value", t2)
            cmd.Parameters.AddWithValue("@key", t4)
            oCmd.Connection.Open()

            cmd.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4389")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub

    Private Sub Button13_Click(sender As Object, e As EventArgs) Handles Button13.Click
        Dim frm As New Form198
        frm.Show()
    End Sub

    Private Sub TextBox31_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextBox31.KeyPress
        Try
            ' Esc (27) clears the member number and keeps focus; Enter (13) runs the lookup.
            If e.KeyChar = Chr(27) Then
                TextBox31.Text = ""
                TextBox31.Select()
                TextBox31.Focus()
            ElseIf e.KeyChar = Chr(13) Then
                ' The number is passed through Val first, so "0012" is searched as 12 and
                ' non-numeric input as 0.
                strSQL43 = "select * from libraa08 where taa05 = '" & Val(TextBox31.Text.Trim) & "' "
                data_adapter43 = New SqlClient.SqlDataAdapter(strSQL43, CSUD)
                data_set43 = New DataSet
                data_adapter43.Fill(data_set43)
                ' If several cards share the number, the last row returned is the one shown.
                kk43 = data_set43.Tables(0).Rows.Count - 1
                If kk43 >= 0 Then
                    data_row43 = data_set43.Tables(0).Rows(kk43)
                    TextBox31.Text = data_row43("taa05")
                    TextBox19.Text = data_row43("taa04")
                    TextBox32.Text = data_row43("taa06")
                    Label78.Text = data_row43("taa02")
                    Label82.Text = data_row43("taa10")
                    TextBox18.Text = data_row43("taa10")
                    per_point1 = data_row43("taa09")
                    ' Resets cli and then runs Button4_Click with this key event's sender and
                    ' args, after the member's points rate is stored in per_point1.
                    cli = "0"
                    Button4_Click(sender, e)
                Else

                    ' Asks whether to create a membership card because none matches this number.
                    ' Cancel clears the member name and zeroes the points fields.
                    If MessageBox.Show("لا يوجد بطاقة عضوية لهذا الرقم المدخل هل تريد انشاء بطاقة عضوية جديدة لهذا العميل؟", "تنبيه", MessageBoxButtons.OKCancel, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1,
                          MessageBoxOptions.RightAlign) <> System.Windows.Forms.DialogResult.OK Then

                        Label78.Text = ""
                        Label82.Text = "0"
                        TextBox18.Text = "0"
                        per_point1 = "0"
                    Else
                        ' moubb198 carries the typed number to Form198, so it must be set before
                        ' that form is created.
                        moubb198 = TextBox31.Text.Trim
                        Dim x As Form198 = New Form198
                        x.Show()
                    End If
                End If

            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4476")
        End Try
    End Sub

    Private Sub Button15_Click(sender As Object, e As EventArgs) Handles Button15.Click
        ListView6.Items.Clear()
        GroupBox1.Visible = False
        DataGridView1.Select()
    End Sub

    Private Sub ComboBox14_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox14.SelectedIndexChanged
        ' Shows TabItem5 for a delivery order ("أمر تسليم") and hides it for direct ("مباشر"). Any
        ' other text leaves it unchanged.
        If ComboBox14.Text = "مباشر" Then
            TabItem5.Visible = False
        ElseIf ComboBox14.Text = "أمر تسليم" Then
            TabItem5.Visible = True

        End If
    End Sub

    Private Sub TextBox22_TextChanged(sender As Object, e As EventArgs) Handles TextBox22.TextChanged

        ' Writing "0" raises TextChanged again, so the totals are recomputed once inside that
        ' nested call and once more here.
        If Val(TextBox22.Text.Trim) < 0 Then
            TextBox22.Text = "0"
            TextBox22.Select()
            TextBox22.Focus()
        End If

        ' Label91 always holds the sum of all four payment boxes, whichever of them changed.
        Label91.Text = Val(TextBox22.Text.Trim) + Val(TextBox25.Text.Trim) + Val(TextBox27.Text.Trim) + Val(TextBox29.Text.Trim)

        ' Mablagh is the total paid minus the due amount in TextBox17.
        Dim Mablagh As Decimal = Val(Label91.Text.Trim) - Val(TextBox17.Text.Trim)

        ' Rounded through the countn format. Example: payments 50 + 30 with 75 due give 5, shown
        ' as "+5" with Label93 visible; a result of zero or less hides Label93.
        Mablagh = CDbl(Mablagh.ToString(countn))
        Label92.Text = Mablagh
        If Mablagh > 0 Then

            Label93.Visible = True
            Label92.Text = "+" & Mablagh

        ElseIf Mablagh <= 0 Then
            Label93.Visible = False


        End If


    End Sub

    ''' <summary>
    ''' Repeats the TextBox22 logic so that editing any of the four payment boxes yields the same
    ''' totals.
    ''' </summary>
    Private Sub TextBox25_TextChanged(sender As Object, e As EventArgs) Handles TextBox25.TextChanged

        If Val(TextBox25.Text.Trim) < 0 Then
            TextBox25.Text = "0"
            TextBox25.Select()
            TextBox25.Focus()
        End If
        Label91.Text = Val(TextBox22.Text.Trim) + Val(TextBox25.Text.Trim) + Val(TextBox27.Text.Trim) + Val(TextBox29.Text.Trim)


        Dim Mablagh As Decimal = Val(Label91.Text.Trim) - Val(TextBox17.Text.Trim)

        Mablagh = CDbl(Mablagh.ToString(countn))
        Label92.Text = Mablagh
        If Mablagh > 0 Then

            Label93.Visible = True
            Label92.Text = "+" & Mablagh

        ElseIf Mablagh <= 0 Then
            Label93.Visible = False

        End If
    End Sub

    ''' <summary>
    ''' Same recomputation for the third payment box.
    ''' </summary>
    Private Sub TextBox27_TextChanged(sender As Object, e As EventArgs) Handles TextBox27.TextChanged

        If Val(TextBox27.Text.Trim) < 0 Then
            TextBox27.Text = "0"
            TextBox27.Select()
            TextBox27.Focus()
        End If

        Label91.Text = Val(TextBox22.Text.Trim) + Val(TextBox25.Text.Trim) + Val(TextBox27.Text.Trim) + Val(TextBox29.Text.Trim)

        Dim Mablagh As Decimal = Val(Label91.Text.Trim) - Val(TextBox17.Text.Trim)

        Mablagh = CDbl(Mablagh.ToString(countn))
        Label92.Text = Mablagh
        If Mablagh > 0 Then

            Label93.Visible = True
            Label92.Text = "+" & Mablagh

        ElseIf Mablagh <= 0 Then
            Label93.Visible = False

        End If
    End Sub

    ''' <summary>
    ''' Same recomputation for the fourth payment box.
    ''' </summary>
    Private Sub TextBox29_TextChanged(sender As Object, e As EventArgs) Handles TextBox29.TextChanged

        If Val(TextBox29.Text.Trim) < 0 Then
            TextBox29.Text = "0"
            TextBox29.Select()
            TextBox29.Focus()
        End If

        Label91.Text = Val(TextBox22.Text.Trim) + Val(TextBox25.Text.Trim) + Val(TextBox27.Text.Trim) + Val(TextBox29.Text.Trim)

        Dim Mablagh As Decimal = Val(Label91.Text.Trim) - Val(TextBox17.Text.Trim)

        Mablagh = CDbl(Mablagh.ToString(countn))
        Label92.Text = Mablagh
        If Mablagh > 0 Then

            Label93.Visible = True
            Label92.Text = "+" & Mablagh

        ElseIf Mablagh <= 0 Then
            Label93.Visible = False

        End If
    End Sub

    ''' <summary>
    ''' Loads the first payment card's details into the slot-1 fields.
    ''' </summary>
    Private Sub ComboBox12_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox12.SelectedIndexChanged
        ' Clearing the card zeroes its amount box, which fires TextBox22_TextChanged and updates
        ' the totals.
        If ComboBox12.Text.Trim = "" Then
            ar_card1 = ""
            en_card1 = ""
            TextBox22.Text = "0"
            TextBox9.Text = ""
            Exit Sub
        Else

            ' The card can be chosen by either name column, taa03 or taa04. With no match, the
            ' slot-1 fields keep their earlier values.
            strSQL2 = "select * from drarador021 where taa03 = @card or taa04 = @card "
            data_adapter2 = New SqlClient.SqlDataAdapter(strSQL2, CSUD)
            data_adapter2.SelectCommand.Parameters.AddWithValue("@card", ComboBox12.Text)
            data_set2 = New DataSet
            data_adapter2.Fill(data_set2)
            kk2 = data_set2.Tables(0).Rows.Count - 1
            If kk2 >= 0 Then
                data_row2 = data_set2.Tables(0).Rows(kk2)
                ar_card1 = data_row2("taa03")
                en_card1 = data_row2("taa04")
                per_bank1 = Val(data_row2("taa05"))
                card_acc1 = data_row2("taa06")
                per_acc1 = data_row2("taa07")
                Top_acc1 = Val(data_row2("taa08"))

                ' The card account goes through Modify_table three times, each result feeding the
                ' next call; the commission account gets the same treatment.
                bank1_acc = Modify_table(card_acc1)
                bank1_acc = Modify_table(bank1_acc)
                bank1_acc = Modify_table(bank1_acc)

                bank1_Commission = Modify_table(per_acc1)
                bank1_Commission = Modify_table(bank1_Commission)
                bank1_Commission = Modify_table(bank1_Commission)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Slot-2 version of the card lookup; clearing it zeroes TextBox25.
    ''' </summary>
    Private Sub ComboBox16_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox16.SelectedIndexChanged

        If ComboBox16.Text.Trim = "" Then
            ar_card2 = ""
            en_card2 = ""
            TextBox25.Text = "0"
            TextBox24.Text = ""
            Exit Sub
        Else

            strSQL2 = "select * from drarador021 where taa03 = @card or taa04 = @card "
            data_adapter2 = New SqlClient.SqlDataAdapter(strSQL2, CSUD)
            data_adapter2.SelectCommand.Parameters.AddWithValue("@card", ComboBox16.Text)
            data_set2 = New DataSet
            data_adapter2.Fill(data_set2)
            kk2 = data_set2.Tables(0).Rows.Count - 1
            If kk2 >= 0 Then
                data_row2 = data_set2.Tables(0).Rows(kk2)
                ar_card2 = data_row2("taa03")
                en_card2 = data_row2("taa04")
                per_bank2 = data_row2("taa05")
                card_acc2 = data_row2("taa06")
                per_acc2 = data_row2("taa07")
                Top_acc2 = Val(data_row2("taa08"))
                bank2_acc = Modify_table(card_acc2)
                bank2_acc = Modify_table(bank2_acc)
                bank2_acc = Modify_table(bank2_acc)

                bank2_Commission = Modify_table(per_acc2)
                bank2_Commission = Modify_table(bank2_Commission)
                bank2_Commission = Modify_table(bank2_Commission)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Slot-3 version of the card lookup; clearing it zeroes TextBox27.
    ''' </summary>
    Private Sub ComboBox17_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox17.SelectedIndexChanged

        If ComboBox17.Text.Trim = "" Then
            ar_card3 = ""
            en_card3 = ""
            TextBox27.Text = "0"
            TextBox26.Text = ""
            Exit Sub
        Else

            strSQL2 = "select * from drarador021 where taa03 = @card or taa04 = @card "
            data_adapter2 = New SqlClient.SqlDataAdapter(strSQL2, CSUD)
            data_adapter2.SelectCommand.Parameters.AddWithValue("@card", ComboBox17.Text)
            data_set2 = New DataSet
            data_adapter2.Fill(data_set2)
            kk2 = data_set2.Tables(0).Rows.Count - 1
            If kk2 >= 0 Then
                data_row2 = data_set2.Tables(0).Rows(kk2)
                ar_card3 = data_row2("taa03")
                en_card3 = data_row2("taa04")
                per_bank3 = data_row2("taa05")
                card_acc3 = data_row2("taa06")
                per_acc3 = data_row2("taa07")
                Top_acc3 = Val(data_row2("taa08"))
                bank3_acc = Modify_table(card_acc3)
                bank3_acc = Modify_table(bank3_acc)
                bank3_acc = Modify_table(bank3_acc)

                bank3_Commission = Modify_table(per_acc3)
                bank3_Commission = Modify_table(bank3_Commission)
                bank3_Commission = Modify_table(bank3_Commission)
            End If

        End If

    End Sub

    Private Sub Button12_Click(sender As Object, e As EventArgs) Handles Button12.Click
        ' invoice_id must be set before Process6_Exited runs, because every inserted row carries
        ' it.
        invoice_id = ToolStripTextBox1.Text.Trim

        ' Called directly to do the save. Process6_Exited handles its own exceptions, so the
        ' message and Button9_Click follow whether or not the inserts succeeded.
        Process6_Exited(sender, e)
        MsgBox("لقد تم حفظ طلب الشراء الحال بنجاح", MsgBoxStyle.MsgBoxRight + MsgBoxStyle.Information, "تنبيه")
        Button9_Click(sender, e)
    End Sub

    ''' <summary>
    ''' Inserts one libraa07 row for each checked item in the list chosen by lstv103. Any lstv103
    ''' value other than 2 or 3 inserts nothing.
    ''' </summary>
    Private Sub Process6_Exited(sender As Object, e As EventArgs) Handles Process6.Exited
        Try
            ' All rows from one save share this date.
            Dim ttt1 = Format(DateTimePicker1.Value, "yyyy/MM/dd")

            Dim t1 As String
            Dim t2 As String
            Dim t3 As String
            Dim t4 As String
            Dim t5 As String
            Dim t6 As String
            Dim t7 As String
            Dim t8 As String
            Dim t9 As String
            Dim t10 As String
            Dim t11 As String

            If lstv103 = 3 Then
                '------------------- ListView3 --------------
                For x = "0" To ListView3.Items.Count - 1
                    ' Unchecked items are skipped. An exception mid-loop stops the remaining
                    ' inserts, while the rows already inserted stay.
                    If ListView3.Items(x).Checked = True Then
                        ' ListView3 subitems are not read in order; for example, t3 comes from
                        ' column 9, and t7 from column 15.
                        t1 = ListView3.Items(x).SubItems(1).Text.Trim
                        t2 = ListView3.Items(x).SubItems(2).Text.Trim
                        t3 = ListView3.Items(x).SubItems(9).Text.Trim
                        t4 = ListView3.Items(x).SubItems(5).Text.Trim
                        t5 = ListView3.Items(x).SubItems(3).Text.Trim
                        t6 = ListView3.Items(x).SubItems(4).Text.Trim
                        t10 = ListView3.Items(x).SubItems(12).Text.Trim
                        t8 = ListView3.Items(x).SubItems(7).Text.Trim
                        t9 = ListView3.Items(x).SubItems(8).Text.Trim
                        t11 = ListView3.Items(x).SubItems(13).Text.Trim
                        t7 = ListView3.Items(x).SubItems(15).Text.Trim

                        ' Argument order matters to Insert_record30: table, "1", date, invoice,
                        ' the item fields, the two form combo values and the label, then the rest.
                        Insert_record30("libraa07", "1", ttt1, invoice_id, t1, t2, ToolStripComboBox2.Text,
                               ComboBox2.Text, ToolStripLabel3.Text, t3, t4, t5, t6, t10, t8, t9, t7, "1",
                               t11, "", "", "", "", "", "", "", "", "", "", "", "")
                    End If

                Next
            ElseIf lstv103 = 2 Then
                '------------------ListView2 lstv103 = 2 -------------------
                For x = "0" To ListView2.Items.Count - 1
                    If ListView2.Items(x).Checked = True Then
                        t1 = ListView2.Items(x).SubItems(1).Text.Trim
                        t2 = ListView2.Items(x).SubItems(2).Text.Trim
                        t3 = ListView2.Items(x).SubItems(3).Text.Trim
                        t4 = ListView2.Items(x).SubItems(4).Text.Trim
                        t5 = ListView2.Items(x).SubItems(5).Text.Trim
                        ' ListView2 has fewer columns, so t7, t8 and t10 are passed as empty
                        ' strings, and t6 comes from column 8.
                        t6 = ListView2.Items(x).SubItems(8).Text.Trim
                        t9 = ListView2.Items(x).SubItems(6).Text.Trim
                        t11 = ListView2.Items(x).SubItems(7).Text.Trim
                        Insert_record30("libraa07", "1", ttt1, invoice_id, t1, t2, ToolStripComboBox2.Text,
                            ComboBox2.Text, ToolStripLabel3.Text, t3, t4, t5, t6, "", "", t9, "", "1",
                            t11, "", "", "", "", "", "", "", "", "", "", "", "")

                    End If

                Next
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4363")
        End Try
    End Sub


    Private Sub ToolStripComboBox2_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ToolStripComboBox2.SelectedIndexChanged
        Try

            ' Finds the name pair whose taa01 matches the selection, using the last matching row.
            query13 = "select * from drarador026 where taa01=@name "
            data_adapter13 = New SqlClient.SqlDataAdapter(query13, CSUD)
            data_adapter13.SelectCommand.Parameters.AddWithValue("@name", ToolStripComboBox2.Text)
            data_set13 = New DataSet
            data_adapter13.Fill(data_set13)
            kk13 = data_set13.Tables(0).Rows.Count - 1
            If kk13 >= 0 Then
                data_row13 = data_set13.Tables(0).Rows(kk13)
                ' Each of the two handlers fills its partner combo from drarador026, keeping taa01
                ' and taa02 paired.
                ToolStripComboBox4.Text = data_row13("taa02")
            End If
            ' Lod_c12 runs even when no row matched, and only this side of the pair calls it.
            Lod_c12()
        Catch ex As Exception


            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4164")

        End Try
    End Sub

    Private Sub ToolStripComboBox4_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ToolStripComboBox4.SelectedIndexChanged
        Try

            ' Reverse lookup by taa02; it does not call Lod_c12.
            query13 = "select * from drarador026 where taa02=@name "
            data_adapter13 = New SqlClient.SqlDataAdapter(query13, CSUD)
            data_adapter13.SelectCommand.Parameters.AddWithValue("@name", ToolStripComboBox4.Text)
            data_set13 = New DataSet
            data_adapter13.Fill(data_set13)
            kk13 = data_set13.Tables(0).Rows.Count - 1
            If kk13 >= 0 Then
                data_row13 = data_set13.Tables(0).Rows(kk13)
                ToolStripComboBox2.Text = data_row13("taa01")
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4163")
        End Try
    End Sub

    Private Sub DataGridView1_RowsAdded(sender As Object, e As DataGridViewRowsAddedEventArgs) Handles DataGridView1.RowsAdded
        ' When dooo_103 is 2, rows are added without recoloring or renumbering. Otherwise every
        ' addition recolors and renumbers the whole grid.
        If dooo_103 <> 2 Then
            Coloring_rows_DataGridView(DataGridView1)
            AutoNumberDataGridRows(DataGridView1)
        End If
    End Sub
End Class
