' Holds the part of the bill form that deletes rows, moves between bills, sets a grid value from
' menu text, fills print captions, and reads an Excel sheet. The delete helpers build DELETE text
' from a table name and column names. They pass the compared values as parameters, using the
' shared connection string CSUD. The first, previous, next and last buttons set ToolStripTextBox1
' and btm, then call ToolStripTextBox1_Leave to load that bill. Context menu items read a number
' from their own caption into Column7 of the current grid row and then call Refdata. Inse_d turns
' display flags into the mtt caption fields.
Imports System.Data.SqlClient
Imports zxing
Imports System.Drawing.Printing
Imports System.Data
Partial Public Class Form103
    Inherits System.Windows.Forms.Form

    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents ProgressBar1 As System.Windows.Forms.ProgressBar
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem4 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem5 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem6 As System.Windows.Forms.ToolStripMenuItem

    ''' <summary>
    ''' Highest bnumber found by the next and last buttons. It is kept as text, so the numeric
    ''' comparison in ToolStripButton8_Click relies on implicit conversion.
    ''' </summary>
    Dim lastID As String
    ''' <summary>
    ''' Index of the grid row that a context menu item last wrote to. It is set from
    ''' DataGridView1.CurrentRow, so a current row must exist.
    ''' </summary>
    Dim ron As Integer
    Dim c As Decimal
    ''' <summary>
    ''' mtt1 to mtt10 are caption and value pairs set only by Inse_d. Odd fields hold the label text
    ''' and even fields hold the matching value. mtt10 goes with the print-date pair.
    ''' </summary>
    Dim mtt1 As String
    Dim mtt2 As String
    Dim mtt3 As String
    Dim mtt4 As String
    Dim mtt5 As String
    Dim mtt6 As String
    Dim mtt8 As String
    Dim mtt9 As String
    Dim mtt10 As String
    ''' <summary>
    ''' Direction of the last navigation. It is 1 after the first or previous button and 2 after the
    ''' next or last button. It is set just before ToolStripTextBox1_Leave is called.
    ''' </summary>
    Dim btm As Integer

    ''' <summary>
    ''' Deletes rows where four column conditions all hold, with each condition joined by AND. The
    ''' arguments come in column and value pairs: t1 with t2, t3 with t4, t5 with t6, t7 with t8. A
    ''' Nothing value becomes an empty string, so it matches empty text, not NULL.
    ''' </summary>
    Sub Delet_record90(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String, ByVal t5 As String, ByVal t6 As String, ByVal t7 As String, ByVal t8 As String)

        oCmd = New SqlCommand
        ' oCmd only carries the connection here. The DELETE runs on oCmd1, which shares that
        ' connection.
        oCmd.Connection = New SqlConnection(CSUD)
        ' Only the table and column names are joined into the SQL text. Every compared value goes
        ' through @v1 to @v4.
        Dim sql2 As String = "delete from " & table_name & " where " & t1 & " = @v1 and " & t3 & " = @v2 and " & t5 & " = @v3 and " & t7 & " = @v4"
        Dim oCmd1 As SqlCommand = New SqlCommand(sql2, oCmd.Connection)
        oCmd1.Parameters.AddWithValue("@v1", If(t2, ""))
        oCmd1.Parameters.AddWithValue("@v2", If(t4, ""))
        oCmd1.Parameters.AddWithValue("@v3", If(t6, ""))
        oCmd1.Parameters.AddWithValue("@v4", If(t8, ""))
        Try
            oCmd.Connection.Open()
            oCmd1.ExecuteNonQuery()
        Catch myerror As Exception
            MsgBox(myerror.Message, MsgBoxStyle.Exclamation, "DorroRio - A4493")
            ' Only this four-condition helper reports failure through del_fail. It sets the flag
            ' to True and never sets it back, so a caller has to clear it before calling.
            del_fail = True
        Finally
            ' Runs on success and on failure, so the connection opened above does not stay open
            ' after an error.
            oCmd.Connection.Close()
        End Try


    End Sub
    ''' <summary>
    ''' Same as Delet_record90 but with three column and value pairs. A failure only shows a message
    ''' and does not touch del_fail.
    ''' </summary>
    Sub Delet_record91(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String, ByVal t5 As String, ByVal t6 As String)

        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSUD)
        Dim sql2 As String = "delete from " & table_name & " where " & t1 & " = @v1 and " & t3 & " = @v2 and " & t5 & " = @v3 "
        Dim oCmd1 As SqlCommand = New SqlCommand(sql2, oCmd.Connection)
        oCmd1.Parameters.AddWithValue("@v1", If(t2, ""))
        oCmd1.Parameters.AddWithValue("@v2", If(t4, ""))
        oCmd1.Parameters.AddWithValue("@v3", If(t6, ""))
        Try
            oCmd.Connection.Open()
            oCmd1.ExecuteNonQuery()

        Catch myerror As Exception
            MsgBox(myerror.Message, MsgBoxStyle.Exclamation, "DorroRio - A4995")
        Finally
            oCmd.Connection.Close()
        End Try


    End Sub

    ''' <summary>
    ''' Deletes every row whose single column t1 equals t2. A Nothing value is compared as an empty
    ''' string.
    ''' </summary>
    Sub Delet_record92(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String)

        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSUD)
        Dim sql2 As String = "delete from " & table_name & " where " & t1 & " = @v1 "
        Dim oCmd1 As SqlCommand = New SqlCommand(sql2, oCmd.Connection)
        oCmd1.Parameters.AddWithValue("@v1", If(t2, ""))
        Try
            oCmd.Connection.Open()
            oCmd1.ExecuteNonQuery()
        Catch myerror As Exception
            ' On a failed delete this calls insert_photo_r04 with "drarador_phqr" before the
            ' message box appears.
            insert_photo_r04("drarador_phqr")
            MsgBox(myerror.Message, MsgBoxStyle.Exclamation, "DorroRio - A5372")

        Finally
            oCmd.Connection.Close()
        End Try


    End Sub
    ''' <summary>
    ''' First bill button. It forces the bill box to 1 and marks the move as backward with btm = 1.
    ''' It then runs the Leave handler directly, so the bill loads without the box losing focus.
    ''' </summary>
    Private Sub ToolStripButton6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton6.Click
        Lode_inv = "L"

        ToolStripTextBox1.Text = "1"
        btm = Val("1")
        ToolStripTextBox1_Leave(sender, e)
    End Sub
    Private Sub ToolStripButton7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton7.Click
        Lode_inv = "L"
        ' Steps back one bill but never below 1. For example, "5" becomes "4", while "1" gives 0,
        ' which is not above 0, so the box stays "1". Text that is not a number gives Val 0 and
        ' also ends at "1".
        If Val(ToolStripTextBox1.Text.Trim) - 1 > 0 Then
            ToolStripTextBox1.Text = Val(ToolStripTextBox1.Text.Trim) - 1
            btm = Val("1")
        Else

            ToolStripTextBox1.Text = "1"
            btm = Val("1")
        End If

        ToolStripTextBox1_Leave(sender, e)
    End Sub
    ''' <summary>
    ''' Next bill button. It finds the highest bnumber in bill2 and moves forward by one without
    ''' passing that number.
    ''' </summary>
    Private Sub ToolStripButton8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton8.Click
        Try
            Lode_inv = "L"

            ' With bas649 set to "1", the search for the highest number covers only bills whose
            ' bill40 equals the text in ToolStripComboBox2. With bas649 empty, it covers all
            ' bills.
            If bas649 = "" Then
                strSQL1 = "select top 1 * from bill2 order by bnumber DESC"
            ElseIf bas649 = "1" Then
                strSQL1 = "select top 1 * from bill2 where bill40=@bill40 order by bnumber DESC"

            End If

            data_adapter1 = New SqlClient.SqlDataAdapter(strSQL1, CSUD)
            data_adapter1.SelectCommand.Parameters.AddWithValue("@bill40", ToolStripComboBox2.Text)
            data_set1 = New DataSet
            data_adapter1.Fill(data_set1)
            ' TOP 1 returns at most one row, so kk1 is 0 when a bill exists and -1 for an empty
            ' result. An empty result gives a highest number of "1".
            kk1 = data_set1.Tables(0).Rows.Count - 1
            If kk1 >= 0 Then
                data_row1 = data_set1.Tables(0).Rows(kk1)
                lastID = Val(data_row1!bnumber)
            Else
                lastID = "1"
            End If

            ' Keeps the box within the existing range. If the highest bill is 120 and the box
            ' shows 119, then 120 >= 120 sets the box to 120. If the box shows 50, it becomes 51.
            If Val(ToolStripTextBox1.Text.Trim) + 1 >= lastID Then
                ToolStripTextBox1.Text = lastID
                btm = 2
            Else
                ToolStripTextBox1.Text = Val(ToolStripTextBox1.Text.Trim) + 1
                btm = 2
            End If



            ToolStripTextBox1_Leave(sender, e)

        Catch myerror As Exception
            MsgBox(myerror.Message, MsgBoxStyle.Exclamation, "DorroRio - A4781")
        End Try
    End Sub

    ''' <summary>
    ''' Last bill button. It runs the same highest-bnumber query as the next button, puts that
    ''' number straight into the box, and sets btm to 2.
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
            kk1 = data_set1.Tables(0).Rows.Count - 1
            If kk1 >= 0 Then
                data_row1 = data_set1.Tables(0).Rows(kk1)
                lastID = Val(data_row1!bnumber)
            Else
                lastID = "1"
            End If

            ToolStripTextBox1.Text = lastID
            btm = 2

            ToolStripTextBox1_Leave(sender, e)

        Catch myerror As Exception
            MsgBox(myerror.Message, MsgBoxStyle.Exclamation, "DorroRio - A4782")
        End Try

    End Sub
    ''' <summary>
    ''' Writes the number after the last colon of this item's caption into Column7 of the current
    ''' row, then calls Refdata. The loop scans from the end of the text. For "A:15", istr 0 and 1
    ''' hit '5' and '1', and istr 2 hits ':', so Substring(2, 2) gives "15".
    ''' </summary>
    Private Sub ToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem1.Click
        ron = DataGridView1.CurrentRow.Index.ToString
        Dim str123 As String
        Dim strr1 As String
        Dim myindex As Decimal
        str123 = ToolStripMenuItem1.Text
        For istr As Integer = Val("0") To str123.Length - 1
            If str123.Substring(str123.Length - (istr + 1), 1) = ":" Then
                strr1 = str123.Substring(str123.Length - (istr), (istr))
                Exit For
            End If
        Next
        ' With no colon in the caption, strr1 is never assigned. In VB a Nothing string equals "",
        ' so the value written is 0.
        If strr1 = "" Then
            myindex = Val("0")
        Else
            ' The trimmed text converts implicitly to Decimal. A caption ending in a colon gives
            ' "" and takes the 0 branch above.
            myindex = strr1.Trim
        End If

        DataGridView1.Rows(ron).Cells("Column7").Value = Convert.ToDouble(myindex)

        Refdata()


    End Sub
    ''' <summary>
    ''' Same caption parsing as ToolStripMenuItem1_Click, but it reads ToolStripMenuItem2's text.
    ''' </summary>
    Private Sub ToolStripMenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem2.Click
        ron = DataGridView1.CurrentRow.Index.ToString
        Dim str123 As String
        Dim strr1 As String
        Dim myindex As Decimal
        str123 = ToolStripMenuItem2.Text
        For istr As Integer = Val("0") To str123.Length - 1
            If str123.Substring(str123.Length - (istr + 1), 1) = ":" Then
                strr1 = str123.Substring(str123.Length - (istr), (istr))
                Exit For
            End If
        Next
        If strr1 = "" Then
            myindex = Val("0")
        Else
            myindex = strr1.Trim
        End If

        DataGridView1.Rows(ron).Cells("Column7").Value = Convert.ToDouble(myindex)
        Refdata()

    End Sub
    ''' <summary>
    ''' Same parsing, reading ToolStripMenuItem4's caption into Column7 of the current row.
    ''' </summary>
    Private Sub ToolStripMenuItem4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem4.Click
        ron = DataGridView1.CurrentRow.Index.ToString
        Dim str123 As String
        Dim strr1 As String
        Dim myindex As Decimal
        str123 = ToolStripMenuItem4.Text
        For istr As Integer = Val("0") To str123.Length - 1
            If str123.Substring(str123.Length - (istr + 1), 1) = ":" Then
                strr1 = str123.Substring(str123.Length - (istr), (istr))
                Exit For
            End If
        Next
        If strr1 = "" Then
            myindex = Val("0")
        Else
            myindex = strr1.Trim
        End If

        DataGridView1.Rows(ron).Cells("Column7").Value = Convert.ToDouble(myindex)
        Refdata()

    End Sub
    ''' <summary>
    ''' Same parsing, using ToolStripMenuItem5's caption. Refdata runs after the cell is set.
    ''' </summary>
    Private Sub ToolStripMenuItem5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem5.Click
        ron = DataGridView1.CurrentRow.Index.ToString
        Dim str123 As String
        Dim strr1 As String
        Dim myindex As Decimal
        str123 = ToolStripMenuItem5.Text
        For istr As Integer = Val("0") To str123.Length - 1
            If str123.Substring(str123.Length - (istr + 1), 1) = ":" Then
                strr1 = str123.Substring(str123.Length - (istr), (istr))
                Exit For
            End If
        Next
        If strr1 = "" Then
            myindex = Val("0")
        Else
            myindex = strr1.Trim
        End If

        DataGridView1.Rows(ron).Cells("Column7").Value = Convert.ToDouble(myindex)
        Refdata()

    End Sub
    ''' <summary>
    ''' Same parsing, using ToolStripMenuItem6's caption.
    ''' </summary>
    Private Sub ToolStripMenuItem6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem6.Click
        ron = DataGridView1.CurrentRow.Index.ToString
        Dim str123 As String
        Dim strr1 As String
        Dim myindex As Decimal
        str123 = ToolStripMenuItem6.Text
        For istr As Integer = Val("0") To str123.Length - 1
            If str123.Substring(str123.Length - (istr + 1), 1) = ":" Then
                strr1 = str123.Substring(str123.Length - (istr), (istr))
                Exit For
            End If
        Next
        If strr1 = "" Then
            myindex = Val("0")
        Else
            myindex = strr1.Trim
        End If

        DataGridView1.Rows(ron).Cells("Column7").Value = Convert.ToDouble(myindex)
        Refdata()

    End Sub
    ''' <summary>
    ''' Same parsing, using ToolStripMenuItem8's caption.
    ''' </summary>
    Private Sub ToolStripMenuItem8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem8.Click
        ron = DataGridView1.CurrentRow.Index.ToString
        Dim str123 As String
        Dim strr1 As String
        Dim myindex As Decimal
        str123 = ToolStripMenuItem8.Text
        For istr As Integer = Val("0") To str123.Length - 1
            If str123.Substring(str123.Length - (istr + 1), 1) = ":" Then
                strr1 = str123.Substring(str123.Length - (istr), (istr))
                Exit For
            End If
        Next
        If strr1 = "" Then
            myindex = Val("0")
        Else
            myindex = strr1.Trim
        End If

        DataGridView1.Rows(ron).Cells("Column7").Value = Convert.ToDouble(myindex)
        Refdata()

    End Sub
    ''' <summary>
    ''' Same parsing, using ToolStripMenuItem9's caption.
    ''' </summary>
    Private Sub ToolStripMenuItem9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem9.Click
        ron = DataGridView1.CurrentRow.Index.ToString
        Dim str123 As String
        Dim strr1 As String
        Dim myindex As Decimal
        str123 = ToolStripMenuItem9.Text
        For istr As Integer = Val("0") To str123.Length - 1
            If str123.Substring(str123.Length - (istr + 1), 1) = ":" Then
                strr1 = str123.Substring(str123.Length - (istr), (istr))
                Exit For
            End If
        Next
        If strr1 = "" Then
            myindex = Val("0")
        Else
            myindex = strr1.Trim
        End If

        DataGridView1.Rows(ron).Cells("Column7").Value = Convert.ToDouble(myindex)
        Refdata()

    End Sub
    ''' <summary>
    ''' Same parsing, using ToolStripMenuItem10's caption.
    ''' </summary>
    Private Sub ToolStripMenuItem10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem10.Click
        ron = DataGridView1.CurrentRow.Index.ToString
        Dim str123 As String
        Dim strr1 As String
        Dim myindex As Decimal
        str123 = ToolStripMenuItem10.Text
        For istr As Integer = Val("0") To str123.Length - 1
            If str123.Substring(str123.Length - (istr + 1), 1) = ":" Then
                strr1 = str123.Substring(str123.Length - (istr), (istr))
                Exit For
            End If
        Next
        If strr1 = "" Then
            myindex = Val("0")
        Else
            myindex = strr1.Trim
        End If

        DataGridView1.Rows(ron).Cells("Column7").Value = Convert.ToDouble(myindex)
        Refdata()

    End Sub
    ''' <summary>
    ''' Same parsing, using ToolStripMenuItem11's caption, and it also ends with Refdata.
    ''' </summary>
    Private Sub ToolStripMenuItem11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem11.Click
        ron = DataGridView1.CurrentRow.Index.ToString
        Dim str123 As String
        Dim strr1 As String
        Dim myindex As Decimal
        str123 = ToolStripMenuItem11.Text
        For istr As Integer = Val("0") To str123.Length - 1
            If str123.Substring(str123.Length - (istr + 1), 1) = ":" Then
                strr1 = str123.Substring(str123.Length - (istr), (istr))
                Exit For
            End If
        Next
        If strr1 = "" Then
            myindex = Val("0")
        Else
            myindex = strr1.Trim
        End If

        DataGridView1.Rows(ron).Cells("Column7").Value = Convert.ToDouble(myindex)
        Refdata()

    End Sub
    ''' <summary>
    ''' Confirms the Panel2 entry by running the toolbar save handler with save11 set. The grid is
    ''' re-enabled first, so it stays usable whether the save works or not.
    ''' </summary>
    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
        Try
            DataGridView1.Enabled = True
            ' save11 is 1 only while ToolStripButton2_Click runs from here.
            save11 = Val("1")
            ToolStripButton2_Click(sender, e)
        Catch myerror As Exception
            ' If the save throws, this clears the panel's input text and totals back to empty or
            ' "0", hides the panel, and re-enables the grid.
            TextBox23.Text = ""
            Label99.Text = "0"
            Label102.Text = "0"
            TextBox16.Text = "0"
            Panel2.Visible = False
            DataGridView1.Enabled = True
        Finally
            ' Runs in Finally, so save11 returns to "0" after both success and failure. Later
            ' calls to ToolStripButton2_Click then see the normal value.
            save11 = "0"
        End Try
    End Sub

    ''' <summary>
    ''' Closes Panel2 without saving and re-enables the grid.
    ''' </summary>
    Private Sub Button7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button7.Click
        Panel2.Visible = False
        DataGridView1.Enabled = True

    End Sub
    ''' <summary>
    ''' Clicking Label38 acts as the Panel2 cancel button.
    ''' </summary>
    Private Sub Label38_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label38.Click
        Button7_Click(sender, e)
    End Sub
    ''' <summary>
    ''' Menu entries below call the matching toolbar button handlers, so menu and toolbar run the
    ''' same code.
    ''' </summary>
    Private Sub ToolStripMenuItem21_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem21.Click
        ToolStripButton1_Click(sender, e)
    End Sub
    Private Sub ToolStripMenuItem24_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem24.Click
        ToolStripButton14_Click(sender, e)
    End Sub
    ''' <summary>
    ''' Deletes every row of the named table with no WHERE clause.
    ''' </summary>
    Sub Delet_hamzaphp(ByVal table_name As String)

        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSUD)
        ' The connection opens outside the Try block. An open failure therefore goes up to the
        ' caller instead of showing a message, and only errors from the DELETE reach the Catch.
        oCmd.Connection.Open()
        Dim sql2 As String = "delete from " & table_name
        Dim oCmd1 As SqlCommand = New SqlCommand(sql2, oCmd.Connection)
        Try
            oCmd1.ExecuteNonQuery()
        Catch myerror As Exception
            MsgBox(myerror.Message, MsgBoxStyle.Exclamation, "DorroRio - A4620")
        Finally
            oCmd.Connection.Close()
        End Try


    End Sub
    ''' <summary>
    ''' Fills the print caption fields from four flags. sunshow controls the user-name pair from t1.
    ''' agent_s controls the seller-name pair from t2. spshow controls the print-date pair from t3
    ''' together with mtt10 from t6. For example, sunshow "1", agent_s "0" and spshow "1" fill mtt1,
    ''' mtt2, mtt5, mtt6 and mtt10 and blank mtt3 and mtt4.
    ''' </summary>
    Sub Inse_d(ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String, ByVal t5 As String, ByVal t6 As String)

        ' The eight branches cover each mix of "0" and "1". A flag holding any other value matches
        ' no branch, so mtt1 to mtt6 and mtt10 keep what they held before.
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

        ' Handled on its own, apart from the three flags above. With sbashow set to "1", the
        ' balance-after-bill caption is paired with t5. Otherwise both fields are blanked.
        If sbashow = "1" Then
            mtt8 = "الرصيد بعد الفاتورة"
            mtt9 = t5
        Else
            mtt8 = ""
            mtt9 = ""
        End If

    End Sub
    Private Sub ToolStripMenuItem23_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem23.Click
        Dim ff1, strCon As String
        Dim dtbl As New System.Data.DataSet
        Try
            OpenFileDialog1.InitialDirectory = "c:"
            OpenFileDialog1.Filter = "Excel files (*.xls)|*.xls"
            OpenFileDialog1.FilterIndex = 2
            If OpenFileDialog1.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
                ff1 = OpenFileDialog1.FileName
            End If
            ' The chosen path goes into the connection string in quotes. Extended Properties of
            ' Excel 8.0 tells the provider to read the older binary workbook format.
            strCon = "Provider=Microsoft.Jet.OleDb.4.0;data source= '" & ff1 & "';Extended Properties=Excel 8.0;"

        Catch myerror As Exception
            MsgBox(myerror.Message, MsgBoxStyle.Exclamation, "DorroRio - A1065")
        End Try
        Try

            ' The range [$A:I] selects columns A through I, and the provider reads the first row
            ' as column headers by default.
            Dim strCmd As String = "Select * from [$A:I]"

            Dim iCount, i As Integer
            Dim conn As OleDb.OleDbConnection = New OleDb.OleDbConnection(strCon)
            Dim Cmd As OleDb.OleDbCommand = New OleDb.OleDbCommand(strCmd, conn)
            Dim d As OleDb.OleDbDataAdapter = New OleDb.OleDbDataAdapter(Cmd)
            d.Fill(dtbl)
            ' Index of the last data row, so a sheet with no data rows gives -1 and the loop does
            ' not run.
            iCount = dtbl.Tables(0).Rows.Count - 1
            Me.Focus()
            ProgressBar1.Visible = True
            For i = Val("0") To iCount


            Next
            ' Resets and hides the progress bar once the rows have been passed over.
            ProgressBar1.Value = Val("0")
            ProgressBar1.Visible = False
        Catch myerror As Exception
            MsgBox(myerror.Message, MsgBoxStyle.Exclamation, "DorroRio - A2247")
        End Try


    End Sub
    ''' <summary>
    ''' Menu shortcut for ToolStripButton3_Click.
    ''' </summary>
    Private Sub ToolStripMenuItem14_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem14.Click
        ToolStripButton3_Click(sender, e)
    End Sub
    ''' <summary>
    ''' Menu shortcut for the save handler, ToolStripButton2_Click. Called from here, save11 stays
    ''' at whatever value it holds outside Button6_Click.
    ''' </summary>
    Private Sub ToolStripMenuItem22_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem22.Click
        ToolStripButton2_Click(sender, e)
    End Sub
    ''' <summary>
    ''' Menu shortcut for ToolStripButton13_Click.
    ''' </summary>
    Private Sub ToolStripMenuItem26_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem26.Click
        ToolStripButton13_Click(sender, e)
    End Sub
End Class
