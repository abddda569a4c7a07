' Runs the item grid on this form: it reprices rows and fills item codes when a row's unit or the
' price kind changes, sets the print-header caption and value fields from flag fields, deletes and
' updates rows through the shared oCmd, reads an Excel sheet, confirms row deletes and prints the
' grid. Editing works in two steps: CellBeginEdit keeps the old unit in wd1, then
' CurrentCellDirtyStateChanged commits the edit, reprices the row through Get_price_un and looks
' up its code through brcod. update_record8 opens the connection already in oCmd, so
' delet_caltevik, delet_hamzaphp or update_20 must have set it first.
Imports System.Data
Imports System.Data.SqlClient
Imports System.Data.Sql
Imports System.Data.SqlTypes
Imports System.Windows.Forms
Imports System.Windows.Forms.ToolBarButton
Imports System.Windows.Forms.ToolBar
Imports System.Drawing.Printing
Imports System.Data.OleDb
Imports DevComponents.DotNetBar
Imports ZXing
Imports System.Security.Cryptography
Imports Microsoft.Win32
Imports System.Net.Mail
Imports JbsaPrintDataGridView

Partial Public Class Form167
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs the ToolStripButton2 handler with save11 set to 1, so that handler can tell it was
    ''' started from here. save11 goes back to 0 only when the call returns normally. If it throws,
    ''' only the grid is enabled again.
    ''' </summary>
    Private Sub Button6_Click(sender As Object, e As EventArgs)
        Try
            DataGridView1.Enabled = True
            save11 = 1

            ToolStripButton2_Click(sender, e)
            save11 = 0
        Catch ex As Exception

            DataGridView1.Enabled = True

        End Try
    End Sub

    ''' <summary>
    ''' The menu items below only forward to the matching toolbar or button handlers, so both routes
    ''' share one code path.
    ''' </summary>
    Private Sub ToolStripMenuItem21_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem21.Click
        ToolStripButton1_Click(sender, e)
    End Sub

    Private Sub ToolStripMenuItem24_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem24.Click
        ToolStripButton10_Click(sender, e)
    End Sub
    ''' <summary>
    ''' Deletes the rows of table_name whose column t1 equals t2. The table and column names are
    ''' joined into the SQL text, while the value goes in as a parameter and Nothing becomes an
    ''' empty string. The connection is opened before the Try, so a failure to connect reaches the
    ''' caller with no message box. The new connection stays in oCmd for update_record8 to reuse.
    ''' </summary>
    Public Sub delet_caltevik(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String)
        ' create a Sql Command object 
        oCmd = New SqlCommand
        ' add connection to it 
        oCmd.Connection = New SqlConnection(CSUD)

        ' open connection
        oCmd.Connection.Open()

        ' prepare the delete query
        Dim myQuery As String = "delete from " & table_name & " where " & t1 & " = @t2"

        ' execute the command 
        Dim command = New SqlCommand(myQuery, oCmd.Connection)
        ' If(t2, "") sends an empty string instead of Nothing, because AddWithValue with Nothing
        ' leaves the parameter without a value and the command fails.
        command.Parameters.AddWithValue("@t2", If(t2, ""))

        Try
            command.ExecuteNonQuery()
        Catch exc As Exception
            MsgBox(exc.Message, vbExclamation, "DorroRio - A2724")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Runs a DELETE with no WHERE clause, so every row of table_name is removed. Like
    ''' delet_caltevik, it leaves its connection in oCmd.
    ''' </summary>
    Public Sub delet_hamzaphp(ByVal table_name As String)
        ' create a Sql Command object 
        oCmd = New SqlCommand
        ' add connection to it 
        oCmd.Connection = New SqlConnection(CSUD)

        ' open connection
        oCmd.Connection.Open()

        ' prepare the delete query
        Dim myQuery As String = "delete from " & table_name

        ' execute the command 
        Dim command = New SqlCommand(myQuery, oCmd.Connection)

        Try
            command.ExecuteNonQuery()
        Catch exc As Exception
            MsgBox(exc.Message, vbExclamation, "DorroRio - A4620")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Sets the header pairs mtt1/mtt2 (user name), mtt3/mtt4 (seller name) and mtt5/mtt6 (print
    ''' date). Each pair is filled only when its flag bas339, bas340 or bas341 is 1, and is blanked
    ''' otherwise. The branches cover all eight 0/1 combinations. For example, bas339=1, bas340=0,
    ''' bas341=1 fills the user and date pairs and blanks the seller pair. If any flag holds a value
    ''' other than 0 or 1, no branch matches and mtt1 to mtt6 keep their earlier values.
    ''' </summary>
    Public Sub inse_d(ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String, ByVal t5 As String)
        If bas339 = 1 And bas340 = 1 And bas341 = 1 Then
            mtt1 = ":اسم المستخدم"
            mtt2 = t1
            mtt3 = ":اسم البائع"
            mtt4 = t2
            mtt5 = ":تاريخ الطباعة"
            mtt6 = t3

        ElseIf bas339 = 0 And bas340 = 0 And bas341 = 0 Then

            mtt1 = ""
            mtt2 = ""
            mtt3 = ""
            mtt4 = ""
            mtt5 = ""
            mtt6 = ""

        ElseIf bas339 = 1 And bas340 = 0 And bas341 = 0 Then

            mtt1 = ":اسم المستخدم"
            mtt2 = t1
            mtt3 = ""
            mtt4 = ""
            mtt5 = ""
            mtt6 = ""

        ElseIf bas339 = 0 And bas340 = 1 And bas341 = 0 Then

            mtt1 = ""
            mtt2 = ""
            mtt3 = ":اسم البائع"
            mtt4 = t2
            mtt5 = ""
            mtt6 = ""

        ElseIf bas339 = 0 And bas340 = 0 And bas341 = 1 Then

            mtt1 = ""
            mtt2 = ""
            mtt3 = ""
            mtt4 = ""
            mtt5 = ":تاريخ الطباعة"
            mtt6 = t3

        ElseIf bas339 = 1 And bas340 = 1 And bas341 = 0 Then

            mtt1 = ":اسم المستخدم"
            mtt2 = t1
            mtt3 = ":اسم البائع"
            mtt4 = t2
            mtt5 = ""
            mtt6 = ""

        ElseIf bas339 = 1 And bas340 = 0 And bas341 = 1 Then

            mtt1 = ":اسم المستخدم"
            mtt2 = t1
            mtt3 = ""
            mtt4 = ""
            mtt5 = ":تاريخ الطباعة"
            mtt6 = t3

        ElseIf bas339 = 0 And bas340 = 1 And bas341 = 1 Then

            mtt1 = ""
            mtt2 = ""
            mtt3 = ":اسم البائع"
            mtt4 = t2
            mtt5 = ":تاريخ الطباعة"
            mtt6 = t3


        End If

        ' The balance-after-invoice pair is controlled by sbashow alone, apart from the three
        ' flags above.
        If sbashow = 1 Then
            mtt8 = "الرصيد بعد الفاتورة"
            mtt9 = t5

        Else

            mtt8 = ""
            mtt9 = ""

        End If

    End Sub

    Private Sub ToolStripMenuItem23_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem23.Click
        Dim dt_1 As New DataSet
        Dim filePath As String
        Dim strcon As String
        Try
            OpenFileDialog1.InitialDirectory = "c:"
            OpenFileDialog1.Filter = "Excel files (*.xls)|*.xls"

            OpenFileDialog1.FilterIndex = 2
            If OpenFileDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
                filePath = OpenFileDialog1.FileName
            End If

            strcon = "Provider=Microsoft.Jet.OleDb.4.0;data source= '" & filePath & "';Extended Properties=Excel 8.0;"
        Catch ex As Exception

            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1065")
        End Try

        Try
            Dim sql As String = "Select * from [$A:I]"

            Dim connection As New OleDbConnection(strcon)
            Dim cmd As New OleDbCommand(sql, connection)
            Dim da As New OleDbDataAdapter(cmd)
            da.Fill(dt_1)
            Dim row_count8 As Integer
            row_count8 = dt_1.Tables(0).Rows.Count - 1
            Dim qq3 As Integer
            Dim aa8 As Integer

            Me.Focus()
            ' The progress bar is shown for the row loop and then reset to 0 and hidden.
            ProgressBar1.Visible = True
            For qq3 = 0 To row_count8
                aa8 = ComboBox6.Items.Count

            Next

            ProgressBar1.Value = 0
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

    Private Sub Label40_Click(sender As Object, e As EventArgs) Handles Label40.Click
        Button2_Click(sender, e)
    End Sub

    ''' <summary>
    ''' Runs only while hoo1 is 1. A No answer keeps the current prices. In that case, if TextBox2
    ''' is blank and the last-sale-to-customer option is chosen, the combo text is switched back to
    ''' the plain last-sale option. Yes reloads the grid and recomputes the Column7 price for rows 0
    ''' through cr11.
    ''' </summary>
    Private Sub ComboBox6_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox6.SelectedIndexChanged
        If hoo1 = 1 Then
            If MessageBox.Show("هل تريد تحديث اسعار المواد حسب السعر المختار؟", "تنبيه", MessageBoxButtons.YesNo) = Windows.Forms.DialogResult.No Then
                If TextBox2.Text.Trim = "" And ComboBox6.Text = "سعرآخر بيع للزبون" Then
                    ComboBox6.Text = "آخر بيع"

                End If

                If bas332 = 1 Then
                    lap_datagridveiw1()
                    DataGridView1.Select()
                    DataGridView1.Focus()

                    ' Moves to row cr11 + 1, which must exist, or this line throws. Nothing in
                    ' this handler catches the exception.
                    DataGridView1.CurrentCell = DataGridView1.Rows(cr11 + 1).Cells("Column1")
                End If

            Else

                lap_datagridveiw1()
                Dim kk5 As Integer
                Dim mm3 As Integer
                mm3 = cr11
                For kk5 = 0 To mm3
                    ' Get_price_un leaves its result in d_price. Formatting it with countn and
                    ' reading it back with CDbl keeps only the precision that format shows.
                    Get_price_un(DataGridView1.Rows(kk5).Cells("Column2").Value, TextBox2.Text.Trim, ComboBox6.Text, DataGridView1.Rows(kk5).Cells("Column4").Value, DataGridView1.Rows(kk5).Cells("Column1").Value, DataGridView1.Rows(kk5).Cells("Column19").Value, kk5)
                    DataGridView1.Rows(kk5).Cells("Column7").Value = CDbl(d_price.ToString(countn))
                Next
                Refdata()

            End If
        End If
    End Sub
    ''' <summary>
    ''' Sets column t1 to t2 in every row of table_name, because there is no WHERE clause. It uses
    ''' the connection already held in oCmd rather than creating one.
    ''' </summary>
    Public Sub update_record8(ByVal table_name As String,
                      ByVal t1 As String, ByVal t2 As String)

        Dim myQuery As String = "update " & table_name & " set " & t1 & _
                                " = @t2 "

        ' set the command text (SQL query) that you want to execute 
        Dim command = New SqlCommand(myQuery, oCmd.Connection)
        command.Parameters.AddWithValue("@t2", If(t2, ""))

        Try
            oCmd.Connection.Open()
            command.ExecuteNonQuery()
        Catch exc As Exception

            MsgBox(exc.Message, vbExclamation, "DorroRio - A2502")
        Finally
            oCmd.Connection.Close()
        End Try

    End Sub
    ''' <summary>
    ''' Sets tba46, tba9 and tba38 to t2, t3 and t4 on the rows where tba49 equals t1. It creates a
    ''' new connection and stores it in oCmd.
    ''' </summary>
    Public Sub update_20(ByVal table_name As String,
                      ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String)
        ' create a Sql Command object 
        oCmd = New SqlCommand
        ' add connection to it 
        oCmd.Connection = New SqlConnection(CSUD)

        Dim myQuery As String = "update " & table_name & " set tba46 = @t2, tba9 = @t3, tba38 = @t4" & _
                     " where tba49 = @t1"

        ' set the command text (SQL query) that you want to execute 
        Dim command = New SqlCommand(myQuery, oCmd.Connection)
        command.Parameters.AddWithValue("@t2", If(t2, ""))
        command.Parameters.AddWithValue("@t3", If(t3, ""))
        command.Parameters.AddWithValue("@t4", If(t4, ""))
        command.Parameters.AddWithValue("@t1", If(t1, ""))

        Try
            oCmd.Connection.Open()
            command.ExecuteNonQuery()
        Catch exc As Exception

            MsgBox(exc.Message, vbExclamation, "DorroRio - A2587")
        Finally
            oCmd.Connection.Close()
        End Try

    End Sub
    ''' <summary>
    ''' Same refresh as the ComboBox2 handler below: when bas332 is 1, reload the grid and put the
    ''' cursor on Column1 of row cr11 + 1.
    ''' </summary>
    Private Sub ComboBox20_SelectedIndexChanged(sender As Object, e As EventArgs)
        If bas332 = 1 Then
            lap_datagridveiw1()
            DataGridView1.Select()
            DataGridView1.Focus()
            DataGridView1.CurrentCell = DataGridView1.Rows(cr11 + 1).Cells("Column1")

        End If
    End Sub

    Private Sub ComboBox2_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox2.SelectedIndexChanged
        If bas332 = "1" Then
            lap_datagridveiw1()
            DataGridView1.Select()
            DataGridView1.Focus()
            DataGridView1.CurrentCell = DataGridView1.Rows(cr11 + 1).Cells("Column1")

        End If
    End Sub

    Private Sub ToolStripMenuItem27_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem27.Click
        TextBox17.Select()
        TextBox17.Focus()
    End Sub

    ''' <summary>
    ''' Before a cell in column index 6 is edited, the row's Column4 value is saved in wd1 so the
    ''' dirty-state handler can see whether the unit changed. In any other column, or if reading
    ''' fails, wd1 is cleared, and that clear value turns off repricing.
    ''' </summary>
    Private Sub DataGridView1_CellBeginEdit(sender As Object, e As DataGridViewCellCancelEventArgs) Handles DataGridView1.CellBeginEdit
        Try
            Dim uu As Integer
            Dim mm As Integer
            uu = DataGridView1.CurrentCell.ColumnIndex
            mm = DataGridView1.CurrentRow.Index.ToString()
            If uu = 6 Then
                wd1 = DataGridView1.Rows(mm).Cells("Column4").Value

            Else
                wd1 = ""
            End If
        Catch ex As Exception
            wd1 = ""
        End Try
    End Sub

    ''' <summary>
    ''' Fires as soon as the current cell turns dirty. For column index 6, EndEdit commits the
    ''' choice at once, so Column4 already holds the new unit when it is read into wd2.
    ''' </summary>
    Private Sub DataGridView1_CurrentCellDirtyStateChanged(sender As Object, e As EventArgs) Handles DataGridView1.CurrentCellDirtyStateChanged
        Try
            Dim uu As Integer
            Dim mm As Integer
            Dim wd5TB As String
            Dim wd6TB As String
            uu = DataGridView1.CurrentCell.ColumnIndex
            If uu = 6 Then


                DataGridView1.EndEdit()

                uu = DataGridView1.CurrentCell.ColumnIndex
                mm = DataGridView1.CurrentRow.Index.ToString()
                Try
                    wd2 = DataGridView1.Rows(mm).Cells("Column4").Value.ToString

                    wd5TB = DataGridView1.Rows(mm).Cells("Column2").Value

                Catch ex As Exception
                    wd2 = ""
                End Try
            Else
                mm = DataGridView1.CurrentRow.Index.ToString()
                wd2 = ""
            End If

            ' Reprices only when the unit really changed and both values are known. For example,
            ' wd1 "box" and wd2 "piece" reprice the row, but an empty wd1 does not. Copying wd2
            ' into wd1 stops a second event with the same unit from repricing again.
            If wd1 <> wd2 And wd1 <> "" And wd2 <> "" Then
                wd1 = wd2
                Get_price_un(wd5TB, TextBox2.Text.Trim, ComboBox6.Text, wd2, wd6TB, DataGridView1.Rows(mm).Cells("Column19").Value.ToString, mm)
                DataGridView1.Rows(mm).Cells("Column7").Value = CDbl(d_price.ToString(countn))

                wd3 = brcod(wd5TB, wd2)
                ' brcod returns Nothing when the lookup does not find exactly one item, and then
                ' Column1 keeps its old code.
                If wd3 IsNot Nothing Then
                    DataGridView1.Rows(mm).Cells("Column1").Value = wd3
                End If

            End If
            ' infooo runs for the current row whatever column is being edited.
            infooo(mm)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2616")
        End Try
    End Sub
    ''' <summary>
    ''' Looks up item t1 among treetable1 rows whose mchek is 1, 4 or 5 (AND binds tighter than OR).
    ''' It chooses a code only when exactly one row matches, meaning kk1 is 0. If t2 matches unite1
    ''' it returns mnumber. If t2 matches unite2 or unite3 it returns trem10 or trem11, falling back
    ''' to mnumber when that field is empty. Any other unit also returns mnumber. With zero or
    ''' several rows ww2 is never set, so the result is Nothing, and it is also Nothing after an
    ''' error message.
    ''' </summary>
    Public Function brcod(ByVal t1 As String, ByVal t2 As String)

        Try
            strSQL1 = "select * from treetable1 " & _
       "where mchek = 1 and mname = @t1 or mchek = 4 and mname = @t1 or mchek = 5 and mname = @t1 "

            data_adapter1 = New SqlDataAdapter(strSQL1, CSUD)
            data_adapter1.SelectCommand.Parameters.AddWithValue("@t1", If(t1, ""))
            data_set1 = New DataSet
            data_adapter1.Fill(data_set1)


            kk1 = data_set1.Tables(0).Rows.Count - 1
            Dim ww2 As String
            If kk1 = 0 Then
                data_row1 = data_set1.Tables(0).Rows(kk1)
                If t2 = data_row1("unite1") Then
                    ww2 = data_row1("mnumber")

                ElseIf t2 = data_row1("unite2") Then
                    ww2 = data_row1("trem10")
                    If ww2 = "" Then
                        ww2 = data_row1("mnumber")
                    End If
                ElseIf t2 = data_row1("unite3") Then
                    ww2 = data_row1("trem11")
                    If ww2 = "" Then
                        ww2 = data_row1("mnumber")
                    End If
                Else
                    ww2 = data_row1("mnumber")
                End If

            End If


            Return ww2
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2617")
        End Try

    End Function

    ''' <summary>
    ''' When Delete is pressed, the user is asked to confirm. Cancel sets e.Handled, which stops the
    ''' grid from deleting the selected row; OK lets the grid's own delete go ahead.
    ''' </summary>
    Private Sub DataGridView1_KeyDown(sender As Object, e As KeyEventArgs) Handles DataGridView1.KeyDown
        Try
            If e.KeyCode = Keys.Delete Then
                Dim caption As String = "Confirm"
                Dim message As String = "really delete row?"
                Dim buttons As MessageBoxButtons = MessageBoxButtons.OKCancel

                If (MessageBox.Show(message, caption, buttons) = Windows.Forms.DialogResult.Cancel) Then
                    e.Handled = True
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2620")
        End Try

    End Sub

    Private Sub ToolStripButton4_Click(sender As Object, e As EventArgs) Handles ToolStripButton4.Click

        ' Prints the grid as it is currently shown, through the JbsaPrintDataGridView library.
        PrintJbsaDataGridView.Print_Grid(DataGridView1)
    End Sub
End Class
