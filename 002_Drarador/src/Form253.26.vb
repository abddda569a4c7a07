' Handles part of an invoice form's logic. It deletes rows from SQL Server tables by parameterized
' conditions and steps through bill2 records by bnumber from the toolbar. It also writes the
' number after the last colon of a menu caption into the current grid row, fills print caption
' fields from show flags, and recalculates a remaining amount as TextBox16 changes. Each
' navigation handler sets Lode_inv to "L", writes a record number into ToolStripTextBox1, sets
' btm, then calls ToolStripTextBox1_Leave with that number. The handlers share fields such as
' oCmd, CSUD, strSQL1, data_adapter1, data_set1, lastID and the mtt fields, so each call
' overwrites whatever the previous one left there.
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports System.Drawing.Printing

Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared

Partial Public Class form253
    Inherits System.Windows.Forms.Form

    Public Sub Delet_record91(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String, ByVal t5 As String, ByVal t6 As String)
        oCmd = New SqlClient.SqlCommand
        oCmd.Connection = New SqlClient.SqlConnection(CSUD)
        Dim x01 As String = "delete from " & table_name & " where " & t1 & " = @t2 and " & t3 & " = @t4 and " & t5 & " = @t6 "
        ' oCmd only carries the new connection; the command that runs is v2, built on that same
        ' connection, so closing oCmd.Connection in Finally also closes v2's connection.
        Dim v2 As New SqlClient.SqlCommand(x01, oCmd.Connection)
        v2.Parameters.AddWithValue("@t2", If(t2, ""))
        v2.Parameters.AddWithValue("@t4", If(t4, ""))
        v2.Parameters.AddWithValue("@t6", If(t6, ""))
        Try
            oCmd.Connection.Open()
            v2.ExecuteNonQuery()
            ' Exit Sub inside Try still runs the Finally block, so the connection is closed on
            ' success as well as on failure.
            Exit Sub
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4995")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
    Public Sub Delet_record92(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String)
        oCmd = New SqlClient.SqlCommand
        oCmd.Connection = New SqlClient.SqlConnection(CSUD)
        Dim x01 As String = "delete from " & table_name & " where " & t1 & " = @t2 "
        Dim p2 As New SqlClient.SqlCommand(x01, oCmd.Connection)
        p2.Parameters.AddWithValue("@t2", If(t2, ""))
        Try
            oCmd.Connection.Open()
            p2.ExecuteNonQuery()
            Exit Sub
        Catch ex As Exception
            ' On failure, insert_photo_r04 is called with "drarador_phqr" before the message box
            ' appears. The connection is still closed in Finally.
            insert_photo_r04("drarador_phqr")
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A5372")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub

    ''' <summary>
    ''' First record: always jumps to record 1 with btm "1".
    ''' </summary>
    Private Sub ToolStripButton6_Click(sender As Object, e As EventArgs) Handles ToolStripButton6.Click
        Lode_inv = "L"
        ToolStripTextBox1.Text = "1"
        btm = "1"
        ToolStripTextBox1_Leave(sender, e)
    End Sub

    Private Sub ToolStripButton7_Click(sender As Object, e As EventArgs) Handles ToolStripButton7.Click
        Lode_inv = "L"
        ' Previous record. For text "5", Val gives 5 and 5 - 1 = 4 > 0, so the box shows 4. For
        ' "1", or for non-numeric text where Val gives 0, the result is not above 0, so the box is
        ' clamped to "1".
        If Val(ToolStripTextBox1.Text.Trim) - 1 > 0 Then
            ToolStripTextBox1.Text = Val(ToolStripTextBox1.Text.Trim) - 1
            btm = "1"
        Else
            ToolStripTextBox1.Text = "1"
            btm = "1"
        End If
        ToolStripTextBox1_Leave(sender, e)
    End Sub
    ''' <summary>
    ''' Next record. The upper bound is the highest bnumber in bill2, filtered by bill40 =
    ''' ToolStripComboBox2.Text only when bas649 is "1".
    ''' </summary>
    Private Sub ToolStripButton8_Click(sender As Object, e As EventArgs) Handles ToolStripButton8.Click
        Try
            Lode_inv = "L"

            ' If bas649 is neither "" nor "1", strSQL1 keeps whatever query was last assigned to
            ' it.
            If bas649 = "" Then
                strSQL1 = "select top 1 * from bill2 order by bnumber DESC"
            ElseIf bas649 = "1" Then
                strSQL1 = "select top 1 * from bill2 where bill40=@bill40 order by bnumber DESC"

            End If
            data_adapter1 = New SqlClient.SqlDataAdapter(strSQL1, CSUD)
            ' The @bill40 parameter is added in both cases; the unfiltered query text simply does
            ' not reference it.
            data_adapter1.SelectCommand.Parameters.AddWithValue("@bill40", ToolStripComboBox2.Text)
            data_set1 = New DataSet
            data_adapter1.Fill(data_set1)
            ' With "top 1", kk1 is 0 when a row exists and -1 when the table, or the filtered set,
            ' is empty. In the empty case lastID falls back to 1.
            kk1 = data_set1.Tables(0).Rows.Count - 1
            If kk1 >= 0 Then
                data_row1 = data_set1.Tables(0).Rows(kk1)
                lastID = Val(data_row1("bnumber"))
            Else
                lastID = "1"
            End If
            ' Clamps at the last record. With the box at 7 and lastID 8, 7 + 1 >= 8, so the box
            ' shows 8. With the box at 3, it shows 4.
            If Val(ToolStripTextBox1.Text.Trim) + 1 >= lastID Then
                ToolStripTextBox1.Text = lastID
                btm = 2
            Else
                ToolStripTextBox1.Text = Val(ToolStripTextBox1.Text.Trim) + 1
                btm = 2
            End If
            ToolStripTextBox1_Leave(sender, e)

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4781")
        End Try
    End Sub

    ''' <summary>
    ''' Last record: runs the same highest-bnumber query as ToolStripButton8_Click and jumps
    ''' straight to that number, or to 1 when no row is found.
    ''' </summary>
    Private Sub ToolStripButton9_Click(sender As Object, e As EventArgs) Handles ToolStripButton9.Click

        Try
            Lode_inv = "L"
            If bas649 = "" Then

                strSQL1 = "select top 1 * from bill2 order by bnumber DESC"
            ElseIf bas649 = "1" Then
                strSQL1 = "select top 1 * from bill2 where bill40=@bill40 order by bnumber DESC"
            End If
            data_adapter1 = New SqlClient.SqlDataAdapter(strSQL1, CSUD)
            data_adapter1.SelectCommand.Parameters.AddWithValue("@bill40", ToolStripComboBox2.Text)
            data_set1 = New DataSet

            data_adapter1.Fill(data_set1)

            kk1 = data_set1.Tables(0).Rows.Count - 1
            If kk1 >= 0 Then
                data_row1 = data_set1.Tables(0).Rows(kk1)

                lastID = Val(data_row1("bnumber"))
            Else
                lastID = "1"
            End If


            ToolStripTextBox1.Text = lastID

            btm = 2

            ToolStripTextBox1_Leave(sender, e)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4782")
        End Try
    End Sub

    ''' <summary>
    ''' Reads the number after the last ":" in this item's caption, writes it as a Double into
    ''' Column7 of the grid's current row, then calls Refdata. The loop scans back from the end. For
    ''' "Price:12.5" (length 10), jo = 5 finds the colon at index 4, and Substring(5, 5) gives
    ''' "12.5".
    ''' </summary>
    Private Sub ToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem1.Click
        Dim jim As String
        Dim jam As String
        Dim jo As Integer
        Dim jom As Decimal
        ron = DataGridView1.CurrentRow.Index.ToString
        jim = ToolStripMenuItem1.Text
        For jo = "0" To jim.Length
            If jim.Substring(jim.Length - (jo + 1), 1) = ":" Then
                jam = jim.Substring(jim.Length - jo, jo)
                Exit For
            End If
        Next
        ' A caption ending in ":" matches at jo = 0 and gives an empty jam, which is stored as 0.
        ' The text-to-Decimal conversion of jam follows the current culture's number format.
        If jam = "" Then
            jom = "0"
        Else
            jom = jam.Trim
        End If
        DataGridView1.Rows(ron).Cells("Column7").Value = CDbl(jom)
        Refdata()
    End Sub

    ''' <summary>
    ''' Same colon parsing and Column7 update as ToolStripMenuItem1_Click, reading
    ''' ToolStripMenuItem2's caption.
    ''' </summary>
    Private Sub ToolStripMenuItem2_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem2.Click
        Dim jim As String
        Dim jam As String
        Dim jo As Integer
        Dim jom As Decimal
        ron = DataGridView1.CurrentRow.Index.ToString
        jim = ToolStripMenuItem2.Text
        For jo = "0" To jim.Length
            If jim.Substring(jim.Length - (jo + 1), 1) = ":" Then
                jam = jim.Substring(jim.Length - jo, jo)
                Exit For
            End If
        Next
        If jam = "" Then
            jom = "0"
        Else
            jom = jam.Trim
        End If
        DataGridView1.Rows(ron).Cells("Column7").Value = CDbl(jom)
        Refdata()
    End Sub
    ''' <summary>
    ''' Same colon parsing and Column7 update as ToolStripMenuItem1_Click, reading
    ''' ToolStripMenuItem4's caption.
    ''' </summary>
    Private Sub ToolStripMenuItem4_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem4.Click
        Dim jim As String
        Dim jam As String
        Dim jo As Integer
        Dim jom As Decimal
        ron = DataGridView1.CurrentRow.Index.ToString
        jim = ToolStripMenuItem4.Text
        For jo = "0" To jim.Length
            If jim.Substring(jim.Length - (jo + 1), 1) = ":" Then
                jam = jim.Substring(jim.Length - jo, jo)
                Exit For
            End If
        Next
        If jam = "" Then
            jom = "0"
        Else
            jom = jam.Trim
        End If
        DataGridView1.Rows(ron).Cells("Column7").Value = CDbl(jom)
        Refdata()
    End Sub
    ''' <summary>
    ''' Same colon parsing and Column7 update, reading ToolStripMenuItem5's caption.
    ''' </summary>
    Private Sub ToolStripMenuItem5_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem5.Click
        Dim jim As String
        Dim jam As String
        Dim jo As Integer
        Dim jom As Decimal
        ron = DataGridView1.CurrentRow.Index.ToString
        jim = ToolStripMenuItem5.Text
        For jo = "0" To jim.Length
            If jim.Substring(jim.Length - (jo + 1), 1) = ":" Then
                jam = jim.Substring(jim.Length - jo, jo)
                Exit For
            End If
        Next
        If jam = "" Then
            jom = "0"
        Else
            jom = jam.Trim
        End If
        DataGridView1.Rows(ron).Cells("Column7").Value = CDbl(jom)
        Refdata()
    End Sub
    ''' <summary>
    ''' Same colon parsing and Column7 update, reading ToolStripMenuItem6's caption.
    ''' </summary>
    Private Sub ToolStripMenuItem6_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem6.Click
        Dim jim As String
        Dim jam As String
        Dim jo As Integer
        Dim jom As Decimal
        ron = DataGridView1.CurrentRow.Index.ToString
        jim = ToolStripMenuItem6.Text
        For jo = "0" To jim.Length
            If jim.Substring(jim.Length - (jo + 1), 1) = ":" Then
                jam = jim.Substring(jim.Length - jo, jo)
                Exit For
            End If
        Next
        If jam = "" Then
            jom = "0"
        Else
            jom = jam.Trim
        End If
        DataGridView1.Rows(ron).Cells("Column7").Value = CDbl(jom)
        Refdata()
    End Sub
    ''' <summary>
    ''' Same colon parsing and Column7 update, reading ToolStripMenuItem8's caption.
    ''' </summary>
    Private Sub ToolStripMenuItem8_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem8.Click
        Dim jim As String
        Dim jam As String
        Dim jo As Integer
        Dim jom As Decimal
        ron = DataGridView1.CurrentRow.Index.ToString
        jim = ToolStripMenuItem8.Text
        For jo = "0" To jim.Length
            If jim.Substring(jim.Length - (jo + 1), 1) = ":" Then
                jam = jim.Substring(jim.Length - jo, jo)
                Exit For
            End If
        Next
        If jam = "" Then
            jom = "0"
        Else
            jom = jam.Trim
        End If
        DataGridView1.Rows(ron).Cells("Column7").Value = CDbl(jom)
        Refdata()
    End Sub
    ''' <summary>
    ''' Same colon parsing and Column7 update, reading ToolStripMenuItem9's caption.
    ''' </summary>
    Private Sub ToolStripMenuItem9_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem9.Click
        Dim jim As String
        Dim jam As String
        Dim jo As Integer
        Dim jom As Decimal
        ron = DataGridView1.CurrentRow.Index.ToString
        jim = ToolStripMenuItem9.Text
        For jo = "0" To jim.Length
            If jim.Substring(jim.Length - (jo + 1), 1) = ":" Then
                jam = jim.Substring(jim.Length - jo, jo)
                Exit For
            End If
        Next
        If jam = "" Then
            jom = "0"
        Else
            jom = jam.Trim
        End If
        DataGridView1.Rows(ron).Cells("Column7").Value = CDbl(jom)
        Refdata()
    End Sub
    ''' <summary>
    ''' Same colon parsing and Column7 update, reading ToolStripMenuItem10's caption.
    ''' </summary>
    Private Sub ToolStripMenuItem10_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem10.Click
        Dim jim As String
        Dim jam As String
        Dim jo As Integer
        Dim jom As Decimal
        ron = DataGridView1.CurrentRow.Index.ToString
        jim = ToolStripMenuItem10.Text
        For jo = "0" To jim.Length
            If jim.Substring(jim.Length - (jo + 1), 1) = ":" Then
                jam = jim.Substring(jim.Length - jo, jo)
                Exit For
            End If
        Next
        If jam = "" Then
            jom = "0"
        Else
            jom = jam.Trim
        End If
        DataGridView1.Rows(ron).Cells("Column7").Value = CDbl(jom)
        Refdata()
    End Sub
    ''' <summary>
    ''' Same colon parsing and Column7 update, reading ToolStripMenuItem11's caption.
    ''' </summary>
    Private Sub ToolStripMenuItem11_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem11.Click
        Dim jim As String
        Dim jam As String
        Dim jo As Integer
        Dim jom As Decimal
        ron = DataGridView1.CurrentRow.Index.ToString
        jim = ToolStripMenuItem11.Text
        For jo = "0" To jim.Length
            If jim.Substring(jim.Length - (jo + 1), 1) = ":" Then
                jam = jim.Substring(jim.Length - jo, jo)
                Exit For
            End If
        Next
        If jam = "" Then
            jom = "0"
        Else
            jom = jam.Trim
        End If
        DataGridView1.Rows(ron).Cells("Column7").Value = CDbl(jom)
        Refdata()
    End Sub

    Private Sub Button6_Click(sender As Object, e As EventArgs) Handles Button6.Click
        Try
            DataGridView1.Enabled = True
            save11 = "1"
            ' save11 is "1" only while ToolStripButton2_Click runs from this button.
            ToolStripButton2_Click(sender, e)
        Catch ex As Exception
            ' If the save throws, the panel's inputs are reset (TextBox23 emptied, Label99,
            ' Label102 and TextBox16 set to "0"), Panel2 is hidden and the grid is re-enabled. No
            ' message is shown.
            TextBox23.Text = ""
            Label99.Text = "0"
            Label102.Text = "0"
            TextBox16.Text = "0"
            Panel2.Visible = False
            DataGridView1.Enabled = True
        Finally
            save11 = "0"
        End Try
    End Sub

    ''' <summary>
    ''' Closes the panel without saving and gives control back to the grid. Label38_Click does
    ''' exactly the same.
    ''' </summary>
    Private Sub Button7_Click(sender As Object, e As EventArgs) Handles Button7.Click
        Panel2.Visible = False
        DataGridView1.Enabled = True

    End Sub

    Private Sub Label38_Click(sender As Object, e As EventArgs) Handles Label38.Click
        Button7_Click(sender, e)
    End Sub


    ''' <summary>
    ''' These menu items only forward to the matching toolbar button handlers, passing on the same
    ''' sender and arguments.
    ''' </summary>
    Private Sub ToolStripMenuItem21_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem21.Click
        ToolStripButton1_Click(sender, e)
    End Sub

    Private Sub ToolStripMenuItem24_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem24.Click
        ToolStripButton14_Click(sender, e)
    End Sub

    ''' <summary>
    ''' Deletes every row of table_name. The connection is opened before Try, so a failure to open
    ''' reaches the caller instead of the message box.
    ''' </summary>
    Public Sub Delet_hamzaphp(ByVal table_name As String)
        oCmd = New SqlClient.SqlCommand
        oCmd.Connection = New SqlClient.SqlConnection(CSUD)
        oCmd.Connection.Open()
        Dim x01 As String = "delete from " & table_name
        Dim t2 As New SqlClient.SqlCommand(x01, oCmd.Connection)
        Try
            t2.ExecuteNonQuery()
            Exit Sub
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4620")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Fills the print caption fields from three "0"/"1" flags, each controlling one pair. sunshow
    ''' sets the Arabic user-name caption with t1 in mtt1/mtt2. agent_s sets the seller-name caption
    ''' with t2 in mtt3/mtt4. spshow sets the print-date caption with t3 in mtt5/mtt6, plus t6 in
    ''' mtt10. The eight branches cover every mix of "0" and "1", blanking the pairs that are off;
    ''' any other flag value leaves these fields as they were.
    ''' </summary>
    Public Sub Inse_d(ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String, ByVal t5 As String, ByVal t6 As String)
        If sunshow = "1" And agent_s = "1" And spshow = "1" Then
            mtt1 = ":اسم المستخدم"
            mtt2 = t1
            mtt3 = ":اسم البائع"
            mtt4 = t2
            mtt5 = ":تاريخ الطباعة"
            mtt6 = t3
            mtt10 = t6

        ElseIf sunshow = "0" And agent_s = "0" And spshow = "0" Then
            mtt1 = ""
            mtt2 = ""
            mtt3 = ""
            mtt4 = ""
            mtt5 = ""
            mtt6 = ""
            mtt10 = ""

        ElseIf sunshow = "1" And agent_s = "0" And spshow = "0" Then
            mtt1 = ":اسم المستخدم"
            mtt2 = t1
            mtt3 = ""
            mtt4 = ""
            mtt5 = ""
            mtt6 = ""
            mtt10 = ""

        ElseIf sunshow = "0" And agent_s = "1" And spshow = "0" Then
            mtt1 = ""
            mtt2 = ""
            mtt3 = ":اسم البائع"
            mtt4 = t2
            mtt5 = ""
            mtt6 = ""
            mtt10 = ""
        ElseIf sunshow = "0" And agent_s = "0" And spshow = "1" Then
            mtt1 = ""
            mtt2 = ""
            mtt3 = ""
            mtt4 = ""
            mtt5 = ":تاريخ الطباعة"
            mtt6 = t3
            mtt10 = t6

        ElseIf sunshow = "1" And agent_s = "1" And spshow = "0" Then
            mtt1 = ":اسم المستخدم"
            mtt2 = t1
            mtt3 = ":اسم البائع"
            mtt4 = t2
            mtt5 = ""
            mtt6 = ""
            mtt10 = ""

        ElseIf sunshow = "1" And agent_s = "0" And spshow = "1" Then
            mtt1 = ":اسم المستخدم"
            mtt2 = t1
            mtt3 = ""
            mtt4 = ""
            mtt5 = ":تاريخ الطباعة"
            mtt6 = t3
            mtt10 = t6
        ElseIf sunshow = "0" And agent_s = "1" And spshow = "1" Then
            mtt1 = ""
            mtt2 = ""
            mtt3 = ":اسم البائع"
            mtt4 = t2
            mtt5 = ":تاريخ الطباعة"
            mtt6 = t3
            mtt10 = t6

        End If
        ' Independently of the three flags above, sbashow "1" puts the balance-after-invoice
        ' caption and t5 into mtt8/mtt9; otherwise both are blanked.
        If sbashow = "1" Then
            mtt8 = "الرصيد بعد الفاتورة"
            mtt9 = t5
        Else
            mtt8 = ""
            mtt9 = ""
        End If
    End Sub
    Private Sub ToolStripMenuItem23_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem23.Click
        Dim oabc As String
        Dim phpname As String
        Dim oDS As New DataSet

        Try

            OpenFileDialog1.InitialDirectory = "c:"
            OpenFileDialog1.Filter = "Excel files (*.xls)|*.xls"
            OpenFileDialog1.FilterIndex = 2

            If OpenFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then

                oabc = OpenFileDialog1.FileName

            End If

            ' Jet 4.0 with "Excel 8.0" extended properties opens the legacy binary .xls format
            ' chosen by the filter.
            phpname = "Provider=Microsoft.Jet.OleDb.4.0;data source= '" & oabc & "';Extended Properties=Excel 8.0;"

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1065")
        End Try

        ' Errors from the file dialog and from reading the sheet are caught separately, each with
        ' its own message code.
        Try
            Dim strSQL8000 As String = "Select * from [$A:I]"
            Dim xyz As Integer
            Dim j As Integer
            Dim conn8000 As New OleDbConnection(phpname)
            Dim dacomd As New OleDbCommand(strSQL8000, conn8000)
            Dim da1 As New OleDbDataAdapter(dacomd)
            da1.Fill(oDS)
            ' xyz is the last row index, so a sheet with no rows gives -1 and the loop runs zero
            ' times.
            xyz = oDS.Tables(0).Rows.Count - 1

            Me.Focus()
            ProgressBar1.Visible = True
            For j = "0" To xyz

            Next
            ' The progress bar is reset to 0 and hidden after the pass, so it starts empty the
            ' next time it is shown.
            ProgressBar1.Value = "0"
            ProgressBar1.Visible = False

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2247")
        End Try
    End Sub

    Private Sub ToolStripMenuItem14_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem14.Click
        ToolStripButton3_Click(sender, e)
    End Sub

    Private Sub ToolStripMenuItem22_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem22.Click
        ToolStripButton2_Click(sender, e)
    End Sub

    Private Sub ToolStripMenuItem26_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem26.Click
        ToolStripButton13_Click(sender, e)
    End Sub

    ''' <summary>
    ''' Shows the remaining amount, Label99 minus TextBox16, in Label102. For example, Label99 "100"
    ''' and TextBox16 "30" gives 70.
    ''' </summary>
    Private Sub TextBox16_TextChanged(sender As Object, e As EventArgs) Handles TextBox16.TextChanged

        Dim rema1 As Decimal
        Dim rema2 As Decimal
        Dim rema3 As Decimal

        Try

            If Label99.Text = "" Then
                Label99.Text = "0"
                rema1 = Label99.Text
            Else
                rema1 = Label99.Text
            End If
            If Label102.Text = "" Then
                Label102.Text = "0"
                rema2 = Label102.Text
            Else
                rema2 = Label102.Text
            End If

            ' Writing "0" into TextBox16 raises TextChanged again, and that nested run computes
            ' with 0 before this one continues.
            If TextBox16.Text = "" Then
                TextBox16.Text = "0"
                rema3 = TextBox16.Text
            Else
                ' An amount larger than Label99 is reset to "0" and focus returns to the box.
                ' rema3 then stays 0 in this run, so Label102 ends up equal to Label99; with 100
                ' and 150 it shows 100. Non-numeric label or box text ends in the message box.
                If CDbl(TextBox16.Text.Trim) > CDbl(Label99.Text) Then
                    TextBox16.Text = "0"
                    TextBox16.Focus()
                Else
                    rema3 = Val(TextBox16.Text.Trim)
                End If
            End If

            rema2 = rema1 - rema3
            ' The difference is formatted with the countn format string and converted back by
            ' CDbl. Label102 therefore shows the rounded value in the default number format, so
            ' formatting such as trailing zeros is not kept.
            Label102.Text = CDbl(rema2.ToString(countn))

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2580")
        End Try
    End Sub


End Class
