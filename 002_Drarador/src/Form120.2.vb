' Fills a grid of entries through lookup panels. Double-clicking an item in ListView1, or pressing
' Button1, looks the chosen number up in treetable and copies its fields into grid row uu.
' Selecting an item in ListView2 shows a stored photo and its details from drarador_ph01, and
' double-clicking it opens Form254. Each query reads only the last row returned, so the SQL
' ordering decides which record is used. The mode string show_g decides which grid columns the
' lookup and clear actions touch, and each action that hides GroupBox3 also re-enables the grid.
Imports System.Data.OleDb
Imports System.Management
Imports System.IO

Partial Public Class Form120
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Each query has its own adapter, row and count: the plain set serves the currency list, the 2
    ''' set the treetable lookup and the 20 set the photo lookup.
    ''' </summary>
    Dim data_adapter20, data_adapter As SqlClient.SqlDataAdapter
    Dim data_row20, data_row As DataRow
    Dim kk20 As Integer
    Dim strSQL20, strSQL As String
    Dim data_adapter2 As SqlClient.SqlDataAdapter
    Dim data_row2 As DataRow
    Dim kk2 As Integer
    ''' <summary>
    ''' Grid row that ListView1 lookup results are written into and that Button3 hands to Form102 as
    ''' acc_ro.
    ''' </summary>
    Dim uu As Integer
    Dim kk As Integer
    ''' <summary>
    ''' Set by lap_datagridveiw1 to the last row whose third cell is non-blank, or -1.
    ''' </summary>
    Dim cr11 As Integer
    ''' <summary>
    ''' Passed on as lode_pic_120_1 when a ListView2 item is double-clicked.
    ''' </summary>
    Dim old_num As Integer
    ''' <summary>
    ''' With "A" the ListView1 lookup fills the grid and Button2 clears Column7 and Column5; with
    ''' "M" Button2 clears only Column13.
    ''' </summary>
    Dim show_g As String

    Friend WithEvents DataGridView1 As System.Windows.Forms.DataGridView
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents TextBox10 As System.Windows.Forms.TextBox
    Friend WithEvents Column8 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column7 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column13 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column12 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column3 As System.Windows.Forms.DataGridViewTextBoxColumn

    Private Sub ListView1_DoubleClick(sender As Object, e As EventArgs) Handles ListView1.DoubleClick
        Dim hh As String
        Try

            If show_g = "A" Then
                ' With several items selected, hh ends up holding the last one's first column.
                ' With none, hh stays Nothing and the lookup runs with an empty string.
                For Each n As ListViewItem In ListView1.SelectedItems
                    hh = n.SubItems(0).Text.Trim()
                Next

                ' Rows whose cchek is 2 are excluded. Because the last row is taken below, the
                ' highest fraction wins: for fractions 1, 3 and 2, the row with 3 is used.
                strSQL1 = "select * from treetable where anumber = @anumber AND cchek <> 2 order by fraction asc"
                data_adapter2 = New SqlClient.SqlDataAdapter(strSQL1, CSUD)
                data_adapter2.SelectCommand.Parameters.AddWithValue("@anumber", If(hh, ""))
                data_set2 = New DataSet
                data_adapter2.Fill(data_set2)
                ' kk2 is -1 when nothing matches; row uu is then left unchanged, but the panel
                ' still closes.
                kk2 = data_set2.Tables(0).Rows.Count - 1
                If kk2 >= 0 Then
                    data_row2 = data_set2.Tables(0).Rows(kk2)
                    DataGridView1.Rows(uu).Cells("Column8").Value = data_row2.Item("anumber")
                    DataGridView1.Rows(uu).Cells("Column7").Value = data_row2.Item("aname")
                    DataGridView1.Rows(uu).Cells("Column5").Value = data_row2.Item("trea11")
                    DataGridView1.Rows(uu).Cells("Column13").Value = data_row2.Item("acom")
                End If
                TextBox10.Text = ""
                ListView1.Items.Clear()
                GroupBox3.Visible = False
                DataGridView1.Enabled = True
                ' bas679 decides where the cursor lands next: Column12 when it is "1", otherwise
                ' Column3.
                If bas679 = "1" Then
                    DataGridView1.Select()
                    DataGridView1.CurrentCell = DataGridView1.Rows(uu).Cells("Column12")
                    DataGridView1.Rows(uu).Cells("Column12").Selected = True
                    DataGridView1.Focus()
                Else
                    DataGridView1.Select()
                    DataGridView1.CurrentCell = DataGridView1.Rows(uu).Cells("Column3")
                    DataGridView1.Rows(uu).Cells("Column3").Selected = True
                    DataGridView1.Focus()
                End If

            End If
            ' refdata runs after every double-click, even when show_g is not "A" and nothing was
            ' written.
            refdata()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - R1217")
        End Try
    End Sub

    Private Sub ListView1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ListView1.SelectedIndexChanged

    End Sub

    Private Sub ListView2_MouseDoubleClick(sender As Object, e As MouseEventArgs) Handles ListView2.MouseDoubleClick
        Dim h, h1 As String
        Try
            For Each n As ListViewItem In ListView2.SelectedItems
                h = n.SubItems(0).Text.Trim()
                h1 = n.SubItems(1).Text.Trim()
            Next

            ' h1, the selected item's second column, names the photo record; with no selection it
            ' is Nothing. Form254 opens modeless, so this form stays usable.
            lode_pic_120_1 = old_num
            lode_pic_120_2 = h1
            Dim frm As New Form254
            frm.Show()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A5512")
        End Try
    End Sub

    Private Sub ListView2_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ListView2.SelectedIndexChanged
        Dim h, h1 As String
        Try
            For Each n As ListViewItem In ListView2.SelectedItems
                h = n.SubItems(0).Text.Trim()
                h1 = n.SubItems(1).Text.Trim()
            Next

            ' Ordered by serial and read from the last row, so the highest serial for that taa01
            ' is shown.
            strSQL20 = "select * from drarador_ph01 where taa01 = @taa01 order by serial"
            data_adapter20 = New SqlClient.SqlDataAdapter(strSQL20, CSUD)
            data_adapter20.SelectCommand.Parameters.AddWithValue("@taa01", If(h1, ""))
            data_set20 = New DataSet
            data_adapter20.Fill(data_set20)
            kk20 = data_set20.Tables(0).Rows.Count - 1
            If kk20 >= 0 Then
                ' A null column fails its conversion at that point and ends in the A5136 message;
                ' controls set before it keep their new values and the rest keep their old ones.
                Dim data As Byte() = data_set20.Tables(0).Rows(kk20)("photo")
                ' The stream stays open because an image created by Image.FromStream keeps reading
                ' from its stream for as long as the image lives.
                Dim mem As New MemoryStream(data)
                Dim oldImg As Image = PictureBox5.Image
                PictureBox5.Image = Image.FromStream(mem)
                ' The old image is disposed only after the new one is in place, so the PictureBox
                ' never shows a disposed image.
                If oldImg IsNot Nothing Then oldImg.Dispose()
                data_row20 = data_set20.Tables(0).Rows(kk20)
                TextBox4.Text = data_row20.Item("taa05")
                Label15.Text = data_row20.Item("taa01")
                Label16.Text = data_row20.Item("taa02")
                Label17.Text = data_row20.Item("path_txt")
                TextBox7.Text = data_row20.Item("taa03")
            End If


        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A5136")
        End Try
    End Sub

    Sub lode_comb3()
        Try
            ComboBox3.Items.Clear()
            ComboBox1.Items.Clear()
            strSQL = "select * from currency "
            data_adapter = New SqlClient.SqlDataAdapter(strSQL, CSUD)
            data_set = New DataSet
            data_adapter.Fill(data_set)
            kk = data_set.Tables(0).Rows.Count - 1
            ' Rows are added in reverse order. Both combos get one entry per row in the same
            ' order, so index n in ComboBox3 and in ComboBox1 comes from the same currency row.
            For I = kk To 0 Step -1
                data_row = data_set.Tables(0).Rows(I)
                ComboBox3.Items.Add(data_row.Item("cname"))
                ComboBox1.Items.Add(data_row.Item("unite"))
            Next I
            ' The defaults bas42 and bas376 are set as text even when they match no item.
            ComboBox3.Text = bas42
            ComboBox1.Text = bas376
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - R1214")
        End Try
    End Sub
    Private Sub ListBox1_Enter(sender As Object, e As EventArgs) Handles ListBox1.Enter
        ' Selecting index 0 needs at least one item, hence the count check.
        If ListBox1.Items.Count >= 1 Then ListBox1.SetSelected(0, True)
    End Sub


    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Try
            ' The index goes through ToString and back to Integer by implicit conversion. With no
            ' current row this throws and shows A4191 before any panel state changes.
            Dim us As Integer = DataGridView1.CurrentRow.Index.ToString()
            TextBox10.Text = ""
            ListBox1.Items.Clear()
            GroupBox3.Visible = False
            DataGridView1.Enabled = True
            DataGridView1.Select()
            DataGridView1.Focus()
            If show_g = "A" Then
                DataGridView1.Rows(us).Cells("Column7").Value = ""
                DataGridView1.Rows(us).Cells("Column5").Value = ""
                ' For close_lan values other than "1", "2" or "3", the current cell stays where it
                ' is.
                If close_lan = "1" Or close_lan = "3" Then
                    DataGridView1.CurrentCell = DataGridView1.Rows(us).Cells("Column7")
                ElseIf close_lan = "2" Then
                    DataGridView1.CurrentCell = DataGridView1.Rows(us).Cells("Column5")
                End If
            ElseIf show_g = "M" Then
                DataGridView1.Rows(us).Cells("Column13").Value = ""
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4191")
        End Try
    End Sub


    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        ' Passes the search text and target row uu to Form102 through shared fields. This handler
        ' resumes only after the modal Form102 closes.
        acc_n = TextBox10.Text.Trim()
        acc_ro = uu
        play1 = 1
        GroupBox3.Visible = False
        DataGridView1.Enabled = True
        Form102.ShowDialog()
    End Sub


    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        ' Runs the same lookup as a double-click; that handler does not use sender or e.
        ListView1_DoubleClick(sender, e)
    End Sub

    Sub lap_datagridveiw1()
        Try
            Dim o As String
            ' cr11 is reset first, so a previous result never survives a new scan.
            cr11 = -1
            ' The scan stops at the first exception, such as a row index past the grid's end.
            ' Cells that hold Nothing are skipped. cr11 keeps the last non-blank match found before
            ' that, and stays -1 if none was found.
            For i = 0 To 1000
                ' Cells(2) is the third column by position, and a non-string value is converted to
                ' String implicitly.
                o = DataGridView1.Rows(i).Cells(2).Value
                ' Example: if column 2 holds "x", "", "y" and Nothing in rows 0 to 3 and the grid
                ' ends there, row 4 throws and cr11 ends as 2.
                If o IsNot Nothing AndAlso o.Trim <> "" Then
                    cr11 = i
                End If
            Next
        Catch ex As Exception
        End Try
    End Sub

End Class
