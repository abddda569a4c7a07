' Part of Form176 that deletes rows from SQL Server tables, steps through bill3 records, sets unit
' prices in the invoice grid, fills print captions, reads an Excel sheet and inserts or removes
' grid lines. The navigation buttons set a record number in ToolStripTextBox1 and the shared flags
' Lode_inv and btm, then run ToolStripTextBox1_Leave. The price menu items and ComboBox6 write
' prices into Column7 of DataGridView1 and then call Refdata. The delete helpers share the
' form-level oCmd, replacing its command and connection on each call, and report SQL errors in a
' message box instead of throwing.
Imports System.Data.SqlClient
Imports System.Drawing.Text

Imports System.Drawing.Drawing2D
Imports System.IO
Imports System.Drawing.Printing
Imports Microsoft.VisualBasic.Interaction
Imports Microsoft.VisualBasic.Compatibility
Imports Microsoft.VisualBasic.Compatibility.VB6

Partial Public Class Form176
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Deletes the rows of table_name where column t1 equals t2 and column t3 equals t4. Table and
    ''' column names are joined into the SQL text as given, while the two values go in as
    ''' parameters, and a Nothing value is sent as an empty string.
    ''' </summary>
    Public Sub delet_record89(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String)
        ' oCmd is shared with the other helpers, so each call replaces it, and coomand runs on the
        ' connection held by oCmd.
        oCmd = New SqlCommand
        oCmd.Connection = New SqlClient.SqlConnection(CSUD)

        Dim esql As String = "delete from " & table_name & " where " & t1 & " = @p1 and " & t3 & " = @p2 "
        Dim coomand As New SqlCommand(esql, oCmd.Connection)
        coomand.Parameters.AddWithValue("@p1", If(t2, String.Empty))
        coomand.Parameters.AddWithValue("@p2", If(t4, String.Empty))
        ' Opening inside the Try means a connection failure is shown in the message box like a SQL
        ' error, and the caller gets no signal either way.
        Try
            oCmd.Connection.Open()
            coomand.ExecuteNonQuery()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4981")
        Finally
            ' Close runs on success and on failure.
            oCmd.Connection.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Single-condition version of delet_record89: deletes every row of table_name whose t1 column
    ''' equals t2, with Nothing sent as an empty string.
    ''' </summary>
    Public Sub delet_record90(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String)
        oCmd = New SqlCommand
        oCmd.Connection = New SqlClient.SqlConnection(CSUD)

        Dim esql As String = "delete from " & table_name & " where " & t1 & " = @p1"
        Dim coomand As New SqlCommand(esql, oCmd.Connection)
        coomand.Parameters.AddWithValue("@p1", If(t2, String.Empty))
        Try
            oCmd.Connection.Open()
            coomand.ExecuteNonQuery()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4499")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub

    Private Sub ToolStripButton6_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ToolStripButton6.Click
        ' Jumps to record 1. It marks the move with Lode_inv "L" and btm "1", then reuses the
        ' number box's Leave handler to act on the new number.
        Lode_inv = "L"

        ToolStripTextBox1.Text = "1"
        btm = "1"

        Call ToolStripTextBox1_Leave(sender, e)


    End Sub

    Private Sub ToolStripButton7_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ToolStripButton7.Click
        Lode_inv = "L"
        Dim kom1 As Double
        ' Val turns non-numeric text into 0. For example, "5" gives 4 and the box becomes "4",
        ' while "1" or "abc" give 0 or -1 and the box is held at "1".
        kom1 = Val(ToolStripTextBox1.Text.Trim()) - 1
        If kom1 > 0 Then
            ToolStripTextBox1.Text = (Val(ToolStripTextBox1.Text.Trim()) - 1)
            btm = "1"
        Else
            ToolStripTextBox1.Text = "1"
            btm = "1"
        End If

        Call ToolStripTextBox1_Leave(sender, e)
    End Sub

    Private Sub ToolStripButton8_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ToolStripButton8.Click
        Lode_inv = "L"
        ' Reloads bill3 sorted by bnumber through data_binding1, then reads bnumber from row kk1
        ' as the upper bound. A negative kk1 makes the bound 1.
        strSQL1 = "select * from bill3 order by bnumber"
        data_binding1()
        If (kk1) >= 0 Then
            data_row1 = data_set1.Tables(0).Rows(kk1)
            lastID = Val(data_row1("bnumber"))
        Else
            lastID = "1"
        End If
        ' Clamps the step at the bound. With the box at "7" and lastID 8, 8 >= 8 sets "8". With
        ' "3" it becomes "4". Forward moves set btm to "2", and backward moves set it to "1".
        If Val(ToolStripTextBox1.Text.Trim()) + 1 >= lastID Then

            ToolStripTextBox1.Text = lastID
            btm = "2"
        Else
            ToolStripTextBox1.Text = (Val(ToolStripTextBox1.Text.Trim()) + 1)
            btm = "2"
        End If
        Call ToolStripTextBox1_Leave(sender, e)
    End Sub

    ''' <summary>
    ''' Jumps straight to the bound read from row kk1 of the sorted bill3 set, or to 1 when kk1 is
    ''' negative, then runs the same Leave path with btm "2".
    ''' </summary>
    Private Sub ToolStripButton9_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ToolStripButton9.Click
        Lode_inv = "L"
        strSQL1 = "select * from bill3 order by bnumber"
        data_binding1()
        If (kk1) >= 0 Then
            data_row1 = data_set1.Tables(0).Rows(kk1)
            lastID = Val(data_row1("bnumber"))
        Else
            lastID = "1"
        End If

        ToolStripTextBox1.Text = lastID
        btm = "2"
        Call ToolStripTextBox1_Leave(sender, e)
    End Sub

    Private Sub ToolStripMenuItem1_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ToolStripMenuItem1.Click
        ' The row index is kept as text in ron and converted back when it is used as a row index
        ' below.
        ron = DataGridView1.CurrentRow.Index.ToString()

        Dim b As String = ToolStripMenuItem1.Text
        Dim n As String
        Dim w As Decimal
        ' Walks the menu text from its last character leftwards until it finds a ':' and keeps
        ' what follows it. For "Price: 12.5" (length 11), the colon is found at i = 5, so
        ' Substring(6, 5) gives " 12.5" and Trim leaves 12.5.
        For i As Integer = 0 To b.Length

            If b.Substring(b.Length - (i + 1), 1) = ":" Then

                n = b.Substring((b.Length) - i, i)

                Exit For

            End If

        Next

        ' Empty text after the colon becomes a price of 0. The value is written to Column7 of the
        ' current row, then Refdata runs.
        If n = "" Then w = "0" Else w = n.Trim()

        DataGridView1.Rows(ron).Cells("Column7").Value = CDbl(w)

        Call Refdata()

    End Sub

    Private Sub ToolStripMenuItem2_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ToolStripMenuItem2.Click
        ' Same colon-suffix parsing as ToolStripMenuItem1, reading this item's text.
        ron = DataGridView1.CurrentRow.Index.ToString()

        Dim b As String = ToolStripMenuItem2.Text
        Dim n As String
        Dim w As Decimal
        For i As Integer = 0 To b.Length

            If b.Substring(b.Length - (i + 1), 1) = ":" Then

                n = b.Substring((b.Length) - i, i)

                Exit For

            End If

        Next

        If n = "" Then w = "0" Else w = n.Trim()

        DataGridView1.Rows(ron).Cells("Column7").Value = CDbl(w)

        Call Refdata()

    End Sub

    Private Sub ToolStripMenuItem4_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ToolStripMenuItem4.Click
        ' Same colon-suffix parsing as ToolStripMenuItem1, reading this item's text.
        ron = DataGridView1.CurrentRow.Index.ToString()

        Dim b As String = ToolStripMenuItem4.Text
        Dim n As String
        Dim w As Decimal
        For i As Integer = 0 To b.Length

            If b.Substring(b.Length - (i + 1), 1) = ":" Then

                n = b.Substring((b.Length) - i, i)

                Exit For

            End If

        Next

        If n = "" Then w = "0" Else w = n.Trim()

        DataGridView1.Rows(ron).Cells("Column7").Value = CDbl(w)

        Call Refdata()


    End Sub

    Private Sub ToolStripMenuItem5_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ToolStripMenuItem5.Click
        ' Same colon-suffix parsing as ToolStripMenuItem1, reading this item's text.
        ron = DataGridView1.CurrentRow.Index.ToString()

        Dim b As String = ToolStripMenuItem5.Text
        Dim n As String
        Dim w As Decimal
        For i As Integer = 0 To b.Length

            If b.Substring(b.Length - (i + 1), 1) = ":" Then

                n = b.Substring((b.Length) - i, i)

                Exit For

            End If

        Next

        If n = "" Then w = "0" Else w = n.Trim()

        DataGridView1.Rows(ron).Cells("Column7").Value = CDbl(w)

        Call Refdata()
    End Sub

    Private Sub ToolStripMenuItem6_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ToolStripMenuItem6.Click
        ' Same colon-suffix parsing as ToolStripMenuItem1, reading this item's text.
        ron = DataGridView1.CurrentRow.Index.ToString()

        Dim b As String = ToolStripMenuItem6.Text
        Dim n As String
        Dim w As Decimal
        For i As Integer = 0 To b.Length

            If b.Substring(b.Length - (i + 1), 1) = ":" Then

                n = b.Substring((b.Length) - i, i)

                Exit For

            End If

        Next

        If n = "" Then w = "0" Else w = n.Trim()

        DataGridView1.Rows(ron).Cells("Column7").Value = CDbl(w)

        Call Refdata()
    End Sub

    Private Sub ToolStripMenuItem8_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ToolStripMenuItem8.Click
        ' Same colon-suffix parsing as ToolStripMenuItem1, reading this item's text.
        ron = DataGridView1.CurrentRow.Index.ToString()

        Dim b As String = ToolStripMenuItem8.Text
        Dim n As String
        Dim w As Decimal
        For i As Integer = 0 To b.Length

            If b.Substring(b.Length - (i + 1), 1) = ":" Then

                n = b.Substring((b.Length) - i, i)

                Exit For

            End If

        Next

        If n = "" Then w = "0" Else w = n.Trim()

        DataGridView1.Rows(ron).Cells("Column7").Value = CDbl(w)

        Call Refdata()
    End Sub

    Private Sub ToolStripMenuItem9_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ToolStripMenuItem9.Click
        ' Same colon-suffix parsing as ToolStripMenuItem1, reading this item's text.
        ron = DataGridView1.CurrentRow.Index.ToString()

        Dim b As String = ToolStripMenuItem9.Text
        Dim n As String
        Dim w As Decimal
        For i As Integer = 0 To b.Length

            If b.Substring(b.Length - (i + 1), 1) = ":" Then

                n = b.Substring((b.Length) - i, i)

                Exit For

            End If

        Next

        If n = "" Then w = "0" Else w = n.Trim()

        DataGridView1.Rows(ron).Cells("Column7").Value = CDbl(w)

        Call Refdata()
    End Sub

    Private Sub ToolStripMenuItem10_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ToolStripMenuItem10.Click
        ' Same colon-suffix parsing as ToolStripMenuItem1, reading this item's text.
        ron = DataGridView1.CurrentRow.Index.ToString()

        Dim b As String = ToolStripMenuItem10.Text
        Dim n As String
        Dim w As Decimal
        For i As Integer = 0 To b.Length

            If b.Substring(b.Length - (i + 1), 1) = ":" Then

                n = b.Substring((b.Length) - i, i)

                Exit For

            End If

        Next

        If n = "" Then w = "0" Else w = n.Trim()

        DataGridView1.Rows(ron).Cells("Column7").Value = CDbl(w)

        Call Refdata()
    End Sub

    Private Sub ToolStripMenuItem11_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ToolStripMenuItem11.Click
        ' Same colon-suffix parsing as ToolStripMenuItem1, reading this item's text.
        ron = DataGridView1.CurrentRow.Index.ToString()

        Dim b As String = ToolStripMenuItem11.Text
        Dim n As String
        Dim w As Decimal
        For i As Integer = 0 To b.Length

            If b.Substring(b.Length - (i + 1), 1) = ":" Then

                n = b.Substring((b.Length) - i, i)

                Exit For

            End If

        Next

        If n = "" Then w = "0" Else w = n.Trim()

        DataGridView1.Rows(ron).Cells("Column7").Value = CDbl(w)

        Call Refdata()

    End Sub

    Private Sub ToolStripMenuItem21_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ToolStripMenuItem21.Click

        ' Menu shortcut that forwards to ToolStripButton1_Click.
        Call ToolStripButton1_Click(sender, e)

    End Sub

    Private Sub ToolStripMenuItem24_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ToolStripMenuItem24.Click

        ' Menu shortcut that forwards to ToolStripButton12_Click.
        Call ToolStripButton12_Click(sender, e)

    End Sub

    ''' <summary>
    ''' Deletes every row of table_name whose t1 column equals t2.
    ''' </summary>
    Public Sub delet_caltevik(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String)
        oCmd = New SqlCommand
        oCmd.Connection = New SqlClient.SqlConnection(CSUD)
        ' The connection is opened before the Try. A failure here reaches the caller instead of
        ' the message box, and Finally does not run for it.
        oCmd.Connection.Open()

        Dim esql As String = "delete from " & table_name & " where " & t1 & " = @p1"
        Dim coomand As New SqlCommand(esql, oCmd.Connection)
        coomand.Parameters.AddWithValue("@p1", If(t2, String.Empty))
        Try

            coomand.ExecuteNonQuery()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2724")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Has no WHERE clause, so every row of table_name is removed.
    ''' </summary>
    Public Sub delet_hamzaphp(ByVal table_name As String)
        oCmd = New SqlCommand
        oCmd.Connection = New SqlClient.SqlConnection(CSUD)
        ' As in delet_caltevik, a failure to open is not caught here.
        oCmd.Connection.Open()

        Dim esql As String = "delete from " & table_name
        Dim coomand As New SqlCommand(esql, oCmd.Connection)
        Try

            coomand.ExecuteNonQuery()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4620")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Fills the print caption and value pairs from three "0"/"1" flags. bas421 controls mtt1/mtt2
    ''' with t1, bas422 controls mtt3/mtt4 with t2, and bas424 controls mtt5/mtt6 with t3.
    ''' </summary>
    Public Sub Inse_d(ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String, ByVal t5 As String)
        ' The branches cover all eight combinations of "0" and "1". For example, 1/0/1 fills the
        ' t1 and t3 pairs and blanks mtt3/mtt4. If any flag holds another value, no branch matches
        ' and mtt1 to mtt6 keep their previous contents.
        If bas421 = "1" And bas422 = "1" And bas424 = "1" Then
            mtt1 = ":اسم المستخدم"
            mtt2 = t1
            mtt3 = ":اسم البائع"
            mtt4 = t2
            mtt5 = ":تاريخ الطباعة"
            mtt6 = t3
        ElseIf bas421 = "0" And bas422 = "0" And bas424 = "0" Then
            mtt1 = ""
            mtt2 = ""
            mtt3 = ""
            mtt4 = ""
            mtt5 = ""
            mtt6 = ""
        ElseIf bas421 = "1" And bas422 = "0" And bas424 = "0" Then
            mtt1 = ":اسم المستخدم"
            mtt2 = t1
            mtt3 = ""
            mtt4 = ""
            mtt5 = ""
            mtt6 = ""
        ElseIf bas421 = "0" And bas422 = "1" And bas424 = "0" Then
            mtt1 = ""
            mtt2 = ""
            mtt3 = ":اسم البائع"
            mtt4 = t2
            mtt5 = ""
            mtt6 = ""
        ElseIf bas421 = "0" And bas422 = "0" And bas424 = "1" Then
            mtt1 = ""
            mtt2 = ""
            mtt3 = ""
            mtt4 = ""
            mtt5 = ":تاريخ الطباعة"
            mtt6 = t3
        ElseIf bas421 = "1" And bas422 = "1" And bas424 = "0" Then
            mtt1 = ":اسم المستخدم"
            mtt2 = t1
            mtt3 = ":اسم البائع"
            mtt4 = t2
            mtt5 = ""
            mtt6 = ""
        ElseIf bas421 = "1" And bas422 = "0" And bas424 = "1" Then
            mtt1 = ":اسم المستخدم"
            mtt2 = t1
            mtt3 = ""
            mtt4 = ""
            mtt5 = ":تاريخ الطباعة"
            mtt6 = t3
        ElseIf bas421 = "0" And bas422 = "1" And bas424 = "1" Then
            mtt1 = ""
            mtt2 = ""
            mtt3 = ":اسم البائع"
            mtt4 = t2
            mtt5 = ":تاريخ الطباعة"
            mtt6 = t3
        End If
        ' Separately, sbashow "1" sets the balance caption in mtt8 with the value t5. Any other
        ' value blanks both.
        If sbashow = "1" Then
            mtt8 = "الرصيد بعد الفاتورة"
            mtt9 = t5
        Else
            mtt8 = ""
            mtt9 = ""
        End If

    End Sub

    Private Sub ToolStripMenuItem23_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ToolStripMenuItem23.Click
        Dim fullpath As String
        Dim conn4 As String
        Dim myData As New DataSet

        Try

            ' Lets the user pick an .xls file. If the dialog is cancelled, fullpath stays unset
            ' and the connection string is built with no file name.
            OpenFileDialog1.InitialDirectory = "c:"
            OpenFileDialog1.Filter = "Excel files (*.xls)|*.xls"
            OpenFileDialog1.FilterIndex = "2"

            ' Call the ShowDialog method to show the dialog box.
            ' Process input if the user clicked OK.

            If OpenFileDialog1.ShowDialog() = DialogResult.OK Then

                ' Open the selected file to read.

                fullpath = OpenFileDialog1.FileName
            End If

            ' The Jet 4.0 OLE DB provider with Excel 8.0 properties reads the workbook as a
            ' database. Errors from this point on are caught by the second Try.
            conn4 = "Provider=Microsoft.Jet.OleDb.4.0;data source= '" & fullpath & "';Extended Properties=Excel 8.0;"
        Catch ex As Exception

            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1065")
        End Try
        Try
            Dim kj As String
            ' Selects the cell range named in kj. Fill then loads it into the first table of
            ' myData.
            kj = "Select * from [$A:I]"

            Dim MyConnection3 As System.Data.OleDb.OleDbConnection
            Dim MyCommand3 As System.Data.OleDb.OleDbCommand
            Dim dataAdapter3 As System.Data.OleDb.OleDbDataAdapter
            MyConnection3 = New System.Data.OleDb.OleDbConnection(conn4)
            MyCommand3 = New System.Data.OleDb.OleDbCommand(kj, MyConnection3)
            dataAdapter3 = New System.Data.OleDb.OleDbDataAdapter(MyCommand3)
            dataAdapter3.Fill(myData)
            ' hj23 is the last row index, so a sheet with no data rows gives -1 and the loop below
            ' does not run.
            Dim hj23 As Integer = myData.Tables(0).Rows.Count() - 1
            Dim hj1a As Integer

            Me.Focus()

            ' The progress bar is shown around the row loop, then reset to 0 and hidden again.
            Me.ProgressBar1.Visible = True


            For hj1a = "0" To hj23
            Next

            Me.ProgressBar1.Value = "0"
            Me.ProgressBar1.Visible = False

        Catch ex As Exception

            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2247")
        End Try

    End Sub

    Private Sub ToolStripMenuItem14_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ToolStripMenuItem14.Click
        ' Menu shortcut that forwards to ToolStripButton3_Click.
        Call ToolStripButton3_Click(sender, e)

    End Sub

    Private Sub ToolStripMenuItem22_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ToolStripMenuItem22.Click
        ' Menu shortcut that forwards to ToolStripButton2_Click.
        Call ToolStripButton2_Click(sender, e)

    End Sub

    Private Sub ToolStripMenuItem26_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ToolStripMenuItem26.Click


        ' Menu shortcut that forwards to ToolStripButton10_Click.
        Call ToolStripButton10_Click(sender, e)


    End Sub

    Private Sub Label40_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Label40.Click

        ' Clicking the label does the same as Button2.
        Call Button2_Click(sender, e)
    End Sub

    Private Sub ComboBox6_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles ComboBox6.SelectedIndexChanged
        ' Reprices every grid line when the price mode in ComboBox6 changes. Any exception is
        ' caught below and discarded without a message.
        Try
            ' When add_fa11 is "0", a change of mode has no effect on the grid.
            If add_fa11 = "0" Then
                Exit Sub
            End If
            Dim nss11 As Integer
            If hoo1 = "1" Then
                ' close_lan "1" or "3" asks in Arabic and "2" asks in English. Only a Yes answer
                ' reprices.
                If close_lan = "1" Or close_lan = "3" Then


                    If MessageBox.Show("هل تريد تحديث اسعار المواد حسب السعر المختار؟", "تنبيه",
                   MessageBoxButtons.YesNo) = DialogResult.No Then

                    Else
                        Call Lap_datagridveiw1()
                        ' Rows 0 through cr11 are repriced once Lap_datagridveiw1 has run. For
                        ' each row, Get_price_un receives the item cells, the TextBox2 value, the
                        ' chosen mode and the row index, and the d_price it leaves is formatted
                        ' with countn and stored as a Double in Column7.
                        For nss11 = 0 To cr11

                            Call Get_price_un(DataGridView1.Rows(nss11).Cells("Column2").Value, TextBox2.Text.Trim, ComboBox6.Text, DataGridView1.Rows(nss11).Cells("Column4").Value, DataGridView1.Rows(nss11).Cells("Column1").Value, DataGridView1.Rows(nss11).Cells("Column19").Value, nss11)
                            DataGridView1.Rows(nss11).Cells("Column7").Value = CDbl(d_price.ToString(countn))
                        Next
                        Call Refdata()
                    End If

                ElseIf close_lan = "2" Then

                    If MessageBox.Show("Do you want to update the material prices?", "Warning",
                MessageBoxButtons.YesNo) = DialogResult.No Then

                    Else
                        Call Lap_datagridveiw1()
                        For nss11 = 0 To cr11
                            Call Get_price_un(DataGridView1.Rows(nss11).Cells("Column2").Value, TextBox2.Text.Trim, ComboBox6.Text, DataGridView1.Rows(nss11).Cells("Column4").Value, DataGridView1.Rows(nss11).Cells("Column1").Value, DataGridView1.Rows(nss11).Cells("Column19").Value, nss11)
                            DataGridView1.Rows(nss11).Cells("Column7").Value = CDbl(d_price.ToString(countn))
                        Next
                        Call Refdata()
                    End If
                End If
                ' A customer-based mode with no customer is switched back to the plain last-sale
                ' mode. The Arabic caption is checked against TextBox2 and the English caption
                ' against TextBox20.
                If TextBox2.Text.Trim = "" And ComboBox6.Text = "سعرآخر بيع للزبون" Or TextBox20.Text.Trim = "" And ComboBox6.Text = "Last sale customer" Then
                    If close_lan = "1" Or close_lan = "3" Then
                        ComboBox6.Text = "آخر بيع"
                    ElseIf close_lan = "2" Then
                        ComboBox6.Text = "Last sale"
                    End If


                End If

                ' With bas399 "1", focus moves to Column1 of row cr11 + 1, the line just past the
                ' last one repriced.
                If bas399 = "1" Then
                    Call Lap_datagridveiw1()
                    DataGridView1.Select()
                    DataGridView1.Focus()

                    DataGridView1.CurrentCell = DataGridView1.Rows(cr11 + 1).Cells("Column1")
                End If
                hoo1 = "1"
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' The line menu's insert-before, insert-after and delete-line items, as in Form103.
    ''' </summary>
    Private Sub ToolStripMenuItem15_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem15.Click
        ' Inserts an empty line at the current index, which pushes the current line down.
        ' Recolouring and renumbering keep the row shading and line numbers in step with the new
        ' order.
        uu = DataGridView1.CurrentRow.Index
        DataGridView1.Rows.Insert(uu)
        Call Coloring_rows_DataGridView(Me.DataGridView1)
        Call AutoNumberDataGridRows(Me.DataGridView1)
    End Sub

    ''' <summary>
    ''' Inserts an empty line just below the current one, then recolours and renumbers the grid.
    ''' </summary>
    Private Sub ToolStripMenuItem16_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem16.Click
        uu = DataGridView1.CurrentRow.Index
        DataGridView1.Rows.Insert(uu + 1)
        Call Coloring_rows_DataGridView(Me.DataGridView1)
        Call AutoNumberDataGridRows(Me.DataGridView1)
    End Sub

    ''' <summary>
    ''' Removes the current line, then recolours and renumbers so the remaining lines stay in
    ''' sequence.
    ''' </summary>
    Private Sub ToolStripMenuItem17_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem17.Click
        uu = DataGridView1.CurrentRow.Index
        DataGridView1.Rows.RemoveAt(uu)
        Call Coloring_rows_DataGridView(Me.DataGridView1)
        Call AutoNumberDataGridRows(Me.DataGridView1)
    End Sub

End Class
