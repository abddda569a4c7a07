' Shows a photo from hamzaph, or a fallback file image, in PictureBox1 and copies the shown image
' into hamzaphp. It also holds delete helpers and a 70-value insert helper; each builds a new
' command and connection in the shared oCmd, using CSUD or CSQD as the connection string. Labels
' act as buttons: hovering one sets it to 14-point bold underline, and hovering the frame label
' around it sets it back to 13-point regular. Panel close handlers call that frame handler with
' Nothing event args. Pending work is kept in shared flags (action, bond, fir, prev, nex, last,
' new1, exi), which the confirming label replays and clears. Accounts are searched in treetable by
' acom text, and the new-account panel GroupBox2 inserts a treetable row and a ledger table after
' confirmation in GroupBox8.
Imports System.Data.OleDb
Imports System.Data.SqlClient
Partial Public Class Form3
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Empties hamzaphp, then looks up the rows of hamzaph whose txt equals r_photo. If exactly one
    ''' row matches, its photo is shown; otherwise the file image is shown. The shown image is then
    ''' encoded back to bytes and inserted as a new hamzaphp row, so after a successful delete the
    ''' table holds just this image.
    ''' </summary>
    Sub r_print_photo(ByVal r_photo As String)
        Try
            Dim ds As New DataSet
            Dim strg As String
            Dim connect As New SqlConnection
            ' The delete opens its own connection and handles its own errors (message A4620). A
            ' failed delete therefore does not stop the lookup and insert below.
            delet_hamzaphp("hamzaphp")
            strg = "select * from hamzaph where txt = @txt "
            Dim command As New SqlDataAdapter(strg, CSUD)
            ' Nothing is replaced by an empty string because ADO.NET reports a parameter whose
            ' Value is Nothing as not supplied.
            command.SelectCommand.Parameters.AddWithValue("@txt", If(r_photo, ""))
            Dim c As Integer
            ds = New DataSet
            command.Fill(ds)
            ' c is the row count minus one. With one match c is 0 and the stored photo is used. No
            ' match gives -1 and two matches give 1, and both of those fall through to the file
            ' image.
            c = ds.Tables(0).Rows.Count - 1
            ' The previous image is held so it can be disposed once it has been replaced. The
            ' identity check below keeps the image just assigned from being disposed.
            Dim oldImage As System.Drawing.Image = PictureBox1.Image
            If c = 0 Then
                Dim imageData As [Byte]() = DirectCast(ds.Tables(0).Rows(c)("photo"), [Byte]())
                Dim imgstr As System.IO.MemoryStream = New System.IO.MemoryStream(imageData)
                ' imgstr is left open because an Image made by FromStream keeps reading from its
                ' stream for as long as the image lives.
                PictureBox1.Image = System.Drawing.Image.FromStream(CType(imgstr, System.IO.Stream))
            Else
                ' Image.FromFile keeps the file locked until this image is disposed, which happens
                ' only when a later call replaces it.
                PictureBox1.Image = Image.FromFile(pp1 & "wph.jpg")
            End If
            If oldImage IsNot Nothing AndAlso oldImage IsNot PictureBox1.Image Then oldImage.Dispose()
            Dim ms As New System.IO.MemoryStream
            ' RawFormat is the format the image was decoded from, so the bytes stored in hamzaphp
            ' keep the source's encoding rather than being converted.
            PictureBox1.Image.Save(ms, PictureBox1.Image.RawFormat)
            Dim img As Byte() = ms.ToArray()
            ms.Close()
            Dim cn As New SqlConnection(CSUD)
            Dim cmd As New SqlCommand
            Dim SqlString As String = "INSERT INTO hamzaphp(Photo)VALUES (@Photo)"
            Dim insertCmd As New SqlCommand(SqlString, cn)
            ' SqlDbType.Image sends the byte array as a binary value.
            insertCmd.Parameters.Add(New SqlParameter("@Photo", SqlDbType.Image)).Value = img
            Try
                cn.Open()
                insertCmd.ExecuteNonQuery()
            Finally
                cn.Close()
            End Try
        Catch ex As Exception
            ' This handler covers the lookup, the decode, the re-encode and the insert. Only the
            ' delete reports through its own handler.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2743")
        End Try
    End Sub
    ''' <summary>
    ''' Deletes the rows of table_name whose column t1 equals the value t2, over CSUD. The table and
    ''' column names are joined into the SQL text, while the value is passed as a parameter. The
    ''' connection is opened before the Try, so a failure to connect is not shown here and goes to
    ''' the caller.
    ''' </summary>
    Sub delet_caltevik(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String)
        ' oCmd is shared by these helpers. Each call replaces it with a fresh command, and only
        ' its Connection is used; the SQL runs through the local oCmdd.
        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSUD)
        oCmd.Connection.Open()
        Dim Str As String
        Str = "delete from " & table_name & " where " & t1 & " = @t2"
        Dim oCmdd As New SqlCommand(Str, oCmd.Connection)
        ' An empty string stands in for Nothing so the parameter always has a value to send.
        oCmdd.Parameters.AddWithValue("@t2", If(t2, ""))
        Try
            oCmdd.ExecuteNonQuery()
        Catch ex As Exception 'error that dispaly the error messege
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2741")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Deletes every row of table_name over CSUD. r_print_photo uses it to empty hamzaphp before
    ''' storing a new image. As in delet_caltevik, an open failure escapes to the caller.
    ''' </summary>
    Sub delet_hamzaphp(ByVal table_name As String)
        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSUD)
        oCmd.Connection.Open()
        Dim Str As String
        Str = "delete from " & table_name
        Dim oCmdd As New SqlCommand(Str, oCmd.Connection)
        Try
            oCmdd.ExecuteNonQuery()
        Catch ex As Exception 'error that dispaly the error messege
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4620")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Inserts one row built from t1 to t70 into table_name over CSQD. The VALUES list names no
    ''' columns, so SQL Server matches the values to the table's columns in order, and the count
    ''' must agree. Unlike the delete helpers, Open is inside the Try, so a connection failure is
    ''' shown as A1870.
    ''' </summary>
    Sub insert_record_h(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String, ByVal t5 As String, ByVal t6 As String, ByVal t7 As String, ByVal t8 As String, ByVal t9 As String, ByVal t10 As String, _
       ByVal t11 As String, ByVal t12 As String, ByVal t13 As String, ByVal t14 As String, ByVal t15 As String, ByVal t16 As String, ByVal t17 As String, ByVal t18 As String, ByVal t19 As String, ByVal t20 As String, _
       ByVal t21 As String, ByVal t22 As String, ByVal t23 As String, ByVal t24 As String, ByVal t25 As String, ByVal t26 As String, ByVal t27 As String, ByVal t28 As String, ByVal t29 As String, ByVal t30 As String, _
       ByVal t31 As String, ByVal t32 As String, ByVal t33 As String, ByVal t34 As String, ByVal t35 As String, ByVal t36 As String, ByVal t37 As String, ByVal t38 As String, ByVal t39 As String, ByVal t40 As String, _
       ByVal t41 As String, ByVal t42 As String, ByVal t43 As String, ByVal t44 As String, ByVal t45 As String, ByVal t46 As String, ByVal t47 As String, ByVal t48 As String, ByVal t49 As String, ByVal t50 As String, _
       ByVal t51 As String, ByVal t52 As String, ByVal t53 As String, ByVal t54 As String, ByVal t55 As String, ByVal t56 As String, ByVal t57 As String, ByVal t58 As String, ByVal t59 As String, ByVal t60 As String, _
       ByVal t61 As String, ByVal t62 As String, ByVal t63 As String, ByVal t64 As String, ByVal t65 As String, ByVal t66 As String, ByVal t67 As String, ByVal t68 As String, ByVal t69 As String, ByVal t70 As String)
        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSQD)
        Dim Str As String
        ' The arguments are gathered into an array so the loop below can name them by position.
        Dim values() As String = {t1, t2, t3, t4, t5, t6, t7, t8, t9, t10, t11, t12, t13, t14, t15, t16, t17, t18, t19, t20, _
              t21, t22, t23, t24, t25, t26, t27, t28, t29, t30, t31, t32, t33, t34, t35, t36, t37, t38, t39, t40, _
              t41, t42, t43, t44, t45, t46, t47, t48, t49, t50, t51, t52, t53, t54, t55, t56, t57, t58, t59, t60, _
              t61, t62, t63, t64, t65, t66, t67, t68, t69, t70}
        Str = "insert into " & table_name & " values (@t1,@t2,@t3,@t4,@t5,@t6,@t7,@t8,@t9,@t10,@t11,@t12,@t13,@t14,@t15,@t16,@t17,@t18,@t19,@t20," & _
              "@t21,@t22,@t23,@t24,@t25,@t26,@t27,@t28,@t29,@t30,@t31,@t32,@t33,@t34,@t35,@t36,@t37,@t38,@t39,@t40," & _
              "@t41,@t42,@t43,@t44,@t45,@t46,@t47,@t48,@t49,@t50,@t51,@t52,@t53,@t54,@t55,@t56,@t57,@t58,@t59,@t60," & _
              "@t61,@t62,@t63,@t64,@t65,@t66,@t67,@t68,@t69,@t70)"
        Dim oCmdd As New SqlCommand(Str, oCmd.Connection)
        For k As Integer = 0 To values.Length - 1
            ' Index k becomes parameter @t(k+1): values(0) feeds @t1 and values(69) feeds @t70. A
            ' Nothing argument is stored as an empty string, not as NULL.
            oCmdd.Parameters.AddWithValue("@t" & (k + 1).ToString(), If(values(k), ""))
        Next
        Try
            oCmd.Connection.Open()
            oCmdd.ExecuteNonQuery()
        Catch ex As Exception 'error that dispaly the error messege
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1870")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Same as delet_hamzaphp, but over CSQD, the connection string insert_record_h also uses.
    ''' </summary>
    Sub delet_record_h(ByVal table_name As String)
        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSQD)
        oCmd.Connection.Open()
        Dim Str As String
        Str = "delete from " & table_name
        Dim oCmdd As New SqlCommand(Str, oCmd.Connection)
        Try
            oCmdd.ExecuteNonQuery()
        Catch ex As Exception  'error that dispaly the error messege
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1869")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Sets cr_h to the index of the last grid row before the first row whose column 0 is empty.
    ''' The loop walks row indexes from 0 and stops at that empty cell. It also stops when the index
    ''' passes the grid's rows and Item throws, which the empty Catch swallows. For example, if rows
    ''' 0 to 2 are filled and row 3 is empty, cr_h ends at 2. It also ends at 2 when the grid has
    ''' only those three rows.
    ''' </summary>
    Sub lap_datagrid_h()
        Try
            ' Starting at -1 makes an empty first row give -1.
            cr_h = -1
            For f As Integer = 0 To 10000000
                If DataGrid1.Item(f, 0).ToString = "" Then
                    Exit For
                End If
                cr_h = cr_h + 1
            Next
        Catch ex As Exception
        End Try
    End Sub


    ''' <summary>
    ''' Label20_Click is reached from this menu item as well. Label41_Click disables MenuItem7
    ''' together with Label20, and Label36_Click re-enables both.
    ''' </summary>
    Private Sub MenuItem7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem7.Click
        Label20_Click(sender, e)
    End Sub

    ''' <summary>
    ''' The main menu's delete, save-edits and add-account items act as the labels they are enabled
    ''' and disabled with: Label24 (delete), Label25 (save edits) and Label41 (new account).
    ''' </summary>
    Private Sub MenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem2.Click
        Label24_Click(sender, e)
    End Sub

    Private Sub MenuItem4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem4.Click
        Label25_Click(sender, e)
    End Sub

    Private Sub MenuItem3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem3.Click
        Label41_Click(sender, e)
    End Sub
    ''' <summary>
    ''' Acts only when the current cell is in column 0 or 1, and compares the exact text "00.00". If
    ''' Label11 shows it, column 0 gets the absolute value of Label12's number; for example,
    ''' "-150.5" is written as 150.5. Otherwise, if Label12 shows it, column 1 gets Label11's text
    ''' unchanged. If neither label shows it, nothing is written.
    ''' </summary>
    Private Sub MenuItem8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem8.Click
        Dim myCol As Integer = DataGrid1.CurrentCell.ColumnNumber
        Dim myrow As Integer = DataGrid1.CurrentCell.RowNumber
        If myCol = 0 Or myCol = 1 Then
            If Label11.Text = "00.00" Then
                DataGrid1.Item(myrow, 0) = Math.Abs(Val(Label12.Text))
            ElseIf Label12.Text = "00.00" Then
                DataGrid1.Item(myrow, 1) = Label11.Text
            End If

        End If
        ' The cursor moves to column 3 of the same row in every case, even when nothing was
        ' written.
        DataGrid1.CurrentCell = New DataGridCell(myrow, 3)
    End Sub
    ''' <summary>
    ''' Re-runs the search on every text change. It lists the acom of each treetable row whose acom
    ''' contains the trimmed text and whose cchek is not 2, sorted by aname. Empty text becomes the
    ''' pattern "%%", which matches every row with a non-null acom.
    ''' </summary>
    Private Sub TextBox10_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox10.TextChanged
        Dim ds As New DataSet
        Dim strg As String
        Dim connect As New SqlConnection
        Try
            Dim kk As String
            kk = TextBox10.Text.Trim()
            ListBox1.Items.Clear()

            strg = "select * from treetable where acom like @kk AND cchek <> 2  order by aname asc"
            Dim command As New SqlDataAdapter(strg, CSUD)
            command.SelectCommand.Parameters.AddWithValue("@kk", "%" & kk & "%")
            ' Mapping the default "Table" name to "treetable" lets the fill be read back as
            ' ds.Tables("treetable").
            command.TableMappings.Add("Table", "treetable")
            command.Fill(ds)
            Dim dt As DataTable = ds.Tables("treetable")
            Dim dv As New DataView(dt)
            Dim c As Integer
            c = ds.Tables("treetable").Rows.Count - 1
            ' With no match the list stays empty, and focus returns to the box with the caret at
            ' the end so typing can continue.
            If (c < 0) Then
                TextBox10.Focus()
                TextBox10.SelectionStart = TextBox10.Text.Length
                TextBox10.SelectionLength = 0
                Exit Sub
            ElseIf (c = 0) Then
                data_row = ds.Tables("treetable").Rows(c)
                ListBox1.Items.Add(data_row("acom"))
                Exit Sub
            ElseIf (c > 0) Then
                For i = 0 To c
                    data_row = ds.Tables("treetable").Rows(i)
                    ListBox1.Items.Add(data_row("acom"))
                Next
                ' After several matches, focus and the caret go back to the end of the text so
                ' typing goes on.
                TextBox10.Focus()
                TextBox10.SelectionStart = TextBox10.Text.Length
                TextBox10.SelectionLength = 0
                Exit Sub
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1873")
        End Try
    End Sub

    Private Sub PictureBox2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox2.Click
        TextBox5_Leave(sender, e)
    End Sub

    ''' <summary>
    ''' Hover pattern for this form: each action label grows to 14-point bold underline, and the
    ''' frame label behind it sets the group back to 13-point regular.
    ''' </summary>
    Private Sub Label35_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Label35.MouseMove
        Label35.Font = New Font("Traditional Arabic", 14, FontStyle.Underline Or FontStyle.Bold)
    End Sub
    Private Sub Label36_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Label36.MouseMove
        Label36.Font = New Font("Traditional Arabic", 14, FontStyle.Underline Or FontStyle.Bold)
    End Sub
    ''' <summary>
    ''' Label18 is the frame of the new-account panel; hovering it resets Label35 and Label36.
    ''' </summary>
    Private Sub Label18_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Label18.MouseMove
        Label35.Font = New Font("Traditional Arabic", 13, FontStyle.Regular)
        Label36.Font = New Font("Traditional Arabic", 13, FontStyle.Regular)
    End Sub
    Private Sub Label41_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Label41.MouseMove
        Label41.Font = New Font("Traditional Arabic", 14, FontStyle.Underline Or FontStyle.Bold)
    End Sub
    Private Sub Label42_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Label42.MouseMove
        Label42.Font = New Font("Traditional Arabic", 14, FontStyle.Underline Or FontStyle.Bold)
    End Sub
    Private Sub Label43_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Label43.MouseMove
        Label43.Font = New Font("Traditional Arabic", 14, FontStyle.Underline Or FontStyle.Bold)
    End Sub
    ''' <summary>
    ''' Label19 is the frame of the search panel; hovering it resets Label41, Label42 and Label43.
    ''' </summary>
    Private Sub Label19_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Label19.MouseMove
        Label41.Font = New Font("Traditional Arabic", 13, FontStyle.Regular)
        Label42.Font = New Font("Traditional Arabic", 13, FontStyle.Regular)
        Label43.Font = New Font("Traditional Arabic", 13, FontStyle.Regular)
    End Sub
    Private Sub Label29_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Label29.MouseMove
        Label29.Font = New Font("Traditional Arabic", 14, FontStyle.Underline Or FontStyle.Bold)
    End Sub
    Private Sub Label30_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Label30.MouseMove
        Label30.Font = New Font("Traditional Arabic", 14, FontStyle.Underline Or FontStyle.Bold)
    End Sub
    Private Sub Label22_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Label22.MouseMove
        Label29.Font = New Font("Traditional Arabic", 13, FontStyle.Regular)
        Label30.Font = New Font("Traditional Arabic", 13, FontStyle.Regular)
    End Sub
    Private Sub Label17_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Label17.MouseMove
        Label17.Font = New Font("Traditional Arabic", 14, FontStyle.Underline Or FontStyle.Bold)
    End Sub
    Private Sub Label1_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Label1.MouseMove
        Label1.Font = New Font("Traditional Arabic", 14, FontStyle.Underline Or FontStyle.Bold)
    End Sub
    ''' <summary>
    ''' Label44 resets only Label1.
    ''' </summary>
    Private Sub Label44_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Label44.MouseMove
        Label1.Font = New Font("Traditional Arabic", 13, FontStyle.Regular)
    End Sub
    Private Sub Label40_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Label40.MouseMove
        Label40.Font = New Font("Traditional Arabic", 14, FontStyle.Underline Or FontStyle.Bold)
    End Sub
    Private Sub Label39_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Label39.MouseMove
        Label40.Font = New Font("Traditional Arabic", 13, FontStyle.Regular)
    End Sub
    ''' <summary>
    ''' The frame handler does not read its MouseEventArgs, so passing Nothing only resets the font.
    ''' </summary>
    Private Sub Label1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label1.Click
        GroupBox5.Visible = False
        Dim a As MouseEventArgs = Nothing
        Label44_MouseMove(sender, a)
    End Sub


    Private Sub Label40_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label40.Click
        Dim a As MouseEventArgs = Nothing
        Label39_MouseMove(sender, a)
        GroupBox4.Visible = False
    End Sub

    Private Sub TextBox6_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox6.Enter

    End Sub

    ''' <summary>
    ''' When the grid is entered on row 0 and that row's column 0 is empty, columns 0 and 1 are set
    ''' to 0. Other rows are left as they are.
    ''' </summary>
    Private Sub DataGrid1_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles DataGrid1.Enter
        Dim Mycol As Integer = DataGrid1.CurrentCell.ColumnNumber
        Dim myRow As Integer = DataGrid1.CurrentCell.RowNumber
        If myRow = 0 And DataGrid1.Item(myRow, 0).ToString = "" Then
            DataGrid1.Item(myRow, 0) = 0
            DataGrid1.Item(myRow, 1) = 0
        End If
    End Sub

    ''' <summary>
    ''' Closes GroupBox6, clears xxxl and replays the step stored in action: 1 runs Label13, 2 runs
    ''' Label15 and 3 runs Label27.
    ''' </summary>
    Private Sub Label46_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label46.Click
        Dim a As MouseEventArgs = Nothing
        Label48_MouseMove(sender, a)
        GroupBox6.Visible = False
        xxxl = 0
        If (action = 1) Then
            Label13_Click(sender, e)
        ElseIf (action = 2) Then
            Label15_Click(sender, e)
        ElseIf (action = 3) Then
            Label27_Click(sender, e)
        End If
        ' action is reset after the replayed handler returns. Any value that handler stored in
        ' action is overwritten with 0.
        action = 0
    End Sub
    Private Sub Label48_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Label48.MouseMove
        Label46.Font = New Font("Traditional Arabic", 13, FontStyle.Regular)
        Label47.Font = New Font("Traditional Arabic", 13, FontStyle.Regular)
    End Sub
    Private Sub Label46_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Label46.MouseMove
        Label46.Font = New Font("Traditional Arabic", 14, FontStyle.Underline Or FontStyle.Bold)
    End Sub
    Private Sub Label47_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Label47.MouseMove
        Label47.Font = New Font("Traditional Arabic", 14, FontStyle.Underline Or FontStyle.Bold)
    End Sub
    Private Sub Label51_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Label51.MouseMove
        Label51.Font = New Font("Traditional Arabic", 14, FontStyle.Underline Or FontStyle.Bold)
    End Sub
    Private Sub Label50_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Label50.MouseMove
        Label50.Font = New Font("Traditional Arabic", 14, FontStyle.Underline Or FontStyle.Bold)
    End Sub
    ''' <summary>
    ''' Label52 is the frame of GroupBox7; hovering it resets Label50, Label51 and Label53.
    ''' </summary>
    Private Sub Label52_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Label52.MouseMove
        Label50.Font = New Font("Traditional Arabic", 13, FontStyle.Regular)
        Label51.Font = New Font("Traditional Arabic", 13, FontStyle.Regular)
        Label53.Font = New Font("Traditional Arabic", 13, FontStyle.Regular)
    End Sub
    ''' <summary>
    ''' Closes GroupBox7 without running the pending steps and without touching updat or the flags,
    ''' unlike Label53_Click.
    ''' </summary>
    Private Sub Label50_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label50.Click
        Dim a As MouseEventArgs = Nothing
        Label52_MouseMove(sender, a)
        GroupBox7.Visible = False
    End Sub

    Private Sub Form3_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing

    End Sub
    Private Sub Form3_Closed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Closed
    End Sub

    ''' <summary>
    ''' Closes GroupBox7, clears updat, then runs each pending step whose flag is 1. The order is
    ''' bond, fir, prev, nex, last, new1, exi, so several set flags all run in that order.
    ''' </summary>
    Private Sub Label53_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label53.Click
        Dim a As MouseEventArgs = Nothing
        Label52_MouseMove(sender, a)
        GroupBox7.Visible = False
        updat = 0
        If (bond = 1) Then
            ' Each flag is cleared before its handler runs, so if that handler sets the flag
            ' again, the new value is kept.
            bond = 0
            TextBox1_Enter(sender, e)
        End If
        If (fir = 1) Then
            fir = 0
            Label15_Click(sender, e)
        End If
        If (prev = 1) Then
            prev = 0
            Label13_Click(sender, e)
        End If

        If (nex = 1) Then
            nex = 0
            Label14_Click(sender, e)
        End If
        If (last = 1) Then
            last = 0
            Label16_Click(sender, e)
        End If
        If (new1 = 1) Then
            new1 = 0
            Label26_Click(sender, e)
        End If
        If (exi = 1) Then
            exi = 0
            Label27_Click(sender, e)
        End If
    End Sub
    Private Sub Label53_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Label53.MouseMove
        Label53.Font = New Font("Traditional Arabic", 14, FontStyle.Underline Or FontStyle.Bold)
    End Sub

    ''' <summary>
    ''' Closes the confirmation box GroupBox8 without adding the account; Label56 is the path that
    ''' adds it.
    ''' </summary>
    Private Sub Label55_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label55.Click
        Dim a As MouseEventArgs = Nothing
        Label57_MouseMove(sender, a)
        GroupBox8.Visible = False
    End Sub
    Private Sub Label55_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Label55.MouseMove
        Label55.Font = New Font("Traditional Arabic", 14, FontStyle.Underline Or FontStyle.Bold)
    End Sub
    Private Sub Label56_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Label56.MouseMove
        Label56.Font = New Font("Traditional Arabic", 14, FontStyle.Underline Or FontStyle.Bold)
    End Sub
    Private Sub Label57_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Label57.MouseMove
        Label55.Font = New Font("Traditional Arabic", 13, FontStyle.Regular)
        Label56.Font = New Font("Traditional Arabic", 13, FontStyle.Regular)
    End Sub

    Private Sub TextBox2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox2.TextChanged

    End Sub

    ''' <summary>
    ''' Closes GroupBox9 and resets Label58 through the frame handler Label60_MouseMove.
    ''' </summary>
    Private Sub Label58_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label58.Click
        Dim a As MouseEventArgs = Nothing
        Label60_MouseMove(sender, a)
        GroupBox9.Visible = False
    End Sub
    Private Sub Label58_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Label58.MouseMove
        Label58.Font = New Font("Traditional Arabic", 14, FontStyle.Underline Or FontStyle.Bold)
    End Sub
    Private Sub Label60_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Label60.MouseMove
        Label58.Font = New Font("Traditional Arabic", 13, FontStyle.Regular)
    End Sub

    ''' <summary>
    ''' Closes GroupBox10 and resets Label61 and Label72 through the frame handler
    ''' Label63_MouseMove.
    ''' </summary>
    Private Sub Label72_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label72.Click
        Dim a As MouseEventArgs = Nothing
        Label63_MouseMove(sender, a)
        GroupBox10.Visible = False
    End Sub
    Private Sub Label61_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Label61.MouseMove
        Label61.Font = New Font("Traditional Arabic", 14, FontStyle.Underline Or FontStyle.Bold)
    End Sub
    Private Sub Label72_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Label72.MouseMove
        Label72.Font = New Font("Traditional Arabic", 14, FontStyle.Underline Or FontStyle.Bold)
    End Sub
    Private Sub Label63_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Label63.MouseMove
        Label61.Font = New Font("Traditional Arabic", 13, FontStyle.Regular)
        Label72.Font = New Font("Traditional Arabic", 13, FontStyle.Regular)
    End Sub



    ''' <summary>
    ''' Cancel of the delete box GroupBox1 (frame Label22), as in Form14.
    ''' </summary>
    Private Sub Label30_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label30.Click
        Label22_MouseMove(sender, Nothing)
        GroupBox1.Visible = False
        Label28.Text = ""
    End Sub

    ''' <summary>
    ''' After a delete the voucher with the given number is loaded, as TextBox1_Leave loads it.
    ''' </summary>
    Private Sub after_del(ByVal num1 As String)
        TextBox1.Text = num1
        TextBox1_Leave(Me, EventArgs.Empty)
    End Sub

    ''' <summary>
    ''' Search panel GroupBox3 (frame Label19): Label42 takes the chosen account, Label43 closes the
    ''' panel and clears the line, Label41 opens the new-account panel GroupBox2 (as in Form14).
    ''' </summary>
    Private Sub Label42_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label42.Click
        Label19_MouseMove(sender, Nothing)
        ' Shares the double-click path, so clicking Label42 takes the selected account the same
        ' way as double-clicking the list.
        ListBox1_DoubleClick(sender, e)
    End Sub

    Private Sub Label43_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label43.Click
        Label19_MouseMove(sender, Nothing)
        TextBox10.Text = ""
        ListBox1.Items.Clear()
        GroupBox3.Visible = False
        ' The grid is enabled before Focus, because a disabled control cannot take the focus.
        DataGrid1.Enabled = True
        DataGrid1.Focus()
        Dim i As Integer = DataGrid1.CurrentCell.RowNumber
        DataGrid1.Item(i, 0) = 0
        DataGrid1.Item(i, 1) = 0
        DataGrid1.Item(i, 2) = ""
        DataGrid1.CurrentCell = New DataGridCell(i, 0)
    End Sub

    ''' <summary>
    ''' While the new-account panel is open, Label20 and MenuItem7 are disabled and MenuItem3 is
    ''' enabled. Label36_Click switches these three back.
    ''' </summary>
    Private Sub Label41_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label41.Click
        Label19_MouseMove(sender, Nothing)
        Label20.Enabled = False
        MenuItem3.Enabled = True
        MenuItem7.Enabled = False
        GroupBox3.Visible = False
        GroupBox2.Visible = True
        TextBox6.Focus()
    End Sub

    ''' <summary>
    ''' OK of the new-account panel GroupBox2 (frame Label18): asks in GroupBox8, whose Label56 adds
    ''' the account; Label36 closes the panel and empties it.
    ''' </summary>
    Private Sub Label35_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label35.Click
        Label18_MouseMove(sender, Nothing)
        GroupBox8.Visible = True
        GroupBox8.BringToFront()
        ' Button4 gets the keyboard focus inside the confirmation box, so the keyboard acts on it
        ' first.
        Button4.Select()
    End Sub

    ''' <summary>
    ''' Also runs at the end of a successful Label56_Click, which empties the panel and restores the
    ''' menu state after an add.
    ''' </summary>
    Private Sub Label36_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label36.Click
        Label18_MouseMove(sender, Nothing)
        TextBox6.Text = ""
        TextBox4.Text = ""
        TextBox5.Text = ""
        Label20.Enabled = True
        MenuItem7.Enabled = True
        MenuItem3.Enabled = False
        GroupBox2.Visible = False
    End Sub

    ''' <summary>
    ''' Adds the account of the new-account panel GroupBox2 (number TextBox6, name TextBox4, parent
    ''' TextBox5) to treetable with its own ledger table. namenum stops on a used number or name
    ''' (GroupBox5); sfraction gives the code and level under the parent and the fields the account
    ''' takes from it.
    ''' </summary>
    Private Sub Label56_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label56.Click
        Label57_MouseMove(sender, Nothing)
        GroupBox8.Visible = False
        Try
            ' nu and na are cleared first, so only a value set during this namenum call can stop
            ' the add.
            nu = 0
            na = 0
            namenum(TextBox6.Text.Trim, TextBox4.Text.Trim)
            If nu = 1 Or na = 1 Then
                Exit Sub
            End If
            ' Must run before insert_record8, which passes on the shared fields this call fills.
            sfraction(TextBox5.Text.Trim, TextBox6.Text.Trim)
            ' The date is written with a four-digit year, then month and day, separated by
            ' slashes.
            date1 = Format(DateTimePicker1.Value, "yyyy/MM/dd")
            ' The acom joins the name, two spaces, a dash and the number; name "Cash" with number
            ' "101" gives "Cash  -101".
            Dim new_acom As String = TextBox4.Text.Trim & "  -" & TextBox6.Text.Trim
            ' Modify_table is applied three times, each pass taking the previous result. The final
            ' value is the ledger table name that insert_table creates.
            Dim new_table As String = Modify_table(new_acom)
            new_table = Modify_table(new_table)
            new_table = Modify_table(new_table)
            insert_table(new_table)
            ' The number, name and parent come first, followed by the values from sfraction and
            ' the date. Every remaining position is an empty string.
            insert_record8("treetable", TextBox6.Text.Trim, TextBox4.Text.Trim, TextBox5.Text.Trim, en, new_acom, des, level1, date1, 0, fi, em1, em2, em2, ph1, ph2, ph3, ph4, ph5, ph6, ph7, ph8, ph9, depo, fkin, "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "")
            ' Reached only when every step above returned without throwing. On failure the panel
            ' stays filled and A1724 is shown.
            Label36_Click(sender, e)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1724")
        End Try
    End Sub

    ''' <summary>
    ''' Lists the accounts whose name holds the text of TextBox5 (the new account's parent) in
    ''' ListBox2 (PictureBox2 runs it too), as Form14 does with ListBox3.
    ''' </summary>
    Private Sub TextBox5_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox5.Leave
        ' Lists in ListBox2 the acom of treetable rows containing the untrimmed text of TextBox5
        ' whose cchek is not 1. This excludes a different cchek value than TextBox10's search,
        ' which excludes 2. ListBox2 is shown on top and focused even when no row matched.
        Dim dc As New DataSet
        ListBox2.Items.Clear()
        Try
            Dim ds1 As New SqlClient.SqlDataAdapter("select * from treetable where acom like @acom AND cchek <> 1 order by aname asc", CSUD)
            ds1.SelectCommand.Parameters.AddWithValue("@acom", "%" & TextBox5.Text & "%")
            ds1.Fill(dc)
            For i = 0 To dc.Tables(0).Rows.Count - 1
                ListBox2.Items.Add(dc.Tables(0).Rows(i).Item("acom"))
            Next i
            ListBox2.Visible = True
            ListBox2.BringToFront()
            ListBox2.Focus()
        Catch exc As Exception
            MessageBox.Show(exc.Message)
        End Try
    End Sub
End Class
