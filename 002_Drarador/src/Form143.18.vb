' Code-behind handlers for Form143's sales grid, payment panel and print data. Context-menu items
' write a price into Column7 of the current row, and a price-type combo can reprice every row
' through get_price_un and the shared d_price. A payment panel keeps Label102 equal to Label99
' minus TextBox16. Other routines import an Excel sheet through the drugs and prices table
' adapters, fill the mtt caption fields used for printing, and stage a photo in the hamzaphp
' table. Shared form fields such as ron, save11, tajahl, clos1, cr11 and oCmd link these handlers
' to the save and reload routines they call.
Imports System.Data.OleDb
Imports System.Data.SqlClient

Partial Public Class Form143
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Reads the price from the text after the last colon in the menu item's caption, which is
    ''' expected to contain a colon. The loop scans backwards, e.g. for "Price: 12.5" (length 11)
    ''' the colon is met at i = 5, so Substring(6, 5) gives " 12.5", trimmed to 12.5. A colon as the
    ''' last character yields "" and a price of 0.
    ''' </summary>
    Private Sub ToolStripMenuItem10_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripMenuItem10.Click
        Dim id As String

        ron = DataGridView1.CurrentRow.Index.ToString()
        id = ToolStripMenuItem10.Text
        Dim output As String
        For i As Integer = 0 To id.Length
            output = id.Substring(id.Length - (i + 1), 1)
            If output = ":" Then
                output = id.Substring(id.Length - (i), i)
                Exit For
            End If
        Next
        Dim c As Decimal
        If output = "" Then
            c = 0
        Else
            ' Relies on implicit String-to-Decimal conversion, so text that is not numeric throws
            ' here.
            c = output.Trim
        End If
        ' The new price is written first and refdata runs after it.
        DataGridView1.Rows(ron).Cells("Column7").Value = CDbl(c)
        refdata()
    End Sub

    ''' <summary>
    ''' Same colon-suffix parsing as ToolStripMenuItem10_Click, applied to this item's caption.
    ''' </summary>
    Private Sub ToolStripMenuItem11_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripMenuItem11.Click
        Dim id As String

        ron = DataGridView1.CurrentRow.Index.ToString()
        id = ToolStripMenuItem11.Text
        Dim output As String
        For i As Integer = 0 To id.Length
            output = id.Substring(id.Length - (i + 1), 1)
            If output = ":" Then
                output = id.Substring(id.Length - (i), i)
                Exit For
            End If
        Next
        Dim c As Decimal
        If output = "" Then
            c = 0
        Else
            c = output.Trim
        End If
        DataGridView1.Rows(ron).Cells("Column7").Value = CDbl(c)
        refdata()
    End Sub

    ''' <summary>
    ''' save11 is 1 only while ToolStripButton2_Click runs, so that handler can tell it was started
    ''' from this button. If anything throws, the payment panel is cleared and hidden instead.
    ''' </summary>
    Private Sub Button6_Click(sender As System.Object, e As System.EventArgs) Handles Button6.Click
        Try
            DataGridView1.Enabled = True
            save11 = 1
            ToolStripButton2_Click(sender, e)
            save11 = 0

        Catch ex As Exception
            Label98.Text = ""
            Label99.Text = "0"
            Label102.Text = "0"
            TextBox16.Text = "0"
            Panel2.Visible = False
            DataGridView1.Enabled = True

        End Try
    End Sub

    Private Sub Button7_Click(sender As System.Object, e As System.EventArgs) Handles Button7.Click

        Panel2.Visible = False
        DataGridView1.Enabled = True

    End Sub

    Private Sub Label38_Click(sender As System.Object, e As System.EventArgs) Handles Label38.Click
        Button7_Click(sender, e)
    End Sub

    Private Sub ToolStripMenuItem21_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripMenuItem21.Click
        ToolStripButton1_Click(sender, e)
    End Sub

    Private Sub ToolStripMenuItem24_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripMenuItem24.Click
        ToolStripSplitButton1_ButtonClick(sender, e)
    End Sub
    ''' <summary>
    ''' Deletes the rows of table_name whose column t1 equals t2. Only the value is a parameter; the
    ''' table and column names go straight into the SQL text. A Nothing t2 is sent as "".
    ''' </summary>
    Sub delet_caltevik(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String)
        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSUD)
        ' Open is outside the Try, so a failed connection reaches the caller, while a failed
        ' delete only shows a message box; Finally closes the connection either way.
        oCmd.Connection.Open()

        Dim nnn12 As String = "delete from " & table_name & " where " & t1 & " = @t2"
        Dim scmd13 As New SqlCommand(nnn12, oCmd.Connection)
        scmd13.Parameters.AddWithValue("@t2", If(t2, ""))
        Try
            scmd13.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2724")
        Finally
            oCmd.Connection.Close()
        End Try

    End Sub
    ''' <summary>
    ''' Deletes every row of table_name, with the same error handling as delet_caltevik.
    ''' </summary>
    Sub delet_hamzaphp(ByVal table_name As String)
        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSUD)
        ' As in delet_caltevik, a connection failure here escapes to the caller rather than being
        ' shown as a message.
        oCmd.Connection.Open()

        Dim nnn12 As String = "delete from " & table_name
        Dim scmd13 As New SqlCommand(nnn12, oCmd.Connection)
        Try
            scmd13.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4620")
        Finally
            oCmd.Connection.Close()
        End Try

    End Sub


    ''' <summary>
    ''' Fills the print caption/value pairs from three 0/1 flags: sunshow controls mtt1/mtt2
    ''' (caption and t1), agent_s controls mtt3/mtt4 (t2) and spshow controls mtt5/mtt6 (t3). E.g.
    ''' flags 1, 0, 1 give the user-name caption with t1, an empty seller pair, and the print-date
    ''' caption with t3. Flag values other than 0 or 1 match no branch and leave mtt1–mtt6
    ''' unchanged.
    ''' </summary>
    Sub inse_d(ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String, ByVal t5 As String)


        If sunshow = 1 And agent_s = 1 And spshow = 1 Then
            mtt1 = ":اسم المستخدم"
            mtt2 = t1
            mtt3 = ":اسم البائع"
            mtt4 = t2
            mtt5 = ":تاريخ الطباعة"
            mtt6 = t3

        ElseIf sunshow = 0 And agent_s = 0 And spshow = 0 Then
            mtt1 = ""
            mtt2 = ""
            mtt3 = ""
            mtt4 = ""
            mtt5 = ""
            mtt6 = ""
        ElseIf sunshow = 1 And agent_s = 0 And spshow = 0 Then
            mtt1 = ":اسم المستخدم"
            mtt2 = t1
            mtt3 = ""
            mtt4 = ""
            mtt5 = ""
            mtt6 = ""

        ElseIf sunshow = 0 And agent_s = 1 And spshow = 0 Then
            mtt1 = ""
            mtt2 = ""
            mtt3 = ":اسم البائع"
            mtt4 = t2
            mtt5 = ""
            mtt6 = ""

        ElseIf sunshow = 0 And agent_s = 0 And spshow = 1 Then
            mtt1 = ""
            mtt2 = ""
            mtt3 = ""
            mtt4 = ""
            mtt5 = ":تاريخ الطباعة"
            mtt6 = t3

        ElseIf sunshow = 1 And agent_s = 1 And spshow = 0 Then
            mtt1 = ":اسم المستخدم"
            mtt2 = t1
            mtt3 = ":اسم البائع"
            mtt4 = t2
            mtt5 = ""
            mtt6 = ""

        ElseIf sunshow = 1 And agent_s = 0 And spshow = 1 Then
            mtt1 = ":اسم المستخدم"
            mtt2 = t1
            mtt3 = ""
            mtt4 = ""
            mtt5 = ":تاريخ الطباعة"
            mtt6 = t3

        ElseIf sunshow = 0 And agent_s = 1 And spshow = 1 Then
            mtt1 = ""
            mtt2 = ""
            mtt3 = ":اسم البائع"
            mtt4 = t2
            mtt5 = ":تاريخ الطباعة"
            mtt6 = t3

        End If

        ' sbashow is independent of the other flags and alone decides whether the balance caption
        ' and t5 are printed.
        If sbashow = 1 Then
            mtt8 = "الرصيد بعد الفاتورة"
            mtt9 = t5
        Else
            mtt8 = ""
            mtt9 = ""
        End If
    End Sub

    ''' <summary>
    ''' Imports product rows from an .xls file chosen by the user.
    ''' </summary>
    Private Sub ToolStripMenuItem23_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripMenuItem23.Click
        Dim my_path As String
        Dim ConString As String
        Dim lodata As New DataSet

        Try
            OpenFileDialog1.InitialDirectory = "c:"
            OpenFileDialog1.Filter = "Excel files (*.xls)|*.xls"
            OpenFileDialog1.FilterIndex = 2

            If OpenFileDialog1.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
                my_path = OpenFileDialog1.FileName
            End If
            ' If the dialog is cancelled, my_path stays Nothing, so the data source is empty and
            ' the Fill below fails into the second Catch.
            ConString = "Provider=Microsoft.Jet.OleDb.4.0;data source= '" & my_path & "';Extended Properties=Excel 8.0;"
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1065")
        End Try

        Try
            Dim MyCommand As OleDbCommand
            Dim Myconnection As OleDbConnection
            Dim MyadpterO As OleDbDataAdapter
            Dim SqlString As String = "Select * from [$A:I]"
            Myconnection = New OleDbConnection(ConString)
            MyCommand = New OleDbCommand(SqlString, Myconnection)
            MyadpterO = New OleDbDataAdapter(MyCommand)
            MyadpterO.Fill(lodata)
            Dim rowz As Integer = lodata.Tables(0).Rows.Count - 1

            Dim qui As Integer

            Me.Focus()
            ProgressBar1.Visible = True

            ' For each sheet row, column 0 is the key passed to both adapters. The drugs row gets
            ' column 1 with TextBox2's text and fixed defaults; the prices row gets columns 2 and
            ' 3. An empty sheet gives rowz = -1, so nothing is added.
            For qui = 0 To rowz
                Me.drugsTableAdapter.AddNew(lodata.Tables(0).Rows(qui).Item(0).ToString, lodata.Tables(0).Rows(qui).Item(1).ToString, True, True, "", 0, True, 0, 0, 0, 0, TextBox2.Text, 3, 1, 0)
                Me.pricesTableAdapter.AddNew(lodata.Tables(0).Rows(qui).Item(0).ToString, lodata.Tables(0).Rows(qui).Item(2).ToString, False, lodata.Tables(0).Rows(qui).Item(3).ToString)
            Next

            Me.Focus()
            ProgressBar1.Value = 0
            ProgressBar1.Visible = False
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2247")
        End Try

    End Sub

    Private Sub ToolStripMenuItem14_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripMenuItem14.Click
        ToolStripButton3_Click(sender, e)
    End Sub

    Private Sub ToolStripMenuItem22_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripMenuItem22.Click
        ToolStripButton2_Click(sender, e)
    End Sub

    Private Sub ToolStripMenuItem26_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripMenuItem26.Click
        ToolStripMenuItem28_Click(sender, e)
    End Sub

    ''' <summary>
    ''' Keeps the remainder in step with the payment: Label102 = Label99 − TextBox16, e.g. 100 − 30
    ''' gives 70. Any empty field is first reset to 0.
    ''' </summary>
    Private Sub TextBox16_TextChanged(sender As System.Object, e As System.EventArgs) Handles TextBox16.TextChanged
        Dim aaa As Decimal
        Dim bbb As Decimal
        Dim paid As Decimal
        Try

            If Label99.Text = "" Then
                Label99.Text = 0
                aaa = CDec(Label99.Text)
            Else
                aaa = CDec(Label99.Text)
            End If

            If Label102.Text = "" Then
                Label102.Text = 0
                bbb = CDec(Label102.Text)
            Else
                bbb = CDec(Label102.Text)
            End If

            If TextBox16.Text = "" Then
                ' Assigning the text raises TextChanged again, which then recomputes with the new
                ' value.
                TextBox16.Text = 0
                paid = CDec(TextBox16.Text)
            ElseIf CDbl(TextBox16.Text.Trim) > CDbl(Label99.Text) Then
                TextBox16.Text = 0
                TextBox16.Focus()
            Else
                ' Val takes only the leading numeric part of the text.
                paid = Val(TextBox16.Text.Trim)
            End If

            bbb = aaa - paid
            ' countn is the number format that rounds the remainder before it is shown.
            Label102.Text = CDbl(bbb.ToString(countn))

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2580")
        End Try
    End Sub

    Private Sub Label40_Click(sender As System.Object, e As System.EventArgs) Handles Label40.Click
        Button2_Click(sender, e)
    End Sub

    ''' <summary>
    ''' tajahl is raised to 1 before the save handler runs. Afterwards it stays 1 only if dkyf is
    ''' also 1. When clos1 is 0 after the save, the payment panel is cleared and closed.
    ''' </summary>
    Private Sub Button8_Click(sender As System.Object, e As System.EventArgs) Handles Button8.Click

        GroupBox22.Visible = False
        tajahl = 1
        ToolStripButton2_Click(sender, e)

        If tajahl = 1 And dkyf = 1 Then
        Else
            tajahl = 0
        End If

        If clos1 = 0 Then
            Label98.Text = ""
            Label99.Text = "0"
            Label102.Text = "0"
            TextBox16.Text = "0"
            Panel2.Visible = False
            DataGridView1.Enabled = True

        End If

    End Sub

    ''' <summary>
    ''' Acts only while hoo1 is 1.
    ''' </summary>
    Private Sub ComboBox6_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles ComboBox6.SelectedIndexChanged
        If hoo1 = 1 Then
            If MessageBox.Show("هل تريد تحديث اسعار المواد حسب السعر المختار؟", "تنبيه", MessageBoxButtons.YesNo) = Windows.Forms.DialogResult.No Then
                ' Declining the reprice with no customer in TextBox2 turns the customer-last-sale
                ' option into the plain last-sale option.
                If TextBox2.Text.Trim = "" And ComboBox6.Text = "سعرآخر بيع للزبون" Then
                    ComboBox6.Text = "آخر بيع"
                End If

                If sbar = 1 Then

                    lap_datagridveiw1()
                    DataGridView1.Select()
                    DataGridView1.Focus()
                    ' Reloads the grid and moves the cursor to Column1 of the row after cr11,
                    ' which needs that row to exist.
                    DataGridView1.CurrentCell = DataGridView1.Rows(cr11 + 1).Cells("Column1")
                End If

            Else
                ' Accepting reloads the grid and reprices rows 0 to cr11. get_price_un gives its
                ' result through the shared d_price, which is rounded with countn into Column7.
                lap_datagridveiw1()
                For i As Integer = 0 To cr11
                    get_price_un(DataGridView1.Rows(i).Cells("Column2").Value, TextBox2.Text.Trim, ComboBox6.Text, DataGridView1.Rows(i).Cells("Column4").Value)
                    DataGridView1.Rows(i).Cells("Column7").Value = CDbl(d_price.ToString(countn))
                Next
                refdata()
            End If
        End If

    End Sub

    Private Sub Button9_Click(sender As System.Object, e As System.EventArgs) Handles Button9.Click
        GroupBox22.Visible = False
        DataGridView1.Focus()
    End Sub

    ''' <summary>
    ''' Stages one image in hamzaphp for printing. The table is emptied first, then the image is
    ''' found and inserted, so after a successful run it holds only this photo.
    ''' </summary>
    Sub r_print_photo(ByVal r_photo As String)
        Try

            delet_hamzaphp("hamzaphp")
            query4 = "select * from hamzaph where txt = @txt "
            data_adapter4 = New SqlDataAdapter(query4, CSUD)
            data_adapter4.SelectCommand.Parameters.AddWithValue("@txt", If(r_photo, ""))
            data_set4 = New DataSet
            data_adapter4.Fill(data_set4)

            Dim rowz4 As Integer = data_set4.Tables(0).Rows.Count - 1
            ' Only exactly one hamzaph row for r_photo uses the stored photo. No match, or several
            ' matches, fall back to wph.jpg under pp1.
            If rowz4 = 0 Then
                Dim img() As Byte
                img = data_set4.Tables(0).Rows(rowz4).Item("photo")
                ' The stream is left open because an Image created with FromStream needs its
                ' stream for as long as the image is used.
                Dim ms As New IO.MemoryStream(img)
                PictureBox1.Image = Image.FromStream(ms)
            Else
                Dim oldImg As Image = PictureBox1.Image
                ' Reading the file into bytes first keeps the file from staying locked. The
                ' previous image is disposed only after the new one is assigned.
                PictureBox1.Image = Image.FromStream(New IO.MemoryStream(IO.File.ReadAllBytes(pp1 & "wph.jpg")))
                If oldImg IsNot Nothing Then oldImg.Dispose()
            End If

            Dim m As New IO.MemoryStream ' stream that saves img data
            ' The shown image is re-encoded in its own RawFormat, so the inserted bytes keep the
            ' source format.
            PictureBox1.Image.Save(m, PictureBox1.Image.RawFormat)
            Dim im() As Byte = m.ToArray()
            m.Close()
            Dim cn32 As New SqlConnection(CSUD)
            Dim cmd As New SqlCommand

            Dim query3 As String = "INSERT INTO hamzaphp(Photo)VALUES (@Photo)"
            Dim cms As New SqlCommand(query3, cn32)
            With cms.Parameters
                .Add(New SqlParameter("@Photo", SqlDbType.Image)).Value = im
                cn32.Open()
                Try
                    cms.ExecuteNonQuery()
                Finally
                    cn32.Close()
                End Try
            End With
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - R1063")
        End Try
    End Sub

    ''' <summary>
    ''' The line menu's insert-before, insert-after and delete-line items, as in Form103.
    ''' </summary>
    Private Sub ToolStripMenuItem15_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem15.Click
        uu = DataGridView1.CurrentRow.Index
        ' Inserting at the current index puts the blank row above it. Rows are renumbered
        ' because positions shift; this form has no row colouring.
        DataGridView1.Rows.Insert(uu)
        Call AutoNumberDataGridRows(Me.DataGridView1)
    End Sub

    ''' <summary>
    ''' Inserts a blank row below the current one, then renumbers all rows.
    ''' </summary>
    Private Sub ToolStripMenuItem16_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem16.Click
        uu = DataGridView1.CurrentRow.Index
        DataGridView1.Rows.Insert(uu + 1)
        Call AutoNumberDataGridRows(Me.DataGridView1)
    End Sub

    ''' <summary>
    ''' Removes the current row, then renumbers the rows that remain.
    ''' </summary>
    Private Sub ToolStripMenuItem17_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem17.Click
        uu = DataGridView1.CurrentRow.Index
        DataGridView1.Rows.RemoveAt(uu)
        Call AutoNumberDataGridRows(Me.DataGridView1)
    End Sub

End Class
