' Manages address cards in an address-book form: it warns about a name and phone pair already used
' by another card, saves card fields to a local Access file or to SQL Server, deletes cards, lets
' the user pick a card image and prepares a printable address report. Printing runs in a fixed
' order: ToolStripButton6 clears the old caltevik rows for tarkhname, reads a header row from
' hamzatt, inserts one caltevik row per ListView1 line, then r_print_photo refreshes the single
' image row in hamzaphp before Form76 opens. Form-level fields such as data_adapter3, data_set3,
' kk3, chk and oCmd are shared between methods, and each method replaces whatever the previous
' call left in them.
Imports System.Data.SqlClient
Imports Microsoft
Imports System.IO
Imports System.Math
Imports System.Drawing.Printing
Imports System.Drawing.Image
Imports System.Drawing.Font
Imports System.Drawing.Imaging
Imports JbsaPrintDataGridView

Partial Public Class Form138
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Finds other cards in drarador027 whose taa03 and taa08 both equal the given values and lists
    ''' those whose taa65 differs from Label55.Text in ListView2, under a warning in Groupbox3. chk
    ''' ends as 1 if at least one such card was listed and 0 otherwise; ListView2 is cleared only
    ''' when the query returns rows.
    ''' </summary>
    Public Sub check(ByVal nn1 As String, ByVal nn As String, ByVal t1 As String)
        Try
            ' Excluding the card's own serial stops a card being edited from matching itself.
            strSQL3 = "select * from drarador027 where taa03 = @nn1 and taa08 = @nn and serial <> @t1"

            data_adapter3 = New SqlDataAdapter(strSQL3, CSUD)
            ' Nothing is replaced by an empty string so that each parameter always carries a
            ' value.
            data_adapter3.SelectCommand.Parameters.AddWithValue("@nn1", If(nn1, ""))
            data_adapter3.SelectCommand.Parameters.AddWithValue("@nn", If(nn, ""))
            data_adapter3.SelectCommand.Parameters.AddWithValue("@t1", If(t1, ""))
            data_set3 = New DataSet()
            data_adapter3.Fill(data_set3)
            ' kk3 is the last row index, for example 3 rows give 2 and the loop runs 0 to 2; no
            ' rows give -1, which takes the Else branch.
            kk3 = data_set3.Tables(0).Rows.Count - 1
            If kk3 >= 0 Then


                ListView2.Items.Clear()



                ' Resetting chk here means only a conflict found in this call can raise it to 1.
                chk = 0


                For i = 0 To kk3

                    data_row3 = data_set3.Tables(0).Rows(i)

                    ' Rows whose taa65 equals Label55.Text are skipped, so only differing cards
                    ' are shown and counted.
                    If data_row3.Item("taa65") <> Label55.Text Then
                        Groupbox3.Visible = True

                        Groupbox3.BringToFront()
                        Label60.Text = "يرجى التحقق من الاسم ورقم الهاتف لأنه مستخدم "
                        er = data_row3.Item("taa08")
                        eq = data_row3.Item("taa03")
                        eq1 = data_row3.Item("taa65")
                        ' A taa03 value of "0" is shown as an empty cell.
                        If eq = "0" Then eq = ""
                        ' The list columns are, in order, taa65, taa03 and taa08.
                        Item = ListView2.Items.Add(eq1)
                        Item.SubItems.Add(eq)
                        Item.SubItems.Add(er)


                        ' Focus goes to Button13, whose click hides the warning and returns the
                        ' user to TextBox7.
                        Me.Groupbox3.Select()
                        Me.Button13.Select()
                        Me.Button13.Focus()
                        Me.Cursor = Cursors.Default
                        chk = 1


                    End If

                Next
            Else
                chk = 0
            End If

        Catch ex As Exception
            ' If the query throws before chk is reset, chk keeps the value from the previous call.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A3136")
        End Try
    End Sub

