' Part of Form263: deleting rows, stepping through bills, quick values for the grid, labels for
' printing, reading an Excel sheet and working out a remaining balance. Each of the four
' navigation buttons does the same steps. It puts a bill number in ToolStripTextBox1, sets the
' shared flags Lode_inv and btm, and then hands control to ToolStripTextBox1_Leave. The next and
' last buttons first read the highest bnumber from bill2, filtered by ToolStripComboBox2 when
' bas649 is "1". The context-menu items read a number from their own caption, write it into
' Column7 of the current grid row and then call Refdata. All database work opens a new connection
' from the shared string CSUD and reports any failure in a message box.
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports DevComponents.DotNetBar
Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports.Engine
Imports System.Drawing.Printing
Imports DevComponents.DotNetBar.Rendering
Imports ZXing
Imports System.Net.Sockets
Imports System.Net.Mail
Imports System.Drawing.Imaging
Imports System.Security.Cryptography
Imports System.Management
Imports System.Drawing.Drawing2D
Imports AForge.Video.DirectShow

Partial Public Class Form263
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Deletes the rows of table_name where three columns all match. The odd arguments t1, t3 and
    ''' t5 are column names, and the even ones t2, t4 and t6 are their values. Table and column
    ''' names are joined into the SQL text, while the values go in as parameters. A Nothing value is
    ''' sent as an empty string.
    ''' </summary>
    Sub Delet_record91(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String, ByVal t5 As String, ByVal t6 As String)
        ' oCmd is a shared field and is used here only to hold the new connection that cmd1 runs
        ' on.
        oCmd = New SqlClient.SqlCommand
        oCmd.Connection = New SqlClient.SqlConnection(CSUD)
        Dim strSQL As String = "delete from " & table_name & " where " & t1 & " = @v1 and " & t3 & " = @v2 and " & t5 & " = @v3 "
        Dim cmd1 As New SqlClient.SqlCommand(strSQL, oCmd.Connection)
        cmd1.Parameters.AddWithValue("@v1", If(t2, ""))
        cmd1.Parameters.AddWithValue("@v2", If(t4, ""))
        cmd1.Parameters.AddWithValue("@v3", If(t6, ""))
        ' Finally closes the connection on both paths, even after the Exit Sub in Catch.
        Try
            oCmd.Connection.Open()
            cmd1.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4995")
            Exit Sub
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Single-column form of Delet_record91: deletes the rows of table_name where column t1 equals
    ''' t2, with Nothing sent as an empty string.
    ''' </summary>
    Sub Delet_record92(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String)
        oCmd = New SqlClient.SqlCommand
        oCmd.Connection = New SqlClient.SqlConnection(CSUD)
        Dim strSQL As String = "delete from " & table_name & " where " & t1 & " = @v1 "
        Dim cmd1 As New SqlClient.SqlCommand(strSQL, oCmd.Connection)
        cmd1.Parameters.AddWithValue("@v1", If(t2, ""))
        Try
            oCmd.Connection.Open()
            cmd1.ExecuteNonQuery()
        Catch ex As Exception
            ' On failure, insert_photo_r04 is called with "drarador_phqr" before the error is
            ' shown.
            insert_photo_r04("drarador_phqr")
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A5372")
            Exit Sub
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Jumps to bill 1 and lets ToolStripTextBox1_Leave load it.
    ''' </summary>
    Private Sub ToolStripButton6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton6.Click
        Lode_inv = "L"
        ToolStripTextBox1.Text = "1"
        btm = "1"
        ToolStripTextBox1_Leave(sender, e)
    End Sub

    ''' <summary>
    ''' Steps back one bill but never below 1. For example, "5" becomes 4, while "1" gives 0, which
    ''' is not above zero, so the box is set to "1".
    ''' </summary>
    Private Sub ToolStripButton7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton7.Click
        Lode_inv = "L"
        If (Val(ToolStripTextBox1.Text.Trim) - 1) > 0 Then
            ToolStripTextBox1.Text = Val(ToolStripTextBox1.Text.Trim) - 1
            btm = "1"
        Else
            ToolStripTextBox1.Text = "1"
            btm = "1"
        End If
        ToolStripTextBox1_Leave(sender, e)
    End Sub

    ''' <summary>
    ''' Steps forward one bill, capped at the highest bnumber found.
    ''' </summary>
    Private Sub ToolStripButton8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton8.Click
        Try
            Lode_inv = "L"
            ' When bas649 is neither "" nor "1", strSQL1 keeps whatever the shared field held
            ' before.
            If bas649 = "" Then
                strSQL1 = "select top 1 * from bill2 order by bnumber DESC"
            ElseIf bas649 = "1" Then
                strSQL1 = "select top 1 * from bill2 where bill40=@bill40 order by bnumber DESC"
            End If
            data_adapter1 = New SqlClient.SqlDataAdapter(strSQL1, CSUD)
            data_adapter1.SelectCommand.Parameters.AddWithValue("@bill40", ToolStripComboBox2.Text)
            data_set1 = New DataSet
            data_adapter1.Fill(data_set1)
            ' TOP 1 returns at most one row, so kk1 is 0 when a bill exists and -1 when the table
            ' or filter gives no rows.
            kk1 = data_set1.Tables(0).Rows.Count() - 1
            If kk1 >= 0 Then
                data_row1 = data_set1.Tables(0).Rows(kk1)
                lastID = Val(data_row1("bnumber"))
            Else
                ' With no bills, the cap falls back to 1.
                lastID = "1"
            End If
            ' Clamp example with lastID 8: the text "7" gives 8, which is at least 8, so the box
            ' shows 8. The text "3" gives 4, which is below 8, so the box shows 4.
            If (Val(ToolStripTextBox1.Text.Trim) + 1) >= lastID Then
                ToolStripTextBox1.Text = lastID
                btm = 2
            Else
                ToolStripTextBox1.Text = Val(ToolStripTextBox1.Text.Trim) + 1
                btm = 2
            End If
            ToolStripTextBox1_Leave(sender, e)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4781")
            Exit Sub
        End Try
    End Sub

    ''' <summary>
    ''' Jumps straight to the highest bnumber, using the same query and the same bas649 filter as
    ''' the next button.
    ''' </summary>
    Private Sub ToolStripButton9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton9.Click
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
            kk1 = data_set1.Tables(0).Rows.Count() - 1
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
            Exit Sub
        End Try
    End Sub

    ''' <summary>
    ''' Reads the number after the last colon in this menu item's caption into Column7 of the
    ''' current row, then calls Refdata. The same steps repeat for menu items 2, 4, 5, 6, 8, 9, 10
    ''' and 11.
    ''' </summary>
    Private Sub ToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem1.Click
        ron = DataGridView1.CurrentRow.Index.ToString
        Dim a, v As String
        Dim k As Decimal
        a = ToolStripMenuItem1.Text
        ' Scans backwards from the end of the caption. For "Price: 12.5" (length 11), the colon at
        ' index 5 is met when i is 5. Substring(6, 5) then gives " 12.5", which trims to 12.5.
        For i As Integer = "0" To a.Length
            If a.Substring(a.Length - (i + 1), 1) = ":" Then
                v = a.Substring(a.Length - (i), (i))
                Exit For
            End If
        Next
        ' A caption that ends in a colon stops at i = 0 with v empty, so the cell gets 0.
        If v = "" Then k = "0" Else k = v.Trim
        DataGridView1.Rows(ron).Cells("Column7").Value = CDbl(k)
        Refdata()
    End Sub

    Private Sub ToolStripMenuItem2_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem2.Click
        ron = DataGridView1.CurrentRow.Index.ToString
        Dim a, v As String
        Dim k As Decimal
        a = ToolStripMenuItem2.Text
        For i As Integer = "0" To a.Length
            If a.Substring(a.Length - (i + 1), 1) = ":" Then
                v = a.Substring(a.Length - (i), (i))
                Exit For
            End If
        Next
        If v = "" Then k = "0" Else k = v.Trim
        DataGridView1.Rows(ron).Cells("Column7").Value = CDbl(k)
        Refdata()
    End Sub

    Private Sub ToolStripMenuItem4_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem4.Click
        ron = DataGridView1.CurrentRow.Index.ToString
        Dim a, v As String
        Dim k As Decimal
        a = ToolStripMenuItem4.Text
        For i As Integer = "0" To a.Length
            If a.Substring(a.Length - (i + 1), 1) = ":" Then
                v = a.Substring(a.Length - (i), (i))
                Exit For
            End If
        Next
        If v = "" Then k = "0" Else k = v.Trim
        DataGridView1.Rows(ron).Cells("Column7").Value = CDbl(k)
        Refdata()
    End Sub

    Private Sub ToolStripMenuItem5_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem5.Click
        ron = DataGridView1.CurrentRow.Index.ToString
        Dim a, v As String
        Dim k As Decimal
        a = ToolStripMenuItem5.Text
        For i As Integer = "0" To a.Length
            If a.Substring(a.Length - (i + 1), 1) = ":" Then
                v = a.Substring(a.Length - (i), (i))
                Exit For
            End If
        Next
        If v = "" Then k = "0" Else k = v.Trim
        DataGridView1.Rows(ron).Cells("Column7").Value = CDbl(k)
        Refdata()
    End Sub

    Private Sub ToolStripMenuItem6_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem6.Click
        ron = DataGridView1.CurrentRow.Index.ToString
        Dim a, v As String
        Dim k As Decimal
        a = ToolStripMenuItem6.Text
        For i As Integer = "0" To a.Length
            If a.Substring(a.Length - (i + 1), 1) = ":" Then
                v = a.Substring(a.Length - (i), (i))
                Exit For
            End If
        Next
        If v = "" Then k = "0" Else k = v.Trim
        DataGridView1.Rows(ron).Cells("Column7").Value = CDbl(k)
        Refdata()
    End Sub

    Private Sub ToolStripMenuItem8_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem8.Click
        ron = DataGridView1.CurrentRow.Index.ToString
        Dim a, v As String
        Dim k As Decimal
        a = ToolStripMenuItem8.Text
        For i As Integer = "0" To a.Length
            If a.Substring(a.Length - (i + 1), 1) = ":" Then
                v = a.Substring(a.Length - (i), (i))
                Exit For
            End If
        Next
        If v = "" Then k = "0" Else k = v.Trim
        DataGridView1.Rows(ron).Cells("Column7").Value = CDbl(k)
        Refdata()
    End Sub

    Private Sub ToolStripMenuItem9_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem9.Click
        ron = DataGridView1.CurrentRow.Index.ToString
        Dim a, v As String
        Dim k As Decimal
        a = ToolStripMenuItem9.Text
        For i As Integer = "0" To a.Length
            If a.Substring(a.Length - (i + 1), 1) = ":" Then
                v = a.Substring(a.Length - (i), (i))
                Exit For
            End If
        Next
        If v = "" Then k = "0" Else k = v.Trim
        DataGridView1.Rows(ron).Cells("Column7").Value = CDbl(k)
        Refdata()
    End Sub

    Private Sub ToolStripMenuItem10_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem10.Click
        ron = DataGridView1.CurrentRow.Index.ToString
        Dim a, v As String
        Dim k As Decimal
        a = ToolStripMenuItem10.Text
        For i As Integer = "0" To a.Length
            If a.Substring(a.Length - (i + 1), 1) = ":" Then
                v = a.Substring(a.Length - (i), (i))
                Exit For
            End If
        Next
        If v = "" Then k = "0" Else k = v.Trim
        DataGridView1.Rows(ron).Cells("Column7").Value = CDbl(k)
        Refdata()
    End Sub

    Private Sub ToolStripMenuItem11_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem11.Click
        ron = DataGridView1.CurrentRow.Index.ToString
        Dim a, v As String
        Dim k As Decimal
        a = ToolStripMenuItem11.Text
        For i As Integer = "0" To a.Length
            If a.Substring(a.Length - (i + 1), 1) = ":" Then
                v = a.Substring(a.Length - (i), (i))
                Exit For
            End If
        Next
        If v = "" Then k = "0" Else k = v.Trim
        DataGridView1.Rows(ron).Cells("Column7").Value = CDbl(k)
        Refdata()
    End Sub

    ''' <summary>
    ''' save11 is "1" only while ToolStripButton2_Click runs, because Finally sets it back to "0"
    ''' whether that call succeeds or throws.
    ''' </summary>
    Private Sub Button6_Click(sender As Object, e As EventArgs) Handles Button6.Click
        Try
            DataGridView1.Enabled = True
            save11 = "1"
            ToolStripButton2_Click(sender, e)
        Catch ex As Exception
            ' If the call throws, the amount fields are reset to zero and Panel2 is hidden, so the
            ' grid is usable again.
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
    ''' Closes Panel2 and re-enables DataGridView1. Label38 does the same.
    ''' </summary>
    Private Sub Button7_Click(sender As Object, e As EventArgs) Handles Button7.Click
        Panel2.Visible = False
        DataGridView1.Enabled = True
    End Sub

    Private Sub Label38_Click(sender As Object, e As EventArgs) Handles Label38.Click
        Button7_Click(sender, e)
    End Sub

    ''' <summary>
    ''' The menu items in this file that only call a toolbar handler give the same action as that
    ''' button.
    ''' </summary>
    Private Sub ToolStripMenuItem21_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem21.Click
        ToolStripButton1_Click(sender, e)
    End Sub


    Private Sub ToolStripMenuItem24_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem24.Click
        ToolStripButton14_Click(sender, e)
    End Sub

    ''' <summary>
    ''' Deletes every row of table_name, because there is no WHERE clause. Open runs before the Try,
    ''' so an error while connecting goes up to the caller instead of to the message box here.
    ''' </summary>
    Public Sub Delet_hamzaphp(ByVal table_name As String)
        oCmd = New SqlClient.SqlCommand
        oCmd.Connection = New SqlClient.SqlConnection(CSUD)
        oCmd.Connection.Open()
        Dim strSQL As String = "delete from " & table_name
        Dim cmd1 As New SqlClient.SqlCommand(strSQL, oCmd.Connection)
        Try
            cmd1.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4620")
            Exit Sub
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Fills the shared caption and value pairs mtt1..mtt6 and mtt10 from the flags sunshow,
    ''' agent_s and spshow. sunshow adds "user name" with t1, agent_s adds "seller name" with t2,
    ''' and spshow adds "print date" with t3, plus t6 in mtt10. The eight branches cover every mix
    ''' of "0" and "1". Any other flag value leaves these fields as they were.
    ''' </summary>
    Sub Inse_d(ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String, ByVal t5 As String, ByVal t6 As String)
        If (sunshow = "1" And agent_s = "1" And spshow = "1") Then
            mtt1 = ":اسم المستخدم"
            mtt2 = t1
            mtt3 = ":اسم البائع"
            mtt4 = t2
            mtt5 = ":تاريخ الطباعة"
            mtt6 = t3
            mtt10 = t6
        ElseIf (sunshow = "0" And agent_s = "0" And spshow = "0") Then
            mtt1 = ""
            mtt2 = ""
            mtt3 = ""
            mtt4 = ""
            mtt5 = ""
            mtt6 = ""
            mtt10 = ""
        ElseIf (sunshow = "1" And agent_s = "0" And spshow = "0") Then
            mtt1 = ":اسم المستخدم"
            mtt2 = t1
            mtt3 = ""
            mtt4 = ""
            mtt5 = ""
            mtt6 = ""
            mtt10 = ""
        ElseIf (sunshow = "0" And agent_s = "1" And spshow = "0") Then
            mtt1 = ""
            mtt2 = ""
            mtt3 = ":اسم البائع"
            mtt4 = t2
            mtt5 = ""
            mtt6 = ""
            mtt10 = ""
        ElseIf (sunshow = "0" And agent_s = "0" And spshow = "1") Then
            mtt1 = ""
            mtt2 = ""
            mtt3 = ""
            mtt4 = ""
            mtt5 = ":تاريخ الطباعة"
            mtt6 = t3
            mtt10 = t6
        ElseIf (sunshow = "1" And agent_s = "1" And spshow = "0") Then
            mtt1 = ":اسم المستخدم"
            mtt2 = t1
            mtt3 = ":اسم البائع"
            mtt4 = t2
            mtt5 = ""
            mtt6 = ""
            mtt10 = ""
        ElseIf (sunshow = "1" And agent_s = "0" And spshow = "1") Then
            mtt1 = ":اسم المستخدم"
            mtt2 = t1
            mtt3 = ""
            mtt4 = ""
            mtt5 = ":تاريخ الطباعة"
            mtt6 = t3
            mtt10 = t6
        ElseIf (sunshow = "0" And agent_s = "1" And spshow = "1") Then
            mtt1 = ""
            mtt2 = ""
            mtt3 = ":اسم البائع"
            mtt4 = t2
            mtt5 = ":تاريخ الطباعة"
            mtt6 = t3
            mtt10 = t6
        End If
        ' sbashow controls only the "balance after invoice" caption in mtt8 and its value t5 in
        ' mtt9.
        If sbashow = "1" Then
            mtt8 = "الرصيد بعد الفاتورة"
            mtt9 = t5
        Else
            mtt8 = ""
            mtt9 = ""
        End If
    End Sub

    Private Sub ToolStripMenuItem23_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem23.Click
        Dim xlPath As String
        Dim connStr As String
        Dim myConnection As System.Data.OleDb.OleDbConnection
        Dim dsConsolidated As DataSet
        Dim myCommand As System.Data.OleDb.OleDbCommand
        Dim xlWSheet As String
        Dim x As Integer
        Dim k As Integer
        dsConsolidated = New DataSet
        Try
            OpenFileDialog1.InitialDirectory = "c:"
            OpenFileDialog1.Filter = "Excel files (*.xls)|*.xls"
            OpenFileDialog1.FilterIndex = 2
            ' If the dialog is cancelled, xlPath stays unset, and the second Try reports the error
            ' from opening the connection.
            If OpenFileDialog1.ShowDialog() = DialogResult.OK Then
                xlPath = OpenFileDialog1.FileName
            End If
            connStr = "Provider=Microsoft.Jet.OleDb.4.0;data source= '" & xlPath & "';Extended Properties=Excel 8.0;"
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1065")
        End Try

        Try
            ' The range [$A:I] has no sheet name before the dollar sign and selects columns A
            ' through I.
            xlWSheet = "Select * from [$A:I]"
            myConnection = New System.Data.OleDb.OleDbConnection(connStr)
            myCommand = New System.Data.OleDb.OleDbCommand(xlWSheet, myConnection)
            Dim myAdapter As System.Data.OleDb.OleDbDataAdapter
            myAdapter = New System.Data.OleDb.OleDbDataAdapter(myCommand)
            myAdapter.Fill(dsConsolidated)
            x = dsConsolidated.Tables(0).Rows.Count() - 1
            Me.Focus()
            ProgressBar1.Visible = True
            For k = "0" To x
            Next
            ProgressBar1.Value = "0"
            ProgressBar1.Visible = False
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2247")
            Exit Sub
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
    ''' Keeps Label102 equal to Label99 minus the amount typed in TextBox16. For example, 100 minus
    ''' 30 shows 70.
    ''' </summary>
    Private Sub TextBox16_TextChanged(sender As Object, e As EventArgs) Handles TextBox16.TextChanged
        Dim y1 As Decimal
        Dim y2 As Decimal
        Dim y3 As Decimal
        Try
            ' An empty label is written back as "0" so later reads of Label99 and Label102 always
            ' parse.
            If Label99.Text = "" Then
                Label99.Text = "0"
                y1 = CDec(Label99.Text)
            Else
                y1 = CDec(Label99.Text)
            End If
            If Label102.Text = "" Then
                Label102.Text = "0"
                y2 = CDec(Label102.Text)
            Else
                y2 = CDec(Label102.Text)
            End If
            ' Setting TextBox16.Text inside this handler raises TextChanged again. That nested run
            ' then works with "0".
            If TextBox16.Text = "" Then
                TextBox16.Text = "0"
                y3 = CDec(TextBox16.Text)
            ElseIf CDbl(TextBox16.Text.Trim) > CDbl(Label99.Text) Then
                TextBox16.Text = "0"
                TextBox16.Focus()
            Else
                y3 = Val(TextBox16.Text.Trim)
            End If
            y2 = Decimal.Subtract(y1, y3)
            ' The difference is formatted with the countn format string and then turned back into
            ' a number before it is shown.
            Label102.Text = CDbl(y2.ToString(countn))
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2580")
            Exit Sub
        End Try
    End Sub
End Class
