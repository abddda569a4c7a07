' Drives a record screen with nine picture slots, a large preview box, toolbar navigation over the
' drarador004 table and a button that fills the caltevik table from the list and opens a report
' form. Each slot has a label that opens a file dialog and a label that puts back the default
' dp1.png, both loading through SetBoxImage. Clicking a slot shows its image in PictureBox11.
' Navigation first looks up the highest taa01 in drarador004, stores it in rnub and then passes a
' record number to dfg. The handlers share pth22, pht, the picok variables and data_set19, which
' are declared outside this class.
Imports System.Data.SqlClient
Partial Public Class Form89
    Inherits System.Windows.Forms.Form

    Dim data_adapter19 As SqlDataAdapter 'للاتصال والحفظ
    Dim data_row19 As DataRow 'للاتصال والحفظ
    ''' <summary>
    ''' Index of the last row in the latest drarador004 result, Rows.Count - 1, so -1 when the table
    ''' is empty.
    ''' </summary>
    Dim kk19 As Integer
    Dim strSQL19 As String
    ''' <summary>
    ''' Holds the taa01 of the last row as text, for example "7". An empty result leaves it holding
    ''' whatever the previous lookup stored.
    ''' </summary>
    Public rnub As String

    ''' <summary>
    ''' ToolStripButton4 reads sub-items 0 to 3 of each row, so every item needs at least four
    ''' columns.
    ''' </summary>
    Friend WithEvents ListView1 As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader2 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader3 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader4 As System.Windows.Forms.ColumnHeader
    ''' <summary>
    ''' The preview box: each slot's click handler shows that slot's image here, and SetBoxImage
    ''' passes it to SwapImage together with the target slot.
    ''' </summary>
    Friend WithEvents PictureBox11 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox7 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox8 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox9 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox10 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox5 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox4 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox3 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    ''' <summary>
    ''' One dialog serves every picker label. Each label clears FileName and points InitialDirectory
    ''' at pth22 before showing it.
    ''' </summary>
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog

    Public Sub coloring_rows_DataGridView(ByVal dgv As ListView)
    End Sub

    ''' <summary>
    ''' Reads the file at path and hands a new Bitmap of it to SwapImage along with the preview box.
    ''' </summary>
    Private Sub SetBoxImage(box As PictureBox, path As String)
        ' If the file is missing or is not an image, Image.FromFile raises before SwapImage runs,
        ' and none of the label handlers catch it.
        Using src As Image = Image.FromFile(path)
            SwapImage(box, PictureBox11, New Bitmap(src))
        End Using
    End Sub
    Private Sub PictureBox1_Click(sender As Object, e As EventArgs) Handles PictureBox1.Click
        Try
            ' The assignment shares the same Image object between the slot and the preview box.
            ' The other slot handlers below do the same for their own box.
            PictureBox11.Image = PictureBox1.Image
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2413")
        End Try

    End Sub

    Private Sub PictureBox10_Click(sender As Object, e As EventArgs) Handles PictureBox10.Click
        Try
            PictureBox11.Image = PictureBox10.Image
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2412")
        End Try

    End Sub

    Private Sub PictureBox9_Click(sender As Object, e As EventArgs) Handles PictureBox9.Click
        Try
            PictureBox11.Image = PictureBox9.Image
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2411")
        End Try

    End Sub

    Private Sub PictureBox8_Click(sender As Object, e As EventArgs) Handles PictureBox8.Click
        Try
            PictureBox11.Image = PictureBox8.Image
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2410")
        End Try
    End Sub

    Private Sub PictureBox7_Click(sender As Object, e As EventArgs) Handles PictureBox7.Click
        Try
            PictureBox11.Image = PictureBox7.Image
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2409")
        End Try
    End Sub

    Private Sub PictureBox2_Click(sender As Object, e As EventArgs) Handles PictureBox2.Click
        Try
            PictureBox11.Image = PictureBox2.Image
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2408")
        End Try
    End Sub

    Private Sub PictureBox3_Click(sender As Object, e As EventArgs) Handles PictureBox3.Click
        Try
            PictureBox11.Image = PictureBox3.Image
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2407")
        End Try
    End Sub

    Private Sub PictureBox4_Click(sender As Object, e As EventArgs) Handles PictureBox4.Click
        Try
            PictureBox11.Image = PictureBox4.Image
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2406")
        End Try
    End Sub

    Private Sub PictureBox5_Click(sender As Object, e As EventArgs) Handles PictureBox5.Click
        Try
            PictureBox11.Image = PictureBox5.Image
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2405")
        End Try
    End Sub

    Private Sub Label126_Click(sender As Object, e As EventArgs) Handles Label126.Click
        ' The folder of the last picked file is kept in pth22 for every picker label. It falls
        ' back to the drive root while it is still empty.
        If pth22 = "" Then pth22 = "c:"
        OpenFileDialog1.InitialDirectory = pth22
        OpenFileDialog1.FileName = ""
        ' FilterIndex counts from 1, so this picks the second entry of the dialog's filter list.
        OpenFileDialog1.FilterIndex = 2
        If OpenFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            ' picok records the chosen path for PictureBox1. The pairs are picok1 to PictureBox10,
            ' picok2 to 9, picok3 to 8, picok4 to 7, picok5 to 2, picok6 to 3, picok7 to 4 and
            ' picok8 to 5.
            picok = OpenFileDialog1.FileName
            pth22 = IO.Path.GetDirectoryName(OpenFileDialog1.FileName)
            ' The box gets a copy of the picked image, so the file is not held open.
            SetBoxImage(PictureBox1, OpenFileDialog1.FileName)
        End If
    End Sub

    Private Sub Label26_Click(sender As Object, e As EventArgs) Handles Label26.Click
        ' pp1 is joined with no separator, so it must already end in one. The file name is always
        ' the same default image, dp1.png.
        pht = pp1 & "dp1.png"
        SetBoxImage(PictureBox1, pht)
        ' The value "n" marks the slot as holding the default picture rather than a chosen file.
        picok = "n"
    End Sub

    Private Sub Label24_Click(sender As Object, e As EventArgs) Handles Label24.Click
        If pth22 = "" Then pth22 = "c:"
        OpenFileDialog1.InitialDirectory = pth22
        OpenFileDialog1.FileName = ""
        OpenFileDialog1.FilterIndex = 2
        If OpenFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            picok1 = OpenFileDialog1.FileName
            pth22 = IO.Path.GetDirectoryName(OpenFileDialog1.FileName)
            SetBoxImage(PictureBox10, OpenFileDialog1.FileName)
        End If
    End Sub

    ''' <summary>
    ''' Moves to the next record, the same as ToolStripButton8. Example: with taa01 values 1 to 7
    ''' and the box showing 3, rnub is "7", 7 &gt;= 4 holds and dfg(4) is called. With the box
    ''' showing 7, 7 &gt;= 8 fails and nothing happens.
    ''' </summary>
    Private Sub Label25_Click(sender As Object, e As EventArgs) Handles Label25.Click
        strSQL19 = "select * from drarador004 order by taa01"
        data_adapter19 = New SqlDataAdapter(strSQL19, CSUD)
        data_set19 = New DataSet
        data_adapter19.Fill(data_set19)
        ' Because the query orders by taa01, the last row carries the highest taa01.
        kk19 = data_set19.Tables(0).Rows.Count - 1
        If kk19 >= 0 Then
            data_row19 = data_set19.Tables(0).Rows(kk19)
            ' Val turns the value into a number, which is then stored as a string. The comparison
            ' below converts it back to a number.
            rnub = Val(data_row19("taa01"))
        End If
        ' Val keeps only leading digits, so an empty or non-numeric box counts as 0 and the target
        ' becomes record 1.
        If rnub >= Val(ToolStripTextBox1.Text.Trim) + 1 Then
            dfg(Val(ToolStripTextBox1.Text.Trim) + 1)
        End If
    End Sub

    Private Sub Label22_Click(sender As Object, e As EventArgs) Handles Label22.Click
        If pth22 = "" Then pth22 = "c:"
        OpenFileDialog1.InitialDirectory = pth22
        OpenFileDialog1.FileName = ""
        OpenFileDialog1.FilterIndex = 2
        If OpenFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            picok2 = OpenFileDialog1.FileName
            pth22 = IO.Path.GetDirectoryName(OpenFileDialog1.FileName)
            SetBoxImage(PictureBox9, OpenFileDialog1.FileName)
        End If
    End Sub

    Private Sub Label23_Click(sender As Object, e As EventArgs) Handles Label23.Click
        pht = pp1 & "dp1.png"
        SetBoxImage(PictureBox9, pht)
        picok2 = "n"
    End Sub

    ''' <summary>
    ''' Restores the default picture in PictureBox8 and sets picok3 back to "n". The other
    ''' default-picture labels do the same for their own slot and picok variable.
    ''' </summary>
    Private Sub Label115_Click(sender As Object, e As EventArgs) Handles Label115.Click
        pht = pp1 & "dp1.png"
        SetBoxImage(PictureBox8, pht)
        picok3 = "n"
    End Sub

    Private Sub Label114_Click(sender As Object, e As EventArgs) Handles Label114.Click
        If pth22 = "" Then pth22 = "c:"
        OpenFileDialog1.InitialDirectory = pth22
        OpenFileDialog1.FileName = ""
        OpenFileDialog1.FilterIndex = 2
        If OpenFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            picok3 = OpenFileDialog1.FileName
            pth22 = IO.Path.GetDirectoryName(OpenFileDialog1.FileName)
            SetBoxImage(PictureBox8, OpenFileDialog1.FileName)
        End If
    End Sub

    Private Sub Label116_Click(sender As Object, e As EventArgs) Handles Label116.Click
        If pth22 = "" Then pth22 = "c:"
        OpenFileDialog1.InitialDirectory = pth22
        OpenFileDialog1.FileName = ""
        OpenFileDialog1.FilterIndex = 2
        If OpenFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            picok4 = OpenFileDialog1.FileName
            pth22 = IO.Path.GetDirectoryName(OpenFileDialog1.FileName)
            SetBoxImage(PictureBox7, OpenFileDialog1.FileName)
        End If
    End Sub

    Private Sub Label21_Click(sender As Object, e As EventArgs) Handles Label21.Click
        pht = pp1 & "dp1.png"
        SetBoxImage(PictureBox7, pht)
        picok4 = "n"
    End Sub

    Private Sub Label127_Click(sender As Object, e As EventArgs) Handles Label127.Click
        If pth22 = "" Then pth22 = "c:"
        OpenFileDialog1.InitialDirectory = pth22
        OpenFileDialog1.FileName = ""
        OpenFileDialog1.FilterIndex = 2
        If OpenFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            picok5 = OpenFileDialog1.FileName
            pth22 = IO.Path.GetDirectoryName(OpenFileDialog1.FileName)
            SetBoxImage(PictureBox2, OpenFileDialog1.FileName)
        End If
    End Sub

    Private Sub Label130_Click(sender As Object, e As EventArgs) Handles Label130.Click
        pht = pp1 & "dp1.png"
        SetBoxImage(PictureBox2, pht)
        picok5 = "n"
    End Sub

    Private Sub Label131_Click(sender As Object, e As EventArgs) Handles Label131.Click
        If pth22 = "" Then pth22 = "c:"
        OpenFileDialog1.InitialDirectory = pth22
        OpenFileDialog1.FileName = ""
        OpenFileDialog1.FilterIndex = 2
        If OpenFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            picok6 = OpenFileDialog1.FileName
            pth22 = IO.Path.GetDirectoryName(OpenFileDialog1.FileName)
            SetBoxImage(PictureBox3, OpenFileDialog1.FileName)
        End If
    End Sub

    Private Sub Label132_Click(sender As Object, e As EventArgs) Handles Label132.Click
        pht = pp1 & "dp1.png"
        SetBoxImage(PictureBox3, pht)
        picok6 = "n"
    End Sub

    Private Sub Label134_Click(sender As Object, e As EventArgs) Handles Label134.Click
        pht = pp1 & "dp1.png"
        SetBoxImage(PictureBox4, pht)
        picok7 = "n"
    End Sub

    Private Sub Label133_Click(sender As Object, e As EventArgs) Handles Label133.Click
        If pth22 = "" Then pth22 = "c:"
        OpenFileDialog1.InitialDirectory = pth22
        OpenFileDialog1.FileName = ""
        OpenFileDialog1.FilterIndex = 2
        If OpenFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            picok7 = OpenFileDialog1.FileName
            pth22 = IO.Path.GetDirectoryName(OpenFileDialog1.FileName)
            SetBoxImage(PictureBox4, OpenFileDialog1.FileName)
        End If
    End Sub

    Private Sub Label135_Click(sender As Object, e As EventArgs) Handles Label135.Click
        If pth22 = "" Then pth22 = "c:"
        OpenFileDialog1.InitialDirectory = pth22
        OpenFileDialog1.FileName = ""
        OpenFileDialog1.FilterIndex = 2
        If OpenFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            picok8 = OpenFileDialog1.FileName
            pth22 = IO.Path.GetDirectoryName(OpenFileDialog1.FileName)
            SetBoxImage(PictureBox5, OpenFileDialog1.FileName)
        End If
    End Sub

    Private Sub Label136_Click(sender As Object, e As EventArgs) Handles Label136.Click
        pht = pp1 & "dp1.png"
        SetBoxImage(PictureBox5, pht)
        picok8 = "n"
    End Sub

    Private Sub ToolStripTextBox1_Leave(sender As Object, e As EventArgs) Handles ToolStripTextBox1.Leave
        ' Runs whenever focus leaves the box, even when the text did not change. For example,
        ' "12x" is passed as 12.
        dfg(Val(ToolStripTextBox1.Text.Trim))
    End Sub

    Private Sub ToolStripButton6_Click(sender As Object, e As EventArgs) Handles ToolStripButton6.Click
        ' Always goes to record 1, without querying the table.
        dfg(1)
    End Sub

    Private Sub ToolStripButton7_Click(sender As Object, e As EventArgs) Handles ToolStripButton7.Click
        ' No lower bound is checked here, so from record 1 this passes 0 to dfg.
        dfg(Val(ToolStripTextBox1.Text.Trim) - 1)
    End Sub

    Private Sub ToolStripButton8_Click(sender As Object, e As EventArgs) Handles ToolStripButton8.Click
        strSQL19 = "select * from drarador004 order by taa01"
        data_adapter19 = New SqlDataAdapter(strSQL19, CSUD)
        data_set19 = New DataSet
        data_adapter19.Fill(data_set19)
        kk19 = data_set19.Tables(0).Rows.Count - 1
        If kk19 >= 0 Then
            data_row19 = data_set19.Tables(0).Rows(kk19)
            rnub = Val(data_row19("taa01"))
        End If
        If rnub >= Val(ToolStripTextBox1.Text.Trim) + 1 Then
            dfg(Val(ToolStripTextBox1.Text.Trim) + 1)
        End If
    End Sub

    ''' <summary>
    ''' Jumps to the highest taa01. If the table is empty, dfg receives whatever rnub held before.
    ''' </summary>
    Private Sub ToolStripButton9_Click(sender As Object, e As EventArgs) Handles ToolStripButton9.Click
        strSQL19 = "select * from drarador004 order by taa01"
        data_adapter19 = New SqlDataAdapter(strSQL19, CSUD)
        data_set19 = New DataSet
        data_adapter19.Fill(data_set19)
        kk19 = data_set19.Tables(0).Rows.Count - 1
        If kk19 >= 0 Then
            data_row19 = data_set19.Tables(0).Rows(kk19)
            rnub = Val(data_row19("taa01"))
        End If
        ' The string rnub is converted to a number for the call.
        dfg(rnub)
    End Sub

    ''' <summary>
    ''' Deletes the rows of table_name whose column t1 equals t2. A new connection is opened on
    ''' every call and assigned to the shared oCmd.
    ''' </summary>
    Public Sub delet_caltevik(table_name As String, t1 As String, t2 As String)
        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSUD)
        oCmd.Connection.Open()
        ' Only values can be SQL parameters, so the table and column names go into the text as
        ' given, while t2 travels as @t2.
        Dim sql As String = "delete from " & table_name & " where " & t1 & " = @t2"
        Dim cmd As New SqlCommand(sql, oCmd.Connection)
        ' A Nothing t2 is sent as an empty string, so it matches empty values rather than NULL.
        cmd.Parameters.AddWithValue("@t2", If(t2, ""))
        Try
            cmd.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A3194")
        Finally
            ' Open is outside the Try, so a failed connection raises to the caller. Once it is
            ' open, Finally closes it whether or not the delete succeeds.
            oCmd.Connection.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Removes every row of table_name, with no filter. It follows the same open, run and close
    ''' pattern as delet_caltevik.
    ''' </summary>
    Public Sub delet_hamzaphp(table_name As String)
        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSUD)
        oCmd.Connection.Open()
        ' The table name is placed into the SQL text as given.
        Dim sql As String = "delete from " & table_name
        Dim cmd As New SqlCommand(sql, oCmd.Connection)
        Try
            cmd.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4620")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub


    ''' <summary>
    ''' Fills caltevik with one row per ListView item and then opens the report preview. Any error,
    ''' including a list row with fewer than four columns, is caught at the end and shown under
    ''' A3193.
    ''' </summary>
    Private Sub ToolStripButton4_Click(sender As Object, e As EventArgs) Handles ToolStripButton4.Click
        Dim bandc As String
        Try

            Dim bass8 As String

            ' The old caltevik rows keyed by tarkhname in hamza40 are removed before the inserts.
            delet_caltevik_n("caltevik", "hamza40", tarkhname)
            ' A bas63 that is empty or equal to zero selects a fixed Arabic caption for bass8. Any
            ' other value leaves bass8 blank.
            If bas63 = "" Then
                bass8 = "برنامج ليبرا للمحاسبة"
            Else
                If bas63 = 0 Then
                    bass8 = "برنامج ليبرا للمحاسبة"
                Else
                    bass8 = ""

                End If
            End If
            ' Looks up the header row for the current user_name in hamzatt.
            query3 = "select * from hamzatt where hamza1 = @hamza1 and hamza15 = @hamza15"
            data_adapter3 = New SqlDataAdapter(query3, CSUD)
            data_adapter3.SelectCommand.Parameters.AddWithValue("@hamza1", If(bandc, ""))
            data_adapter3.SelectCommand.Parameters.AddWithValue("@hamza15", If(user_name, ""))
            data_set3 = New DataSet()
            data_adapter3.Fill(data_set3)
            ' kk3 becomes 0 only when exactly one row matched. Zero rows give -1 and two rows give
            ' 1.
            kk3 = data_set3.Tables(0).Rows.Count() - 1
            Dim z6, z7, z8, z9 As String
            ' Example: three list rows produce three inserts numbered 1, 2 and 3 through yk, each
            ' carrying its four trimmed cell values.
            For k As Integer = 0 To ListView1.Items.Count - 1
                z6 = ListView1.Items(k).SubItems(0).Text.Trim
                z7 = ListView1.Items(k).SubItems(1).Text.Trim
                z8 = ListView1.Items(k).SubItems(2).Text.Trim
                z9 = ListView1.Items(k).SubItems(3).Text.Trim
                Dim yk As Integer = k + 1
                ' The header columns are copied only when the lookup found a single row. Otherwise
                ' the else branch writes blank header fields.
                If kk3 = 0 Then
                    data_row3 = data_set3.Tables(0).Rows(kk3)
                    ' Argument order is the column order of caltevik: fifty header values with
                    ' tarkhname in the fortieth place, then bass8, the four list columns, eight
                    ' blanks and the row number. Both branches must keep the same positions.
                    Insert_record_caltevik("caltevik", data_row3("hamza1"), data_row3("hamza2"), data_row3("hamza3"), data_row3("hamza4"), data_row3("hamza5"), data_row3("hamza6"), data_row3("hamza7"),
                          data_row3("hamza8"), data_row3("hamza9"), data_row3("hamza10"), data_row3("hamza11"), data_row3("hamza12"), data_row3("hamza13"), data_row3("hamza14"), data_row3("hamza15"),
                          data_row3("hamza16"), data_row3("hamza17"), data_row3("hamza18"), data_row3("hamza19"), data_row3("hamza20"), data_row3("hamza21"), data_row3("hamza22"), data_row3("hamza23"),
                          data_row3("hamza24"), data_row3("hamza25"), data_row3("hamza26"), data_row3("hamza27"), data_row3("hamza28"), data_row3("hamza29"), data_row3("hamza30"), data_row3("hamza31"),
                          data_row3("hamza32"), data_row3("hamza33"), data_row3("hamza34"), data_row3("hamza35"), data_row3("hamza36"), data_row3("hamza37"), data_row3("hamza38"), data_row3("hamza39"),
                          tarkhname, data_row3("hamza41"), data_row3("hamza42"), data_row3("hamza43"), data_row3("hamza44"), data_row3("hamza45"), data_row3("hamza46"), data_row3("hamza47"),
                          data_row3("hamza48"), data_row3("hamza49"), data_row3("hamza50"), bass8, z6, z7, z8, z9, "", "", "", "", "", "", "", "", yk,
                          "", "", "", "", "", "", "", "", "", "",
                          "", "", "", "", "", "", "", "", "", "",
                          "", "", "", "", "", "", "", "", "", "",
                          "", "", "", "", "", "", "", "", "", "",
                          "", "", "", "", "", "", "", "", "", "",
                          "", "", "", "", "", "", "", "", "", "",
                          "", "", "", "", "", "", "", "", "", "",
                          "", "", "", "", "", "", "", "", "", "",
                          "", "", "", "", "", "")
                Else
                    ' This branch runs when the lookup found no row or several. Only tarkhname,
                    ' bass8, the four cell values and the row number are filled.
                    Insert_record_caltevik("caltevik",
                          "", "", "", "", "", "", "", "", "", "",
                          "", "", "", "", "", "", "", "", "", "",
                          "", "", "", "", "", "", "", "", "", "",
                          "", "", "", "", "", "", "", "", "", tarkhname,
                          "", "", "", "", "", "", "", "", "", "",
                          bass8, z6, z7, z8, z9, "", "", "", "", "", "", "", "", yk,
                          "", "", "", "", "", "", "", "", "", "",
                          "", "", "", "", "", "", "", "", "", "",
                          "", "", "", "", "", "", "", "", "", "",
                          "", "", "", "", "", "", "", "", "", "",
                          "", "", "", "", "", "", "", "", "", "",
                          "", "", "", "", "", "", "", "", "", "",
                          "", "", "", "", "", "", "", "", "", "",
                          "", "", "", "", "", "", "", "", "", "",
                          "", "", "", "", "", "")
                End If
            Next
            ' lode_rep is a shared setting that names the report file, and it is assigned before
            ' Form76 is created.
            lode_rep = "Report162.rdlc"
            Dim frm As New Form76
            frm.Text = "معاينة جدول اقساط"
            ' Show opens the window without blocking. Its title reads "preview of installments
            ' table".
            frm.Show()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A3193")
        End Try
    End Sub
End Class
