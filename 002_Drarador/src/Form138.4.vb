' Imports spreadsheet rows into the drarador027 table, maintains the photo stored in lib_add, and
' fills several combo boxes with distinct column values. The import runs when Process1 exits. It
' asks for an .xls file, reads it through the ACE OLE DB provider, and splits each row's name and
' mobile number before passing them to insert_record_drarador027. The save button calls save or
' updat, chosen by the nee flag, and then pr_photo. pr_photo uses the picok and IM values that
' Button3_Click and Button4_Click set. Every database call opens its own connection from CSUD and
' closes it before returning.
Imports System.Data.SqlClient
Imports System.Data.OleDb

Partial Public Class Form138
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs the whole import when Process1 exits. The wait cursor is set first, and the Finally
    ''' block at the end restores it and clears the progress bar, even when the file dialog is
    ''' cancelled and the sub exits early.
    ''' </summary>
    Private Sub Process1_Exited(ByVal sender As Object, ByVal e As System.EventArgs) Handles Process1.Exited
        Try
            Me.Cursor = Cursors.WaitCursor

            ' Any exception from the dialog is swallowed here, so the import then continues with
            ' whatever pthfile already holds.
            Try
                If naem62_3 = Nothing Or naem62_3 = "" Then
                    OpenFileDialog1.InitialDirectory = "c:"
                Else
                    OpenFileDialog1.InitialDirectory = naem62_3
                End If

                OpenFileDialog1.FileName = ""
                OpenFileDialog1.Filter = "Excel files (*.xls)|*.xls"
                OpenFileDialog1.FilterIndex = 2

                If OpenFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then

                    pthfile = OpenFileDialog1.FileName

                    Dim t1 As String = OpenFileDialog1.SafeFileName.Length

                    ' Keeps the folder of the chosen file for the next dialog by cutting off the
                    ' file name and its separator. For example, "C:\data\list.xls" (16 characters)
                    ' with SafeFileName "list.xls" (8 characters) gives Substring(0, 16 - 8 - 1) =
                    ' "C:\data". t1 holds the length as a string and is converted back to a number
                    ' in the arithmetic.
                    naem62_3 = pthfile.Substring(0, pthfile.Length - t1 - 1)

                Else
                    Exit Sub
                End If
            Catch ex As Exception
            End Try

            Dim MyConnection As OleDbConnection
            Dim DtSet As DataSet
            Dim MyCommand As OleDbCommand
            Dim cnt As Integer

            ' The file path is placed inside quotes in the connection string, and the Excel 12.0
            ' extended property tells the provider to treat the workbook as a data source.
            MyConnection = New OleDbConnection("Provider=Microsoft.ACE.OLEDB.12.0;data source= '" & pthfile & "';Extended Properties=Excel 12.0;")


            DtSet = New System.Data.DataSet
            MyCommand = New System.Data.OleDb.OleDbCommand("Select * from [$A:AZ]", MyConnection)
            Dim MyDataAdapter As New System.Data.OleDb.OleDbDataAdapter(MyCommand)
            MyDataAdapter.Fill(DtSet)
            ' cnt is the last row index, so an empty sheet gives -1 and the loop below does not
            ' run.
            cnt = DtSet.Tables(0).Rows.Count - 1

            Dim name As String
            Dim city As String
            Dim mob As String
            Dim mob1 As String
            Dim mob2 As String

            Dim nm1 As String
            Dim nm2 As String


            Me.Focus()
            ProgressBar1.Visible = True
            Dim vv As Integer
            For vv = 0 To cnt
                Dim MyRow1 As DataRow = DtSet.Tables(0).Rows(vv)
                ' Cells are looked up by header text, so the sheet's first row must contain these
                ' exact Arabic headers. A missing header throws an exception, and the outer
                ' handler reports it and ends the import.
                name = MyRow1("الاسم").ToString.Trim
                city = MyRow1("المدينة").ToString.Trim
                mob = MyRow1("الجوال").ToString.Trim
                ' Rows with an empty mobile cell are skipped entirely, but the progress bar still
                ' advances for them.
                If mob <> "" Then

                    ' Splits the number after its fifth character, so "0551234567" becomes mob1
                    ' "05512" and mob2 "34567". A value shorter than five characters throws an
                    ' exception, and the outer handler catches it, which stops the remaining rows.
                    mob1 = mob.Substring(0, 5)
                    mob2 = mob.Substring(5, mob.Length - 5)

                    Try
                        ' The loop runs up to name.Length inclusive, so for a name without a
                        ' hyphen the last pass calls Substring past the end and throws. The Catch
                        ' then sets both parts to the whole name. An empty name takes the same
                        ' route and gives two empty parts.
                        For i = 0 To name.Length
                            If name.Substring(i, 1) = "-" Then
                                ' This keeps everything before the hyphen and drops the hyphen.
                                ' Example: "Ali - Riyadh Co" has its hyphen at index 4, so
                                ' nm1 = Substring(0, 4) = "Ali " and nm2 = Substring(5, 10) = "
                                ' Riyadh Co", both trimmed at the insert. A hyphen at index 0
                                ' gives an empty first part.
                                nm1 = name.Substring(0, i)
                                nm2 = name.Substring(i + 1, name.Length - i - 1)
                                Exit For
                            Else
                                If i = name.Length Then
                                    nm1 = name
                                    nm2 = name
                                End If
                            End If
                        Next

                    Catch ex As Exception
                        nm1 = name
                        nm2 = name
                    End Try

                    ' The values are positional: the second name part goes to t1 and t3, city to
                    ' t6 and t18, mob2 to t8, the first name part to t15, a fixed country name to
                    ' t17, and mob1 to t33. Everything else is an empty string except new_date.
                    ' Because insert_record_drarador027 shows its own errors and returns, a
                    ' failing row does not stop the loop.
                    insert_record_drarador027("drarador027", nm2.Trim, "", nm2.Trim, "", "", city.Trim, "", mob2.Trim, "", "", "", "", "", "", nm1.Trim, "", "السعودية", city.Trim, "", "", "", "", "", "", "", "", "", "", "", "", "", mob1.Trim, "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", new_date, "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "")

                End If

1999:           Sppr(vv, cnt)
                ' ppr is read right after Sppr is given the current index and the last index, and
                ' it must stay within the progress bar's Minimum and Maximum, or setting Value
                ' throws.
                ProgressBar1.Value = ppr

            Next

            ' The form closes only after every row has been processed without an exception
            ' reaching the outer handler.
            MsgBox("تم استيراد المواد بنجاح", 10, "تنبيه")
            Me.Close()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4741")
        Finally
            ProgressBar1.Value = 0
            Me.Cursor = Cursors.Default
        End Try

    End Sub

    ''' <summary>
    ''' Records in bb which of the three buttons opened the shared context menu (2 here, 5 and 6 for
    ''' the next two). It then shows the menu just below and to the left of the pointer.
    ''' </summary>
    Private Sub Button9_Click(sender As Object, e As EventArgs)
        bb = 2
        ContextMenuStrip1.Visible = True
        Dim a As Integer = Cursor.Position.X
        Dim b As Integer = Cursor.Position.Y
        ' With the pointer at (500, 300), the menu is placed at (380, 316).
        ContextMenuStrip1.Location = New Point(a - 120, b + 16)
    End Sub

    Private Sub Button10_Click(sender As Object, e As EventArgs)
        bb = 5
        ContextMenuStrip1.Visible = True
        Dim a As Integer = Cursor.Position.X
        Dim b As Integer = Cursor.Position.Y
        ContextMenuStrip1.Location = New Point(a - 120, b + 16)
    End Sub

    Private Sub Button11_Click(sender As Object, e As EventArgs)
        bb = 6
        ContextMenuStrip1.Visible = True
        Dim a As Integer = Cursor.Position.X
        Dim b As Integer = Cursor.Position.Y
        ContextMenuStrip1.Location = New Point(a - 120, b + 16)
    End Sub

    ''' <summary>
    ''' Finds the item that is highlighted when the strip is clicked and copies its text into selct.
    ''' The first match in the order 1 to 17 wins, and if none is highlighted, selct keeps its
    ''' previous value.
    ''' </summary>
    Private Sub ContextMenuStrip1_Click(sender As Object, e As EventArgs) Handles ContextMenuStrip1.Click
        Try
            If ToolStripMenuItem1.Selected = True Then
                selct = ToolStripMenuItem1.Text.ToString

            ElseIf ToolStripMenuItem2.Selected = True Then
                selct = ToolStripMenuItem2.Text.ToString

            ElseIf ToolStripMenuItem3.Selected = True Then
                selct = ToolStripMenuItem3.Text.ToString

            ElseIf ToolStripMenuItem4.Selected = True Then
                selct = ToolStripMenuItem4.Text.ToString

            ElseIf ToolStripMenuItem5.Selected = True Then
                selct = ToolStripMenuItem5.Text.ToString

            ElseIf ToolStripMenuItem6.Selected = True Then
                selct = ToolStripMenuItem6.Text.ToString

            ElseIf ToolStripMenuItem7.Selected = True Then
                selct = ToolStripMenuItem7.Text.ToString

            ElseIf ToolStripMenuItem8.Selected = True Then
                selct = ToolStripMenuItem8.Text.ToString

            ElseIf ToolStripMenuItem9.Selected = True Then
                selct = ToolStripMenuItem9.Text.ToString
            ElseIf ToolStripMenuItem10.Selected = True Then
                selct = ToolStripMenuItem10.Text.ToString
            ElseIf ToolStripMenuItem11.Selected = True Then
                selct = ToolStripMenuItem11.Text.ToString
            ElseIf ToolStripMenuItem12.Selected = True Then
                selct = ToolStripMenuItem12.Text.ToString
            ElseIf ToolStripMenuItem13.Selected = True Then
                selct = ToolStripMenuItem13.Text.ToString
            ElseIf ToolStripMenuItem14.Selected = True Then
                selct = ToolStripMenuItem14.Text.ToString
            ElseIf ToolStripMenuItem15.Selected = True Then
                selct = ToolStripMenuItem15.Text.ToString
            ElseIf ToolStripMenuItem16.Selected = True Then
                selct = ToolStripMenuItem16.Text.ToString
            ElseIf ToolStripMenuItem17.Selected = True Then
                selct = ToolStripMenuItem17.Text.ToString
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A3131")
        End Try
    End Sub

    ''' <summary>
    ''' Lets the user pick a picture, shows it, and remembers its full path in IM, which pr_photo
    ''' later reads as the file to store. IM is also reused as the dialog's starting location.
    ''' </summary>
    Private Sub Button3_Click(sender As Object, e As EventArgs)
        Try
            If IM <> "" Then
                OpenFileDialog1.InitialDirectory = IM
            Else
                OpenFileDialog1.InitialDirectory = "c:"
            End If

            OpenFileDialog1.FileName = ""
            OpenFileDialog1.Filter = "Images (*.BMP;*.JPG;*.GIF)|*.BMP;*.JPG;*.GIF|" & _
                                    "All files (*.BMP;*.JPG;*.GIF)|*.BMP;*.JPG;*.GIF"
            OpenFileDialog1.FilterIndex = 2
            OpenFileDialog1.Title = "My Image Browser"
            If OpenFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
                PictureBox1.Image = Image.FromFile(OpenFileDialog1.FileName)
                IM = OpenFileDialog1.FileName

            End If
            ' picok becomes "B" even when the dialog is cancelled, so pr_photo will then take its
            ' store path using the existing IM.
            picok = "B"
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A3132")
        End Try
    End Sub

    ''' <summary>
    ''' Shows the default image from the pp1 folder and sets picok to "n", which makes pr_photo
    ''' delete the stored photo instead of saving one.
    ''' </summary>
    Private Sub Button4_Click(sender As Object, e As EventArgs) Handles Button4.Click
        Try
            pht = pp1 & "user.jpg"
            PictureBox1.Image = Image.FromFile(pht)
            picok = "n"
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A3133")
        End Try
    End Sub

    ''' <summary>
    ''' Synchronises lib_add with the current picture for the name in Label55. Setting picok to "n"
    ''' removes the row, and any other value updates or inserts the image bytes. The shared sqlCon
    ''' is closed in Finally, whichever branch ran.
    ''' </summary>
    Public Sub pr_photo()

        Dim sqlCon As SqlConnection = Nothing
        Try
            sqlCon = New SqlConnection(CSUD)
            mat_name = Label55.Text

            If picok = "n" Then

                strSQL5 = "select * from lib_add where txt = @txt"
                data_adapter5 = New SqlDataAdapter(strSQL5, CSUD)
                data_adapter5.SelectCommand.Parameters.AddWithValue("@txt", mat_name)
                data_set5 = New DataSet
                data_adapter5.Fill(data_set5)
                kk5 = data_set5.Tables(0).Rows.Count - 1
                If kk5 >= 0 Then
                    data_row5 = data_set5.Tables(0).Rows(kk5)
                    ' The delete matches txt against idi, not against mat_name. It runs only if
                    ' the lookup above found at least one row.
                    delet_record2("lib_add", "txt", idi)
                End If

            Else

                strSQL3 = "select * from lib_add where txt = @txt"
                data_adapter3 = New SqlDataAdapter(strSQL3, CSUD)
                data_adapter3.SelectCommand.Parameters.AddWithValue("@txt", mat_name)
                data_set3 = New DataSet
                data_adapter3.Fill(data_set3)
                kk3 = data_set3.Tables(0).Rows.Count - 1
                ' kk3 = 0 means exactly one matching row exists, so its photo is updated. No rows
                ' (-1) or several rows fall through to the insert branch.
                If kk3 = 0 Then

                    Dim cmd As SqlCommand

                    If IM <> Nothing Then

                        cmd = New SqlCommand("Update lib_add set [photo] = @photo Where [txt]=@txt", sqlCon)

                        Dim p_Path As String = IM
                        If p_Path <> "" Then

                            Dim fs As IO.FileStream = New IO.FileStream(p_Path, IO.FileMode.Open, IO.FileAccess.Read)
                            ' Declaring the upper bound as Length - 1 makes the array exactly as
                            ' long as the file. The whole file is read with one Read call.
                            Dim pBLOB(fs.Length - 1) As Byte
                            fs.Read(pBLOB, 0, pBLOB.Length)
                            fs.Close()

                            ' The parameter is typed as VarBinary with the array's length as its
                            ' size, so the raw image bytes are sent unchanged.
                            Dim smp As New SqlParameter("@photo", SqlDbType.VarBinary, pBLOB.Length, ParameterDirection.Input, False, 0, 0, Nothing, DataRowVersion.Current, pBLOB)
                            cmd.Parameters.Add(smp)
                        Else
                            cmd = New SqlCommand("Update lib_add set [photo] = @photo Where [txt]=@txt", sqlCon)
                        End If
                        cmd.Parameters.AddWithValue("@txt", mat_name)
                        sqlCon.Open()
                        cmd.ExecuteNonQuery()
                        sqlCon.Close()

                    End If

                Else

                    ' Reached when no single row matches. The insert adds a new row pairing the
                    ' image bytes with the name.
                    Dim cmd As SqlCommand

                    If IM <> Nothing Then

                        cmd = New SqlCommand("INSERT INTO lib_add (photo,txt) VALUES (@photo,@txt)", sqlCon)

                        Dim p_Path As String = IM
                        If p_Path <> "" Then

                            Dim fs As IO.FileStream = New IO.FileStream(p_Path, IO.FileMode.Open, IO.FileAccess.Read)
                            Dim pBLOB(fs.Length - 1) As Byte
                            fs.Read(pBLOB, 0, pBLOB.Length)
                            fs.Close()

                            Dim smp As New SqlParameter("@photo", SqlDbType.VarBinary, pBLOB.Length, ParameterDirection.Input, False, 0, 0, Nothing, DataRowVersion.Current, pBLOB)
                            cmd.Parameters.Add(smp)
                        Else
                            cmd = New SqlCommand("INSERT INTO lib_add (photo,txt) VALUES (@photo,@txt)", sqlCon)
                        End If
                        cmd.Parameters.AddWithValue("@txt", mat_name)
                        sqlCon.Open()
                        cmd.ExecuteNonQuery()
                        sqlCon.Close()

                    End If

                End If

            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2773")
        Finally
            If sqlCon IsNot Nothing Then sqlCon.Close()
        End Try

    End Sub

    ''' <summary>
    ''' Applies the shared menu colour scheme to both tool strips, then runs the same handler as
    ''' ToolStripButton4 to set up the form before starts is reset to 0.
    ''' </summary>
    Private Sub Form138_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ToolStrip2.Renderer = New ToolStripProfessionalRenderer(mnuColoring)
        ToolStrip4.Renderer = New ToolStripProfessionalRenderer(mnuColoring)
        ToolStripButton4_Click(sender, e)
        starts = 0
    End Sub

    ''' <summary>
    ''' Fills ComboBox1 and ToolStripComboBox1 with the distinct taa06 values. ToolStripComboBox1
    ''' gets a fixed first entry ahead of them. The query sorts by taa06, so equal values are
    ''' adjacent and comparing each value with the previous one (r1_n2) is enough to drop repeats.
    ''' For example, rows A, A, B add A and B.
    ''' </summary>
    Public Sub LOD_CO1()
        ComboBox1.Items.Clear()
        ToolStripComboBox1.Items.Clear()
        ToolStripComboBox1.Items.Add("عرض الكل")

        strSQL17 = "select * from drarador027 order by taa06"
        data_adapter17 = New SqlDataAdapter(strSQL17, CSUD)
        data_set17 = New DataSet
        data_adapter17.Fill(data_set17)
        kk17 = data_set17.Tables(0).Rows.Count - 1
        ' The first row is handled separately to seed r1_n2 before any comparison. An empty table
        ' leaves only the fixed entry.
        For l = 0 To kk17
            data_row17 = data_set17.Tables(0).Rows(l)
            If l = 0 Then
                r1_n1 = data_row17("taa06")
                ComboBox1.Items.Add(r1_n1)
                ToolStripComboBox1.Items.Add(r1_n1)
                r1_n2 = r1_n1
            Else
                r1_n1 = data_row17("taa06")
                If r1_n1 <> r1_n2 Then
                    ComboBox1.Items.Add(r1_n1)
                    ToolStripComboBox1.Items.Add(r1_n1)
                    r1_n2 = r1_n1
                End If
            End If
        Next

    End Sub

    ''' <summary>
    ''' Works the same way as LOD_CO1 but for taa15 and fills only ToolStripComboBox3. It reuses the
    ''' same shared adapter, data set and row fields, so these loaders must not run at the same
    ''' time.
    ''' </summary>
    Public Sub LOD_CO3()
        ToolStripComboBox3.Items.Clear()

        strSQL17 = "select * from drarador027 order by taa15"
        data_adapter17 = New SqlDataAdapter(strSQL17, CSUD)
        data_set17 = New DataSet
        data_adapter17.Fill(data_set17)
        kk17 = data_set17.Tables(0).Rows.Count - 1
        For l = 0 To kk17
            data_row17 = data_set17.Tables(0).Rows(l)
            If l = 0 Then
                r1_n1 = data_row17("taa15")
                ToolStripComboBox3.Items.Add(r1_n1)
                r1_n2 = r1_n1
            Else
                r1_n1 = data_row17("taa15")
                If r1_n1 <> r1_n2 Then
                    ToolStripComboBox3.Items.Add(r1_n1)
                    r1_n2 = r1_n1
                End If
            End If
        Next

    End Sub

    ''' <summary>
    ''' Works the same way as LOD_CO3, but for taa16 into ToolStripComboBox2.
    ''' </summary>
    Public Sub LOD_CO2()
        ToolStripComboBox2.Items.Clear()

        strSQL17 = "select * from drarador027 order by taa16"
        data_adapter17 = New SqlDataAdapter(strSQL17, CSUD)
        data_set17 = New DataSet
        data_adapter17.Fill(data_set17)
        kk17 = data_set17.Tables(0).Rows.Count - 1
        For l = 0 To kk17
            data_row17 = data_set17.Tables(0).Rows(l)
            If l = 0 Then
                r1_n1 = data_row17("taa16")
                ToolStripComboBox2.Items.Add(r1_n1)
                r1_n2 = r1_n1
            Else
                r1_n1 = data_row17("taa16")
                If r1_n1 <> r1_n2 Then
                    ToolStripComboBox2.Items.Add(r1_n1)
                    r1_n2 = r1_n1
                End If
            End If
        Next

    End Sub

    ''' <summary>
    ''' Inserts one row from exactly 100 values with no column list, so t1 to t100 must match the
    ''' table's column order and count. The table name is joined directly into the SQL, while every
    ''' value goes in as a parameter.
    ''' </summary>
    Public Sub insert_record_drarador027(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String, ByVal t5 As String, ByVal t6 As String, ByVal t7 As String, ByVal t8 As String, ByVal t9 As String, ByVal t10 As String, ByVal t11 As String, ByVal t12 As String, ByVal t13 As String, ByVal t14 As String, ByVal t15 As String, ByVal t16 As String, ByVal t17 As String, ByVal t18 As String, ByVal t19 As String, ByVal t20 As String, ByVal t21 As String, ByVal t22 As String, ByVal t23 As String, ByVal t24 As String, ByVal t25 As String, ByVal t26 As String, ByVal t27 As String, ByVal t28 As String, ByVal t29 As String, ByVal t30 As String, ByVal t31 As String, ByVal t32 As String, ByVal t33 As String, ByVal t34 As String, ByVal t35 As String, ByVal t36 As String, ByVal t37 As String, ByVal t38 As String, ByVal t39 As String, ByVal t40 As String, ByVal t41 As String, ByVal t42 As String, ByVal t43 As String, ByVal t44 As String, ByVal t45 As String, ByVal t46 As String, ByVal t47 As String, ByVal t48 As String, ByVal t49 As String, ByVal t50 As String, ByVal t51 As String, ByVal t52 As String, ByVal t53 As String, ByVal t54 As String, ByVal t55 As String, ByVal t56 As String, ByVal t57 As String, ByVal t58 As String, ByVal t59 As String, ByVal t60 As String, ByVal t61 As String, ByVal t62 As String, ByVal t63 As String, ByVal t64 As String, ByVal t65 As String, ByVal t66 As String, ByVal t67 As String, ByVal t68 As String, ByVal t69 As String, ByVal t70 As String, ByVal t71 As String, ByVal t72 As String, ByVal t73 As String, ByVal t74 As String, ByVal t75 As String, ByVal t76 As String, ByVal t77 As String, ByVal t78 As String, ByVal t79 As String, ByVal t80 As String, ByVal t81 As String, ByVal t82 As String, ByVal t83 As String, ByVal t84 As String, ByVal t85 As String, ByVal t86 As String, ByVal t87 As String, ByVal t88 As String, ByVal t89 As String, ByVal t90 As String, ByVal t91 As String, ByVal t92 As String, ByVal t93 As String, ByVal t94 As String, ByVal t95 As String, ByVal t96 As String, ByVal t97 As String, ByVal t98 As String, ByVal t99 As String, ByVal t100 As String)
        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSUD)
        Dim vals() As String = {t1, t2, t3, t4, t5, t6, t7, t8, t9, t10, t11, t12, t13, t14, t15, t16, t17, t18, t19, t20, t21, t22, t23, t24, t25, t26, t27, t28, t29, t30, t31, t32, t33, t34, t35, t36, t37, t38, t39, t40, t41, t42, t43, t44, t45, t46, t47, t48, t49, t50, t51, t52, t53, t54, t55, t56, t57, t58, t59, t60, t61, t62, t63, t64, t65, t66, t67, t68, t69, t70, t71, t72, t73, t74, t75, t76, t77, t78, t79, t80, t81, t82, t83, t84, t85, t86, t87, t88, t89, t90, t91, t92, t93, t94, t95, t96, t97, t98, t99, t100}
        ' Builds "insert into <table> values ( @t1,@t2,...,@t100)". The comma is added only before
        ' the second and later names.
        Dim exec As String = "insert into " & table_name & " values ( "
        For n As Integer = 0 To vals.Length - 1
            If n > 0 Then exec &= ","
            exec &= "@t" & (n + 1)
        Next
        exec &= ")"
        Dim cmd As New SqlCommand(exec, oCmd.Connection)
        For n As Integer = 0 To vals.Length - 1
            ' A Nothing argument is sent as an empty string rather than as a database null.
            cmd.Parameters.AddWithValue("@t" & (n + 1), If(vals(n), ""))
        Next
        Try
            oCmd.Connection.Open()
            cmd.ExecuteNonQuery()

        Catch ex As Exception
            ' Errors are shown and not rethrown, so callers carry on as if the insert succeeded.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4471")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Deletes every row of table_name where column t1 equals t2. The table and column names are
    ''' joined directly into the SQL, and only the value is a parameter; Nothing is sent as an empty
    ''' string. Errors are shown and not rethrown.
    ''' </summary>
    Public Sub delet_record2(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String)
        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSUD)
        Dim exec As String = "delete from " & table_name & " where " & t1 & " = @t2 "
        Dim cmd As New SqlCommand(exec, oCmd.Connection)
        cmd.Parameters.AddWithValue("@t2", If(t2, ""))
        Try
            oCmd.Connection.Open()
            cmd.ExecuteNonQuery()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2775")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Keeps Label10 showing the two trimmed texts joined by a space, so "Ali" and "Hassan" give
    ''' "Ali Hassan". Only this handler also resets the label's background colour.
    ''' </summary>
    Private Sub TextBox7_TextChanged(sender As Object, e As EventArgs) Handles TextBox7.TextChanged
        Label10.Text = TextBox7.Text.Trim & " " & TextBox6.Text.Trim
        Label10.BackColor = Color.WhiteSmoke
    End Sub

    Private Sub TextBox6_TextChanged(sender As Object, e As EventArgs) Handles TextBox6.TextChanged
        Label10.Text = TextBox7.Text.Trim & " " & TextBox6.Text.Trim
    End Sub

    ''' <summary>
    ''' Saves the current card when uaddra is non-zero; a zero value shows a message and stops.
    ''' </summary>
    Private Sub ToolStripButton3_Click(sender As Object, e As EventArgs) Handles ToolStripButton3.Click
        If uaddra = 0 Then
            MsgBox("أنت لا تملك صلاحية حفظ وتعديل بطاقات العناوين ", 10, "تنبيه")
            Exit Sub
        End If

        Label77.Visible = False
        Try
            ' "n" saves a new record, stores its photo, and then resets the form through the
            ' ToolStripButton4 handler. "o" updates the record and its photo. Any other value of
            ' nee does nothing.
            If nee = "n" Then
                save()
                pr_photo()
                ToolStripButton4_Click(sender, e)
            ElseIf nee = "o" Then
                updat()
                pr_photo()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A3135")
        Finally
            Cursor = Cursors.Default
        End Try
    End Sub
End Class
