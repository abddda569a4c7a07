' Handles part of the bill screen of Form251: deleting rows from SQL Server tables, stepping
' between bills by number, setting a grid price from context-menu text, building print captions,
' reading an Excel sheet and keeping a paid/remaining pair of labels in step. The record-stepping
' buttons set Lode_inv, btm and ToolStripTextBox1, then pass control to ToolStripTextBox1_Leave,
' so every navigation path ends in that one handler. The price menu items write into Column7 of
' the current DataGridView1 row and then call Refdata. The field oCmd and the connection string
' CSUD are shared by every database helper here, and each call replaces oCmd with a new command
' and connection.
Imports System.Data.OleDb
Imports System.Drawing.Printing

Imports DevComponents.DotNetBar
Imports System.Data.SqlClient
Imports System.Drawing.Drawing2D
Imports System.Management
Imports ZXing

Imports AForge.Video
Imports AForge.Video.DirectShow
Imports DesktopSerialIO.SerialIO
Imports JbsaPrintDataGridView
Imports DevComponents.DotNetBar.Controls

Partial Public Class Form251
    Inherits System.Windows.Forms.Form

    Sub Delet_record91(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String, ByVal t5 As String, ByVal t6 As String)
        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSUD)


        Dim StrDelete As String = "delete from " & table_name & " where " & t1 & " = @v1 and " & t3 & " = @v2 and " & t5 & " = @v3 "
        Dim cmd As New SqlCommand(StrDelete, oCmd.Connection)
        ' If(t2, "") binds an empty string instead of Nothing, so a missing value matches empty
        ' cells rather than producing a parameter with no value.
        cmd.Parameters.AddWithValue("@v1", If(t2, ""))
        cmd.Parameters.AddWithValue("@v2", If(t4, ""))
        cmd.Parameters.AddWithValue("@v3", If(t6, ""))
        Try
            oCmd.Connection.Open()
            cmd.ExecuteNonQuery()

        Catch ex As Exception
            ' Errors are shown to the user and not rethrown, so callers cannot tell whether the
            ' delete succeeded.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4995")
        Finally

            ' Runs on both paths. Closing an SqlConnection that never opened does not throw, so an
            ' Open failure still ends here cleanly.
            oCmd.Connection.Close()

        End Try
    End Sub


    ''' <summary>
    ''' The one-column form of Delet_record91: deletes every row whose column t1 equals t2, with a
    ''' Nothing value bound as an empty string.
    ''' </summary>
    Sub Delet_record92(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String)
        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSUD)


        Dim StrDelete As String = "delete from " & table_name & " where " & t1 & " = @v1 "
        Dim cmd As New SqlCommand(StrDelete, oCmd.Connection)
        cmd.Parameters.AddWithValue("@v1", If(t2, ""))
        Try
            oCmd.Connection.Open()
            cmd.ExecuteNonQuery()

        Catch ex As Exception
            ' On failure, insert_photo_r04 runs with "drarador_phqr" before the error is shown.
            insert_photo_r04("drarador_phqr")

            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A5372")
        Finally

            oCmd.Connection.Close()

        End Try
    End Sub


    ''' <summary>
    ''' Goes to the first bill. It sets number 1 and the same flags as the other navigation buttons,
    ''' then calls the Leave handler directly so the shared load path runs without focus having to
    ''' move.
    ''' </summary>
    Private Sub ToolStripButton6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton6.Click
        Lode_inv = "L"
        ToolStripTextBox1.Text = "1"
        btm = "1"
        ToolStripTextBox1_Leave(sender, e)
    End Sub

    Private Sub ToolStripButton7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton7.Click
        Lode_inv = "L"
        ' Val ignores text it cannot read, so "abc" counts as 0. From "5" the box becomes 4. From
        ' "1", 0 is not above zero, so the box stays at 1 and never goes below 1.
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
    ''' Goes to the next bill. It stops at the highest bnumber in bill2, limited to the bill40 value
    ''' chosen in ToolStripComboBox2 when bas649 is "1".
    ''' </summary>
    Private Sub ToolStripButton8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton8.Click
        Try
            Lode_inv = "L"
            ' When bas649 is neither "" nor "1", strSQL1 keeps whatever query it held before.
            If bas649 = "" Then
                strSQL1 = "select top 1 * from bill2 order by bnumber DESC"

            ElseIf bas649 = "1" Then
                strSQL1 = "select top 1 * from bill2 where bill40=@bill40 order by bnumber DESC"

            End If
            data_adapter1 = New SqlDataAdapter(strSQL1, CSUD)
            ' The @bill40 parameter is added in both cases but is referenced only by the filtered
            ' query.
            data_adapter1.SelectCommand.Parameters.AddWithValue("@bill40", ToolStripComboBox2.Text)
            data_set1 = New DataSet
            data_adapter1.Fill(data_set1)

            ' TOP 1 returns at most one row, so kk1 is 0 when a bill exists and -1 for an empty
            ' table. In the empty case, 1 is used as the last number.
            kk1 = data_set1.Tables(0).Rows.Count - 1
            If kk1 >= 0 Then
                data_row1 = data_set1.Tables(0).Rows(kk1)
                lastID = Val(data_row1.Item("bnumber"))
            Else
                lastID = "1"
            End If

            ' Clamps at the last bill. With current 7 and last 10 the box becomes 8. With current
            ' 9, 9 + 1 >= 10, so the box is set to 10.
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
    ''' Goes to the last bill. It runs the same highest-bnumber query as the next button, then jumps
    ''' straight to that number.
    ''' </summary>
    Private Sub ToolStripButton9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton9.Click
        Try
            Lode_inv = "L"
            If bas649 = "" Then
                strSQL1 = "select top 1 * from bill2 order by bnumber DESC"

            ElseIf bas649 = "1" Then
                strSQL1 = "select top 1 * from bill2 where bill40=@bill40 order by bnumber DESC"

            End If
            data_adapter1 = New SqlDataAdapter(strSQL1, CSUD)
            data_adapter1.SelectCommand.Parameters.AddWithValue("@bill40", ToolStripComboBox2.Text)
            data_set1 = New DataSet
            data_adapter1.Fill(data_set1)

            kk1 = data_set1.Tables(0).Rows.Count - 1
            If kk1 >= 0 Then
                data_row1 = data_set1.Tables(0).Rows(kk1)
                lastID = Val(data_row1.Item("bnumber"))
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
    ''' Takes the number after the last colon in this menu item's text, writes it as a Double into
    ''' Column7 of the current grid row, then recalculates through Refdata.
    ''' </summary>
    Private Sub ToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem1.Click
        ron = DataGridView1.CurrentRow.Index.ToString

        Dim sa = ToolStripMenuItem1.Text
        Dim sss As String
        Dim dd As Decimal
        ' Scans backwards from the end of the text. For "Price: 12.5", n3 reaches 5 at the colon,
        ' and sss becomes " 12.5", which trims to 12.5.
        For n3 As Integer = "0" To sa.Length
            If sa.Substring(sa.Length - (n3 + 1), 1) = ":" Then
                sss = sa.Substring(sa.Length - n3, n3)
                Exit For
            End If
        Next
        ' A colon as the last character leaves sss empty, which is stored as 0.
        If sss = "" Then
            dd = "0"
        Else
            ' Assigning the trimmed text to a Decimal converts it using the current culture's
            ' number format.
            dd = sss.Trim
        End If
        DataGridView1.Rows(ron).Cells("Column7").Value = Convert.ToDouble(dd)
        Refdata()
    End Sub

    ''' <summary>
    ''' Same colon parsing and Column7 update as ToolStripMenuItem1_Click, using this item's own
    ''' text.
    ''' </summary>
    Private Sub ToolStripMenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem2.Click
        ron = DataGridView1.CurrentRow.Index.ToString

        Dim sa = ToolStripMenuItem2.Text
        Dim sss As String
        Dim dd As Decimal
        For n3 As Integer = "0" To sa.Length
            If sa.Substring(sa.Length - (n3 + 1), 1) = ":" Then
                sss = sa.Substring(sa.Length - n3, n3)
                Exit For
            End If
        Next
        If sss = "" Then
            dd = "0"
        Else
            dd = sss.Trim
        End If
        DataGridView1.Rows(ron).Cells("Column7").Value = Convert.ToDouble(dd)
        Refdata()
    End Sub
    ''' <summary>
    ''' Same colon parsing and Column7 update as ToolStripMenuItem1_Click, using this item's own
    ''' text.
    ''' </summary>
    Private Sub ToolStripMenuItem4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem4.Click
        ron = DataGridView1.CurrentRow.Index.ToString

        Dim sa = ToolStripMenuItem4.Text
        Dim sss As String
        Dim dd As Decimal
        For n3 As Integer = "0" To sa.Length
            If sa.Substring(sa.Length - (n3 + 1), 1) = ":" Then
                sss = sa.Substring(sa.Length - n3, n3)
                Exit For
            End If
        Next
        If sss = "" Then
            dd = "0"
        Else
            dd = sss.Trim
        End If
        DataGridView1.Rows(ron).Cells("Column7").Value = Convert.ToDouble(dd)
        Refdata()
    End Sub
    ''' <summary>
    ''' Same colon parsing and Column7 update as ToolStripMenuItem1_Click, using this item's own
    ''' text.
    ''' </summary>
    Private Sub ToolStripMenuItem5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem5.Click
        ron = DataGridView1.CurrentRow.Index.ToString

        Dim sa = ToolStripMenuItem5.Text
        Dim sss As String
        Dim dd As Decimal
        For n3 As Integer = "0" To sa.Length
            If sa.Substring(sa.Length - (n3 + 1), 1) = ":" Then
                sss = sa.Substring(sa.Length - n3, n3)
                Exit For
            End If
        Next
        If sss = "" Then
            dd = "0"
        Else
            dd = sss.Trim
        End If
        DataGridView1.Rows(ron).Cells("Column7").Value = Convert.ToDouble(dd)
        Refdata()
    End Sub
    ''' <summary>
    ''' Same colon parsing and Column7 update as ToolStripMenuItem1_Click, using this item's own
    ''' text.
    ''' </summary>
    Private Sub ToolStripMenuItem6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem6.Click
        ron = DataGridView1.CurrentRow.Index.ToString

        Dim sa = ToolStripMenuItem6.Text
        Dim sss As String
        Dim dd As Decimal
        For n3 As Integer = "0" To sa.Length
            If sa.Substring(sa.Length - (n3 + 1), 1) = ":" Then
                sss = sa.Substring(sa.Length - n3, n3)
                Exit For
            End If
        Next
        If sss = "" Then
            dd = "0"
        Else
            dd = sss.Trim
        End If
        DataGridView1.Rows(ron).Cells("Column7").Value = Convert.ToDouble(dd)
        Refdata()
    End Sub
    ''' <summary>
    ''' Same colon parsing and Column7 update as ToolStripMenuItem1_Click, using this item's own
    ''' text.
    ''' </summary>
    Private Sub ToolStripMenuItem8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem8.Click
        ron = DataGridView1.CurrentRow.Index.ToString

        Dim sa = ToolStripMenuItem8.Text
        Dim sss As String
        Dim dd As Decimal
        For n3 As Integer = "0" To sa.Length
            If sa.Substring(sa.Length - (n3 + 1), 1) = ":" Then
                sss = sa.Substring(sa.Length - n3, n3)
                Exit For
            End If
        Next
        If sss = "" Then
            dd = "0"
        Else
            dd = sss.Trim
        End If
        DataGridView1.Rows(ron).Cells("Column7").Value = Convert.ToDouble(dd)
        Refdata()
    End Sub
    ''' <summary>
    ''' Same colon parsing and Column7 update as ToolStripMenuItem1_Click, using this item's own
    ''' text.
    ''' </summary>
    Private Sub ToolStripMenuItem9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem9.Click
        ron = DataGridView1.CurrentRow.Index.ToString

        Dim sa = ToolStripMenuItem9.Text
        Dim sss As String
        Dim dd As Decimal
        For n3 As Integer = "0" To sa.Length
            If sa.Substring(sa.Length - (n3 + 1), 1) = ":" Then
                sss = sa.Substring(sa.Length - n3, n3)
                Exit For
            End If
        Next
        If sss = "" Then
            dd = "0"
        Else
            dd = sss.Trim
        End If
        DataGridView1.Rows(ron).Cells("Column7").Value = Convert.ToDouble(dd)
        Refdata()
    End Sub
    ''' <summary>
    ''' Same colon parsing and Column7 update as ToolStripMenuItem1_Click, using this item's own
    ''' text.
    ''' </summary>
    Private Sub ToolStripMenuItem10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem10.Click
        ron = DataGridView1.CurrentRow.Index.ToString

        Dim sa = ToolStripMenuItem10.Text
        Dim sss As String
        Dim dd As Decimal
        For n3 As Integer = "0" To sa.Length
            If sa.Substring(sa.Length - (n3 + 1), 1) = ":" Then
                sss = sa.Substring(sa.Length - n3, n3)
                Exit For
            End If
        Next
        If sss = "" Then
            dd = "0"
        Else
            dd = sss.Trim
        End If
        DataGridView1.Rows(ron).Cells("Column7").Value = Convert.ToDouble(dd)
        Refdata()
    End Sub
    ''' <summary>
    ''' Same colon parsing and Column7 update as ToolStripMenuItem1_Click, using this item's own
    ''' text.
    ''' </summary>
    Private Sub ToolStripMenuItem11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem11.Click
        ron = DataGridView1.CurrentRow.Index.ToString

        Dim sa = ToolStripMenuItem11.Text
        Dim sss As String
        Dim dd As Decimal
        For n3 As Integer = "0" To sa.Length
            If sa.Substring(sa.Length - (n3 + 1), 1) = ":" Then
                sss = sa.Substring(sa.Length - n3, n3)
                Exit For
            End If
        Next
        If sss = "" Then
            dd = "0"
        Else
            dd = sss.Trim
        End If
        DataGridView1.Rows(ron).Cells("Column7").Value = Convert.ToDouble(dd)
        Refdata()
    End Sub

    ''' <summary>
    ''' Confirms the Panel2 dialog. save11 is "1" only while ToolStripButton2_Click runs, and the
    ''' Finally block resets it to "0" whether the save succeeds or fails.
    ''' </summary>
    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
        Try
            DataGridView1.Enabled = True
            save11 = "1"
            ToolStripButton2_Click(sender, e)
        Catch ex As Exception
            ' On failure the panel fields are reset. Label99 and Label102 become "0" before
            ' TextBox16, so the TextChanged handler fired by TextBox16 compares against a total of
            ' 0 and leaves Label102 at 0.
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
    ''' Cancels the panel: hides it and hands input back to the grid. Label38 reuses this handler.
    ''' </summary>
    Private Sub Button7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button7.Click
        Panel2.Visible = False
        DataGridView1.Enabled = True
    End Sub

    Private Sub Label38_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label38.Click
        Button7_Click(sender, e)
    End Sub

    Private Sub ToolStripMenuItem21_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem21.Click
        ToolStripButton1_Click(sender, e)
    End Sub

    Private Sub ToolStripMenuItem24_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem24.Click
        ToolStripButton14_Click(sender, e)
    End Sub

    ''' <summary>
    ''' Removes every row of the named table. Unlike the other delete helpers, Open runs before the
    ''' Try, so a connection failure goes to the caller instead of a message box.
    ''' </summary>
    Sub Delet_hamzaphp(ByVal table_name As String)
        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSUD)
        oCmd.Connection.Open()

        Dim StrDelete As String = "delete from " & table_name
        Dim cmd As New SqlCommand(StrDelete, oCmd.Connection)
        Try
            cmd.ExecuteNonQuery()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4620")
        Finally

            oCmd.Connection.Close()

        End Try
    End Sub

    ''' <summary>
    ''' Fills the print caption fields from three "0"/"1" flags. sunshow controls mtt1/mtt2 from t1,
    ''' agent_s controls mtt3/mtt4 from t2, and spshow controls mtt5/mtt6 from t3 and mtt10 from t6.
    ''' For example, flags 1, 0, 1 fill the first and third pairs and blank the second.
    ''' </summary>
    Sub Inse_d(ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String, ByVal t5 As String, ByVal t6 As String)

        ' The eight branches cover every "0"/"1" combination. Any other flag value matches none of
        ' them, so the mtt fields keep their earlier contents.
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

        ' The balance caption mtt8 and its value mtt9 from t5 depend only on sbashow,
        ' independently of the three flags above.
        If sbashow = "1" Then
            mtt8 = "الرصيد بعد الفاتورة"
            mtt9 = t5
        Else
            mtt8 = ""
            mtt9 = ""

        End If


    End Sub

    Private Sub ToolStripMenuItem23_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem23.Click
        Dim dosynm As String
        Dim strPath_p As String
        Dim ds As New DataSet()
        Try

            OpenFileDialog1.InitialDirectory = "c:"
            OpenFileDialog1.Filter = "Excel files (*.xls)|*.xls"
            OpenFileDialog1.FilterIndex = 2
            ' If the dialog is cancelled, dosynm stays Nothing and the connection string below
            ' gets an empty data source. Any resulting read error is reported by the second Catch.
            If OpenFileDialog1.ShowDialog() = DialogResult.OK Then

                dosynm = OpenFileDialog1.FileName

            End If

            ' The Jet 4.0 OLE DB provider reads .xls (Excel 8.0) workbooks and is available only
            ' to 32-bit processes.
            strPath_p = "Provider=Microsoft.Jet.OleDb.4.0;data source= '" & dosynm & "';Extended Properties=Excel 8.0;"
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1065")
        End Try

        Try

            Dim strSQL_s As String = "Select * from [$A:I]"
            Dim conn As OleDbConnection = New OleDbConnection(strPath_p)
            Dim myOleDbCommand As OleDbCommand = New OleDbCommand(strSQL_s, conn)
            Dim da As OleDbDataAdapter = New OleDbDataAdapter(myOleDbCommand)

            da.Fill(ds)
            Dim hh As Integer
            Dim jj As Integer


            ' hh is the index of the last row read, or -1 when the range is empty.
            hh = ds.Tables(0).Rows.Count - 1


            Me.Focus()

            ProgressBar1.Visible = True
            For jj = "0" To hh
            Next
            ProgressBar1.Value = "0"
            ProgressBar1.Visible = False

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2247")
        End Try
    End Sub

    Private Sub ToolStripMenuItem14_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem14.Click
        ToolStripButton3_Click(sender, e)
    End Sub

    Private Sub ToolStripMenuItem22_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem22.Click
        ToolStripButton2_Click(sender, e)
    End Sub

    ''' <summary>
    ''' Keeps Label102 equal to the total in Label99 minus the amount typed in TextBox16. For
    ''' example, total 100 with 30 entered gives 70.
    ''' </summary>
    Private Sub TextBox16_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox16.TextChanged
        Dim to1 As Decimal
        Dim to2 As Decimal
        Dim to3 As Decimal
        Try
            ' Blank labels are written back as "0" so later reads and comparisons always see a
            ' number.
            If Label99.Text = "" Then
                Label99.Text = "0"
                to1 = Label99.Text
            Else
                to1 = Label99.Text
            End If

            If Label102.Text = "" Then
                Label102.Text = "0"
                to2 = Label102.Text
            Else
                to2 = Label102.Text
            End If
            ' Writing "0" into TextBox16 here raises TextChanged again. That nested pass computes
            ' the result before this pass continues.
            If TextBox16.Text = "" Then
                TextBox16.Text = "0"
                to3 = TextBox16.Text
            ElseIf CDbl(TextBox16.Text.Trim) > CDbl(Label99.Text) Then
                TextBox16.Text = "0"
                TextBox16.Focus()
            Else
                to3 = Val(TextBox16.Text.Trim)
            End If

            to2 = to1 - to3

            ' The difference is formatted with the format string held in countn, then turned back
            ' into a number, so the label shows it without trailing zeros.
            Label102.Text = CDbl(to2.ToString(countn))

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2580")

        End Try
    End Sub

    ''' <summary>
    ''' Clicking Label40 runs the same action as Button2.
    ''' </summary>
    Private Sub Label40_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label40.Click
        Button2_Click(sender, e)
    End Sub

End Class