#Region " update record خاص بجدول دليل العناوين"

    ''' <summary>
    ''' Writes one row of table_name in Address.mdb, which sits in the application's startup folder,
    ''' through OleDb. Parameters t2 to t65 fill tb1 to tb64, t67 to t76 fill tb66 to tb75, and t66
    ''' is the key matched against tb65, so 74 columns are set and one selects the row.
    ''' </summary>
    Public Sub update_record2(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String, ByVal t5 As String, ByVal t6 As String,
                              ByVal t7 As String, ByVal t8 As String, ByVal t9 As String, ByVal t10 As String, ByVal t11 As String, ByVal t12 As String, ByVal t13 As String,
                              ByVal t14 As String, ByVal t15 As String, ByVal t16 As String, ByVal t17 As String, ByVal t18 As String, ByVal t19 As String, ByVal t20 As String,
                              ByVal t21 As String, ByVal t22 As String, ByVal t23 As String, ByVal t24 As String, ByVal t25 As String, ByVal t26 As String, ByVal t27 As String,
                              ByVal t28 As String, ByVal t29 As String, ByVal t30 As String, ByVal t31 As String, ByVal t32 As String, ByVal t33 As String, ByVal t34 As String,
                              ByVal t35 As String, ByVal t36 As String, ByVal t37 As String, ByVal t38 As String, ByVal t39 As String, ByVal t40 As String, ByVal t41 As String,
                              ByVal t42 As String, ByVal t43 As String, ByVal t44 As String, ByVal t45 As String, ByVal t46 As String, ByVal t47 As String, ByVal t48 As String,
                              ByVal t49 As String, ByVal t50 As String, ByVal t51 As String, ByVal t52 As String, ByVal t53 As String, ByVal t54 As String, ByVal t55 As String,
                              ByVal t56 As String, ByVal t57 As String, ByVal t58 As String, ByVal t59 As String, ByVal t60 As String, ByVal t61 As String, ByVal t62 As String,
                              ByVal t63 As String, ByVal t64 As String, ByVal t65 As String, ByVal t66 As String, ByVal t67 As String, ByVal t68 As String, ByVal t69 As String,
                              ByVal t70 As String, ByVal t71 As String, ByVal t72 As String, ByVal t73 As String, ByVal t74 As String, ByVal t75 As String, ByVal t76 As String)

        Try
            ' The file path is built from Application.StartupPath, so the database must sit next
            ' to the executable.
            Dim connstring As String = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & Application.StartupPath & "\Address.mdb;Jet OLEDB:Database Password=" & "DATABASE_PASSWORD" & ";"
            ' OleDb binds ? placeholders by position only, so the order of the values array below
            ' has to follow this column list exactly.
            Dim lSQL As String = "Update " & table_name & " set tb1 = ?,tb2 = ?,tb3 = ?,tb4 = ?,tb5 = ?,tb6 = ?,tb7 = ?,tb8 = ?,tb9 = ?,tb10 = ?,tb11 = ?,tb12 = ?,tb13 = ?,tb14 = ?,tb15 = ?,tb16 = ?,tb17 = ?,tb18 = ?,tb19 = ?,tb20 = ?,tb21 = ?,tb22 = ?,tb23 = ?,tb24 = ?,tb25 = ?,tb26 = ?,tb27 = ?,tb28 = ?,tb29 = ?,tb30 = ?,tb31 = ?,tb32 = ?,tb33 = ?,tb34 = ?,tb35 = ?,tb36 = ?,tb37 = ?,tb38 = ?,tb39 = ?,tb40 = ?,tb41 = ?,tb42 = ?,tb43 = ?,tb44 = ?,tb45 = ?,tb46 = ?,tb47 = ?,tb48 = ?,tb49 = ?,tb50 = ?,tb51 = ?,tb52 = ?,tb53 = ?,tb54 = ?,tb55 = ?,tb56 = ?,tb57 = ?,tb58 = ?,tb59 = ?,tb60 = ?,tb61 = ?,tb62 = ?,tb63 = ?,tb64 = ?,tb66 = ?,tb67 = ?,tb68 = ?,tb69 = ?,tb70 = ?,tb71 = ?,tb72 = ?,tb73 = ?,tb74 = ?,tb75 = ? where tb65 = ?"
            Dim Con As New System.Data.OleDb.OleDbConnection(connstring)
            Con.Open()
            Dim Cmd As New System.Data.OleDb.OleDbCommand(lSQL, Con)
            ' t66 comes last because it fills the final placeholder, the tb65 key in the where
            ' clause.
            Dim values() As String = {t2, t3, t4, t5, t6, t7, t8, t9, t10, t11, t12, t13, t14, t15, t16, t17, t18, t19, t20, t21,
                                      t22, t23, t24, t25, t26, t27, t28, t29, t30, t31, t32, t33, t34, t35, t36, t37, t38, t39, t40, t41,
                                      t42, t43, t44, t45, t46, t47, t48, t49, t50, t51, t52, t53, t54, t55, t56, t57, t58, t59, t60, t61,
                                      t62, t63, t64, t65, t67, t68, t69, t70, t71, t72, t73, t74, t75, t76, t66}
            ' The "@p" names are only labels; the 75 values are matched to the placeholders by
            ' their order.
            For n As Integer = 0 To values.Length - 1
                Cmd.Parameters.AddWithValue("@p" & n, If(values(n), ""))
            Next
            ' The inner Finally closes the connection even when the update throws; the outer Catch
            ' then reports the error.
            Try
                Cmd.ExecuteNonQuery()
            Finally
                Con.Close()
            End Try

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A3147")

        End Try


    End Sub

#End Region

    ''' <summary>
    ''' Needs a nonzero uaddrd to delete; after the user confirms, the card keyed by idi is removed
    ''' from drarador027 through its taa65 column and the list is rebuilt by lod_view.
    ''' </summary>
    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        Try
            If uaddrd = 0 Then
                MsgBox("أنت لا تملك صلاحية حذف بطاقات العناوين ", MsgBoxStyle.OkOnly + MsgBoxStyle.MsgBoxRight, "تنبيه")

            Else
                Dim result As DialogResult = MessageBox.Show("هل تريد حذف هذه البطاقة ", "تنبيه", MessageBoxButtons.OKCancel, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign)
                If result = DialogResult.OK Then
                    delet_record2("drarador027", "taa65", idi)
                    MsgBox("تم الحذف البطاقة بنجاح ", MsgBoxStyle.OkOnly + MsgBoxStyle.MsgBoxRight, "تنبيه")
                    lod_view()
                    ' If the reload leaves the list empty, no card is selected.
                    If ListView1.Items.Count > 0 Then ListView1.Items(0).Selected = True
                End If
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A3148")
            Exit Sub
        End Try

    End Sub


    ''' <summary>
    ''' Closes the form.
    ''' </summary>
    Private Sub ToolStripButton9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton9.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Lets the user pick a BMP, JPG or GIF image for the card and remembers its path in IM for the
    ''' next dialog.
    ''' </summary>
    Private Sub PictureBox1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox1.Click
        Try

            ' The dialog reopens in the folder of the last chosen image, or at the root of drive C
            ' when none was chosen.
            If IM <> "" Then
                OpenFileDialog1.InitialDirectory = Path.GetDirectoryName(IM)
            Else
                OpenFileDialog1.InitialDirectory = "c:"
            End If

            OpenFileDialog1.FileName = ""
            OpenFileDialog1.Filter = _
                            "Images (*.BMP;*.JPG;*.GIF)|*.BMP;*.JPG;*.GIF|" & _
                            "All files (*.BMP;*.JPG;*.GIF)|*.BMP;*.JPG;*.GIF"
            ' Index 2 selects the second filter entry; both entries accept the same three
            ' extensions.
            OpenFileDialog1.FilterIndex = 2
            OpenFileDialog1.Title = "My Image Browser"


            If OpenFileDialog1.ShowDialog() = DialogResult.OK Then
                ' The new image is assigned before the old one is disposed, so the PictureBox
                ' never holds a disposed image.
                Dim oldImg As System.Drawing.Image = PictureBox1.Image
                ' Image.FromFile keeps the file open for as long as the image object lives.
                PictureBox1.Image = System.Drawing.Image.FromFile(OpenFileDialog1.FileName)
                If oldImg IsNot Nothing Then oldImg.Dispose()
                IM = OpenFileDialog1.FileName
            End If

            ' picok becomes "B" whether or not the dialog was confirmed.
            picok = "B"


        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A3149")
            Exit Sub
        End Try


    End Sub

    ''' <summary>
    ''' Closes the duplicate warning and selects all of TextBox7 so the user can retype the value.
    ''' </summary>
    Private Sub Button13_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button13.Click
        Groupbox3.Visible = False
        TextBox7.Select()
        TextBox7.SelectAll()
    End Sub

    ''' <summary>
    ''' Recomputes TextBox35 from ComboBox2, ComboBox3, the trimmed TextBox34 text and the date in
    ''' DateTimePicker1.
    ''' </summary>
    Private Sub ComboBox3_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBox3.SelectedIndexChanged

        Dim year_cha As Integer
        Dim month_cha As Integer
        Dim day_cha As Integer

        year_cha = DateTimePicker1.Value.Year : month_cha = DateTimePicker1.Value.Month : day_cha = DateTimePicker1.Value.Day
        TextBox35.Text = tr(ComboBox2.Text, ComboBox3.Text, TextBox34.Text.Trim, day_cha, month_cha, year_cha)
    End Sub

    ''' <summary>
    ''' Same calculation as for ComboBox3, so changing any of the three inputs refreshes TextBox35.
    ''' </summary>
    Private Sub ComboBox2_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBox2.SelectedIndexChanged

        Dim year_cha As Integer
        Dim month_cha As Integer
        Dim day_cha As Integer

        year_cha = DateTimePicker1.Value.Year : month_cha = DateTimePicker1.Value.Month : day_cha = DateTimePicker1.Value.Day
        TextBox35.Text = tr(ComboBox2.Text, ComboBox3.Text, TextBox34.Text.Trim, day_cha, month_cha, year_cha)
    End Sub


    ''' <summary>
    ''' Same calculation again, run on every keystroke in TextBox34.
    ''' </summary>
    Private Sub TextBox34_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox34.TextChanged

        Dim year_cha As Integer
        Dim month_cha As Integer
        Dim day_cha As Integer

        year_cha = DateTimePicker1.Value.Year : month_cha = DateTimePicker1.Value.Month : day_cha = DateTimePicker1.Value.Day
        TextBox35.Text = tr(ComboBox2.Text, ComboBox3.Text, TextBox34.Text.Trim, day_cha, month_cha, year_cha)


    End Sub

    ''' <summary>
    ''' Builds an update of columns taa01 to taa100 from t1 to t100 and picks the row by matching
    ''' t101 against the serial column, through SqlClient with named parameters.
    ''' </summary>
    Public Sub update_record1(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String, ByVal t5 As String, ByVal t6 As String,
                              ByVal t7 As String, ByVal t8 As String, ByVal t9 As String, ByVal t10 As String, ByVal t11 As String, ByVal t12 As String, ByVal t13 As String,
                              ByVal t14 As String, ByVal t15 As String, ByVal t16 As String, ByVal t17 As String, ByVal t18 As String, ByVal t19 As String, ByVal t20 As String,
                              ByVal t21 As String, ByVal t22 As String, ByVal t23 As String, ByVal t24 As String, ByVal t25 As String, ByVal t26 As String, ByVal t27 As String,
                              ByVal t28 As String, ByVal t29 As String, ByVal t30 As String, ByVal t31 As String, ByVal t32 As String, ByVal t33 As String, ByVal t34 As String,
                              ByVal t35 As String, ByVal t36 As String, ByVal t37 As String, ByVal t38 As String, ByVal t39 As String, ByVal t40 As String, ByVal t41 As String,
                              ByVal t42 As String, ByVal t43 As String, ByVal t44 As String, ByVal t45 As String, ByVal t46 As String, ByVal t47 As String, ByVal t48 As String,
                              ByVal t49 As String, ByVal t50 As String, ByVal t51 As String, ByVal t52 As String, ByVal t53 As String, ByVal t54 As String, ByVal t55 As String,
                              ByVal t56 As String, ByVal t57 As String, ByVal t58 As String, ByVal t59 As String, ByVal t60 As String, ByVal t61 As String, ByVal t62 As String,
                              ByVal t63 As String, ByVal t64 As String, ByVal t65 As String, ByVal t66 As String, ByVal t67 As String, ByVal t68 As String, ByVal t69 As String,
                              ByVal t70 As String, ByVal t71 As String, ByVal t72 As String, ByVal t73 As String, ByVal t74 As String, ByVal t75 As String, ByVal t76 As String,
                              ByVal t77 As String, ByVal t78 As String, ByVal t79 As String, ByVal t80 As String, ByVal t81 As String, ByVal t82 As String, ByVal t83 As String,
                              ByVal t84 As String, ByVal t85 As String, ByVal t86 As String, ByVal t87 As String, ByVal t88 As String, ByVal t89 As String, ByVal t90 As String,
                              ByVal t91 As String, ByVal t92 As String, ByVal t93 As String, ByVal t94 As String, ByVal t95 As String, ByVal t96 As String, ByVal t97 As String,
                              ByVal t98 As String, ByVal t99 As String, ByVal t100 As String, ByVal t101 As String)

        oCmd = New SqlCommand()
        ' The connection is stored on the shared oCmd, which other methods also overwrite.
        oCmd.Connection = New SqlConnection(CSUD)
        Dim values() As String = {t1, t2, t3, t4, t5, t6, t7, t8, t9, t10, t11, t12, t13, t14, t15, t16, t17, t18, t19, t20,
                                  t21, t22, t23, t24, t25, t26, t27, t28, t29, t30, t31, t32, t33, t34, t35, t36, t37, t38, t39, t40,
                                  t41, t42, t43, t44, t45, t46, t47, t48, t49, t50, t51, t52, t53, t54, t55, t56, t57, t58, t59, t60,
                                  t61, t62, t63, t64, t65, t66, t67, t68, t69, t70, t71, t72, t73, t74, t75, t76, t77, t78, t79, t80,
                                  t81, t82, t83, t84, t85, t86, t87, t88, t89, t90, t91, t92, t93, t94, t95, t96, t97, t98, t99, t100}
        Dim lSQL As String = "update " & table_name & " set "
        ' n.ToString("00") pads the column number, so n = 5 gives taa05 while n = 100 gives
        ' taa100.
        For n As Integer = 1 To values.Length
            If n > 1 Then lSQL &= ", "
            lSQL &= "taa" & n.ToString("00") & " = @p" & n
        Next
        lSQL &= " where serial = @serial"
        Dim Cmd As New SqlCommand(lSQL, oCmd.Connection)
        For n As Integer = 1 To values.Length
            ' values is zero-based, so @p1 takes values(0), which is t1.
            Cmd.Parameters.AddWithValue("@p" & n, If(values(n - 1), ""))
        Next
        Cmd.Parameters.AddWithValue("@serial", If(t101, ""))
        ' Exit Sub in the Catch still runs the Finally, so the connection is always closed once
        ' opened.
        Try
            oCmd.Connection.Open()
            Cmd.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - R1029")
            Exit Sub
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub

    ''' <summary>
    ''' The menu items call the toolbar handlers so both paths share one implementation.
    ''' </summary>
    Private Sub جديدToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles جديدToolStripMenuItem.Click
        ToolStripButton4_Click(sender, e)
    End Sub

    Private Sub حفظToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles حفظToolStripMenuItem.Click
        ToolStripButton3_Click(sender, e)
    End Sub

    Private Sub حذفToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles حذفToolStripMenuItem.Click
        ToolStripButton2_Click(sender, e)
    End Sub

    ''' <summary>
    ''' Each click opens a new, non-modal Form139.
    ''' </summary>
    Private Sub ToolStripButton5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton5.Click
        Dim OBJ As Form139
        OBJ = New Form139
        OBJ.Show()
    End Sub

    ''' <summary>
    ''' The card list is rebuilt whenever a filter combo changes, by selection or by typing.
    ''' </summary>
    Private Sub ToolStripComboBox3_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripComboBox3.SelectedIndexChanged
        lod_view()
    End Sub

    Private Sub ToolStripComboBox3_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripComboBox3.TextChanged
        Try
            lod_view()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A3154")
            Exit Sub
        End Try

    End Sub

    Private Sub ToolStripComboBox2_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripComboBox2.SelectedIndexChanged
        lod_view()
    End Sub


    Private Sub ToolStripComboBox2_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripComboBox2.TextChanged
        Try
            lod_view()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A3154")
            Exit Sub
        End Try
    End Sub

    Private Sub ToolStripTextBox1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripTextBox1.Click

    End Sub

    ''' <summary>
    ''' Prepares the address report: clears earlier caltevik rows for tarkhname, copies a header
    ''' from hamzatt, writes one row per ListView1 line, stores the report image and opens the
    ''' preview.
    ''' </summary>
    Private Sub ToolStripButton6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton6.Click
        Try
            delet_caltevik_n("caltevik", "hamza40", tarkhname)
            Dim n_tarikh, man1 As String
            ' man1 is set to the program name only when bas63 is empty or 0; any other value
            ' leaves it empty.
            If bas63 = "" Then
                man1 = "برنامج ليبرا للمحاسبة"
            ElseIf bas63 = 0 Then
                man1 = "برنامج ليبرا للمحاسبة"
            Else
                man1 = ""
            End If

            n_tarikh = "دليل عناوين"
            ' The header template is looked up by the report title and the current user name.
            query3 = "select * from hamzatt where hamza1 = @hamza1 and hamza15 = @hamza15"

            data_adapter3 = New SqlDataAdapter(query3, CSUD)
            data_adapter3.SelectCommand.Parameters.AddWithValue("@hamza1", n_tarikh)
            data_adapter3.SelectCommand.Parameters.AddWithValue("@hamza15", If(user_name, ""))
            data_set3 = New DataSet()
            data_adapter3.Fill(data_set3)
            kk3 = data_set3.Tables(0).Rows.Count - 1

            Dim t0, t1, t2, t3, t4 As String
            ' Only the first five columns of each ListView1 line are written, as t0 to t4.
            For k As Integer = 0 To ListView1.Items.Count - 1

                t0 = ListView1.Items.Item(k).SubItems(0).Text

                t1 = ListView1.Items.Item(k).SubItems(1).Text
                t2 = ListView1.Items.Item(k).SubItems(2).Text
                t3 = ListView1.Items.Item(k).SubItems(3).Text
                t4 = ListView1.Items.Item(k).SubItems(4).Text

                ' Exactly one template row gives kk3 = 0 and its hamza fields are copied; no rows
                ' or several rows, for example two rows giving kk3 = 1, fall to the blank header
                ' in the Else branch.
                If kk3 = 0 Then
                    data_row = data_set3.Tables(0).Rows(kk3)
                    ' After the table name come 150 values: 50 header fields with tarkhname in
                    ' place of hamza40, then man1, the five list columns and 94 empty strings.
                    Insert_record_caltevik("caltevik", data_row.Item("hamza1"), data_row.Item("hamza2"), data_row.Item("hamza3"), data_row.Item("hamza4"), data_row.Item("hamza5"), data_row.Item("hamza6"), data_row.Item("hamza7"), data_row.Item("hamza8"), data_row.Item("hamza9"), data_row.Item("hamza10"), data_row.Item("hamza11"), data_row.Item("hamza12"),
                             data_row.Item("hamza13"), data_row.Item("hamza14"), data_row.Item("hamza15"), data_row.Item("hamza16"), data_row.Item("hamza17"), data_row.Item("hamza18"), data_row.Item("hamza19"), data_row.Item("hamza20"), data_row.Item("hamza21"), data_row.Item("hamza22"), data_row.Item("hamza23"), data_row.Item("hamza24"), data_row.Item("hamza25"), data_row.Item("hamza26"), data_row.Item("hamza27"), data_row.Item("hamza28"), data_row.Item("hamza29"), data_row.Item("hamza30"), data_row.Item("hamza31"), data_row.Item("hamza32"), data_row.Item("hamza33"), data_row.Item("hamza34"), data_row.Item("hamza35"), data_row.Item("hamza36"), data_row.Item("hamza37"), data_row.Item("hamza38"), data_row.Item("hamza39"), tarkhname, data_row.Item("hamza41"), data_row.Item("hamza42"), data_row.Item("hamza43"),
                             data_row.Item("hamza44"), data_row.Item("hamza45"), data_row.Item("hamza46"), data_row.Item("hamza47"), data_row.Item("hamza48"), data_row.Item("hamza49"), data_row.Item("hamza50"),
                             man1, t0, t1, t2, t3, t4,
                             "", "", "", "", "", "", "", "", "", "",
                             "", "", "", "", "", "", "", "", "", "",
                             "", "", "", "", "", "", "", "", "", "",
                             "", "", "", "", "", "", "", "", "", "",
                             "", "", "", "", "", "", "", "", "", "",
                             "", "", "", "", "", "", "", "", "", "",
                             "", "", "", "", "", "", "", "", "", "",
                             "", "", "", "", "", "", "", "", "", "",
                             "", "", "", "", "", "", "", "", "", "",
                             "", "", "", "")
                Else
                    ' The blank header keeps the same layout: 39 empty strings, tarkhname in
                    ' position 40, ten more, then man1, the five columns and 94 empty strings.
                    Insert_record_caltevik("caltevik",
                             "", "", "", "", "", "", "", "", "", "",
                             "", "", "", "", "", "", "", "", "", "",
                             "", "", "", "", "", "", "", "", "", "",
                             "", "", "", "", "", "", "", "", "",
                             tarkhname,
                             "", "", "", "", "", "", "", "", "", "",
                             man1, t0, t1, t2, t3, t4,
                             "", "", "", "", "", "", "", "", "", "",
                             "", "", "", "", "", "", "", "", "", "",
                             "", "", "", "", "", "", "", "", "", "",
                             "", "", "", "", "", "", "", "", "", "",
                             "", "", "", "", "", "", "", "", "", "",
                             "", "", "", "", "", "", "", "", "", "",
                             "", "", "", "", "", "", "", "", "", "",
                             "", "", "", "", "", "", "", "", "", "",
                             "", "", "", "", "", "", "", "", "", "",
                             "", "", "", "")

                End If
            Next
            ' The report title doubles as the key for the image stored in hamzaphp.
            r_print_photo(n_tarikh)


            ' lode_rep is assigned before Form76 is created and shown.
            lode_rep = "Report227.rdlc"
            Dim obj As Form76 : obj = New Form76 : obj.Text = "معاينة دليل عناوين" : obj.Show()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4689")
            Exit Sub
        End Try
    End Sub
    ''' <summary>
    ''' Replaces the contents of hamzaphp with one image: the photo saved in hamzaph under r_photo
    ''' when exactly one row matches, otherwise wph.jpg from the pp1 folder. The chosen image also
    ''' stays displayed in PictureBox1 afterwards.
    ''' </summary>
    Public Sub r_print_photo(ByVal r_photo As String)

        Try
            delet_hamzaphp("hamzaphp")
            Dim kv As Integer
            strSQL4 = "select * from hamzaph where txt = @txt "
            data_adapter4 = New SqlDataAdapter(strSQL4, CSUD)
            data_adapter4.SelectCommand.Parameters.AddWithValue("@txt", If(r_photo, ""))
            data_set4 = New DataSet()
            data_adapter4.Fill(data_set4)
            kv = data_set4.Tables(0).Rows.Count - 1
            Dim oldImg As System.Drawing.Image = PictureBox1.Image
            ' kv = 0 means exactly one row matched; no match or several matches use the default
            ' file.
            If kv = 0 Then


                Dim array As Byte() = data_set4.Tables(0).Rows(kv)("photo")

                ' ms is kept open because an image made by Image.FromStream needs its stream for
                ' as long as the image is used.
                Dim ms As MemoryStream = New MemoryStream(array) : PictureBox1.Image = System.Drawing.Image.FromStream(ms)

            Else
                PictureBox1.Image = System.Drawing.Image.FromFile(pp1 + "wph.jpg")
            End If
            ' As in PictureBox1_Click, the old image is disposed only after the new one is in
            ' place.
            If oldImg IsNot Nothing Then oldImg.Dispose()

            Dim ms2 As System.IO.MemoryStream = New System.IO.MemoryStream()
            ' Saving in RawFormat keeps the source encoding, so a JPEG is stored as JPEG bytes.
            PictureBox1.Image.Save(ms2, PictureBox1.Image.RawFormat)
            Dim ImgBData As Byte() = ms2.ToArray()
            ms2.Close()
            Dim CS As SqlConnection
            CS = New SqlConnection(CSUD)
            Dim oCmd4 As New SqlCommand
            Dim newSQL As String
            newSQL = "INSERT INTO hamzaphp(Photo)VALUES (@Photo)"
            Dim oParam As SqlParameter
            Dim com As New SqlCommand(newSQL, CS)
            ' The bytes are sent as a SqlDbType.Image parameter.
            oParam = com.Parameters.Add(New SqlParameter("@Photo", SqlDbType.Image))
            oParam.Value = ImgBData
            CS.Open()
            Try
                com.ExecuteNonQuery()
            Finally
                CS.Close()
            End Try
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4691")
            Exit Sub
        End Try
    End Sub
    ''' <summary>
    ''' Deletes every row of table_name. The Open call sits outside the Try, so a connection failure
    ''' reaches the caller, where r_print_photo reports it as A4691.
    ''' </summary>
    Public Sub delet_hamzaphp(ByVal table_name As String)


        Dim lSQL As String

        oCmd = New SqlCommand()
        oCmd.Connection = New SqlConnection(CSUD)
        oCmd.Connection.Open()
        lSQL = "delete from " & table_name
        Dim Cmd As New SqlCommand(lSQL, oCmd.Connection)
        Try
            Cmd.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4620")
            Exit Sub
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub

End Class
