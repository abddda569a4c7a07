' Edits per-user report settings stored in hamzatt, with their pictures in hamzaph and hamzaph1
' and a few shared values in basics2. On load it fills ListBox2 with user names from user_gaid and
' selects the first user and the first report, which loads that row through
' ListBox4_SelectedIndexChanged; ListBox1 loads the same kind of row into Panel2 instead. Each
' load finds the hamzatt row by report name in hamza1 and user name in hamza15, creates a blank
' 150-value row when there is none, and keeps its serial in lode_ser4, which the update methods
' use as their only row filter. The two save buttons write the text boxes back, then
' Process1_Exited hands an image path to pr_photo, which stores each picture as PNG bytes keyed by
' report name. Shared fields such as data_set3, kk3, mat_name, userg and pi1 are overwritten by
' each of these steps, so the last step run decides which row a save touches.
Imports System.Data
Imports System.Data.SqlClient
Imports System
Imports Microsoft.Win32
Imports System.Drawing.Drawing2D
Imports System.IO
Imports System.Drawing.Printing.PrinterSettings
Imports System.Windows.Forms.VisualStyles.VisualStyleElement
Imports System.Security.Permissions
Public Class Form69

    ''' <summary>
    ''' Index of the last row of the most recent data_set3 query (Rows.Count - 1), so -1 means no
    ''' row matched and 0 means exactly one; several methods overwrite it in turn.
    ''' </summary>
    Dim kk3 As Integer
    ''' <summary>
    ''' "#rrggbb" strings for the Label161 and Label14 backgrounds; the colour pickers keep them in
    ''' step with the labels, and the save buttons write them to bas676 and bas677.
    ''' </summary>
    Dim color1, color2 As String
    ''' <summary>
    ''' Passed to ToolStripProfessionalRenderer in Form69_Load, so it acts as the tool strip's
    ''' colour table.
    ''' </summary>
    Dim mnuColoring As New MenuColoring
    ''' <summary>
    ''' Adapters and datasets shared by every query in the form: set 3 serves the hamzatt lookups
    ''' and pr_photo's hamzaph lookups, set 4 the picture loads in the list handlers. pr_photo
    ''' replaces data_set3, so after a save it no longer holds the hamzatt rows.
    ''' </summary>
    Dim data_adapter3, data_adapter4 As SqlDataAdapter
    Dim data_set3, data_set4 As New DataSet
    Dim data_row3, data_row4 As DataRow
    ''' <summary>
    ''' mat_name is the report name currently shown, taken from ListBox4, ListBox1 or Label5; it is
    ''' the hamza1 key in hamzatt and the txt key in hamzaph and hamzaph1.
    ''' </summary>
    Dim query3, query4, mat_name, matkin1 As String
    ''' <summary>
    ''' pi1 holds the picture path for PictureBox1 and PictureBox3 and pi2 the path for the
    ''' PictureBox2 logo; pr_photo only tests whether the path is empty, and the stored image always
    ''' comes from the picture box. userg is the ListBox2 user name written to hamza15.
    ''' </summary>
    Dim pi1, pi2, pi3, pi4, pi5, pi6, pi7, pi8, pi9, pi10, pi11, pi12, pi13, pi14, pi15, pi16, pi17, userg As String
    ''' <summary>
    ''' Holds 4 after ListBox4 last loaded the editor and 1 after ListBox1;
    ''' ListBox2_SelectedIndexChanged uses it to reload the same list for a newly picked user. It
    ''' starts at 4 to match the ListBox4 selection made on load.
    ''' </summary>
    Dim curnt_l As Integer = 4
    ''' <summary>
    ''' lode_ser4 is the serial of the hamzatt row being edited; update_record_hamzat,
    ''' update_record_hamzat1 and update_record_hamzat2 filter on it and nothing else.
    ''' </summary>
    Dim lode_ser1, lode_ser4 As Integer

    ''' <summary>
    ''' Stores the check state as bas733, 2 when checked and 1 when not, both in memory and in every
    ''' basics2 row through update_record15. The handler also runs when
    ''' ListBox4_SelectedIndexChanged sets Checked to False while the box was checked, which writes
    ''' 1.
    ''' </summary>
    Private Sub CheckBox1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox1.CheckedChanged
        Try
            If CheckBox1.Checked = True Then
                bas733 = 2
                update_record15("basics2", "bas733", bas733)
            Else
                bas733 = 1
                update_record15("basics2", "bas733", bas733)
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A5159")
        End Try
    End Sub
    ''' <summary>
    ''' Builds an UPDATE with no WHERE clause, so column t1 becomes t2 in every row of table_name.
    ''' Quotes in t2 are doubled, so O'Neil is written as 'O''Neil'; table_name and t1 go into the
    ''' SQL unchanged and must be plain table and column names. Errors show a message and are not
    ''' passed back to the caller.
    ''' </summary>
    Sub update_record15(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String)
        Try
            oCmd = New SqlCommand
            oCmd.Connection = (New SqlConnection(CSUD))
            Dim stSQLCmd As String
            stSQLCmd = "update " & table_name & " set " & t1 & " = '" & Replace(t2, "'", "''") & "'"
            Dim oSQLCmd As SqlCommand = New SqlCommand(stSQLCmd, oCmd.Connection)

            oCmd.Connection.Open()
            oSQLCmd.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4014")
        Finally
            ' The Finally closes the connection whether the statement ran or failed, so each call
            ' opens and closes its own connection.
            oCmd.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Applies the current editor values to every user in ListBox2, not only the selected one. For
    ''' each user it looks up the row for that report and user, updates it by serial or inserts a
    ''' new one, then stores the pictures once, then the sales-invoice extras and the colours.
    ''' </summary>
    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        Try

            If MessageBox.Show("هل تريد الحفظ بالتأكيد ", "تنبيه", MessageBoxButtons.OKCancel, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign) = Windows.Forms.DialogResult.OK Then

                ' Label5 holds the report name set by the last list load, so the save targets the
                ' report the editor shows, whatever the lists now have selected.
                mat_name = Label5.Text.Trim

                ' The point-of-sale report uses Panel1's four boxes, TextBox1 to TextBox4, mapped
                ' to hamza2 to hamza5; every other report uses the Panel2 fields.
                If mat_name = "فاتورة نقطة بيع" Then
                    For i = 0 To ListBox2.Items.Count - 1
                        userg = ListBox2.Items(i).ToString.Trim
                        query3 = "select * from hamzatt where hamza1 = '" & Replace(mat_name, "'", "''") & "' and hamza15='" & Replace(userg, "'", "''") & "'"
                        data_adapter3 = New SqlDataAdapter(query3, CSUD)
                        data_set3 = New DataSet
                        data_adapter3.Fill(data_set3)
                        ' With two matching rows kk3 is 1, and Rows(1), the last one returned, is
                        ' the row that gets updated; with no match kk3 is -1 and a new row is
                        ' inserted.
                        kk3 = data_set3.Tables(0).Rows.Count - 1
                        If kk3 >= 0 Then
                            data_row3 = data_set3.Tables(0).Rows(kk3)
                            ' lode_ser4 has to be set before update_record_hamzat runs, since that
                            ' serial is the only filter of its UPDATE.
                            lode_ser4 = data_row3("serial")

                            update_record_hamzat("hamzatt", mat_name, TextBox1.Text.Trim, TextBox2.Text.Trim, TextBox3.Text.Trim, TextBox4.Text.Trim, userg)
                        Else
                            ' 150 positional values: report name, the four Panel1 texts for hamza2
                            ' to hamza5, nine blanks, the user name at position 15 (hamza15), then
                            ' 135 blanks for hamza16 to hamza50 and tba1 to tba100.
                            insert_record_hamzat("hamzatt", mat_name, TextBox1.Text.Trim, TextBox2.Text.Trim, TextBox3.Text.Trim, TextBox4.Text.Trim, "", "", "", "", "", "", "", "", "", userg,
                                "", "", "", "", "", "", "", "", "", "", "", "", "", "", "",
                                "", "", "", "", "", "", "", "", "", "", "", "", "", "", "",
                                "", "", "", "", "", "", "", "", "", "", "", "", "", "", "",
                                "", "", "", "", "", "", "", "", "", "", "", "", "", "", "",
                                "", "", "", "", "", "", "", "", "", "", "", "", "", "", "",
                                "", "", "", "", "", "", "", "", "", "", "", "", "", "", "",
                                "", "", "", "", "", "", "", "", "", "", "", "", "", "", "",
                                "", "", "", "", "", "", "", "", "", "", "", "", "", "", "",
                                "", "", "", "", "", "", "", "", "", "", "", "", "", "", "")
                        End If
                    Next
                    ' The logo is stored once, after the loop, because pictures are keyed by
                    ' report name only and so are shared by all users.
                    Process1_Exited(sender, e)

                Else

                    For i = 0 To ListBox2.Items.Count - 1
                        userg = ListBox2.Items(i).ToString.Trim
                        query3 = "select * from hamzatt where hamza1 = '" & Replace(mat_name, "'", "''") & "' and hamza15='" & Replace(userg, "'", "''") & "'"
                        data_adapter3 = New SqlDataAdapter(query3, CSUD)
                        data_set3 = New DataSet
                        data_adapter3.Fill(data_set3)
                        kk3 = data_set3.Tables(0).Rows.Count - 1
                        If kk3 >= 0 Then
                            data_row3 = data_set3.Tables(0).Rows(kk3)
                            lode_ser4 = data_row3("serial")
                            ' Panel2 mapping: TextBox8, 7, 6, 11, 10 and 9 go to hamza2 to hamza7,
                            ' pi1 to hamza8, and TextBox13, 12, 5 and 14 to hamza9 to hamza12; the
                            ' two blanks at positions 13 and 14 are not written by
                            ' update_record_hamzat1.
                            update_record_hamzat1("hamzatt", mat_name, TextBox8.Text.Trim, TextBox7.Text.Trim, TextBox6.Text.Trim, TextBox11.Text.Trim, TextBox10.Text.Trim, TextBox9.Text.Trim, pi1, TextBox13.Text.Trim, TextBox12.Text.Trim, TextBox5.Text.Trim, TextBox14.Text.Trim, "", "", userg)
                        Else
                            ' Same mapping as the update above, with the user name again at
                            ' position 15 and the remaining 135 values blank.
                            insert_record_hamzat("hamzatt", mat_name, TextBox8.Text.Trim, TextBox7.Text.Trim, TextBox6.Text.Trim, TextBox11.Text.Trim, TextBox10.Text.Trim, TextBox9.Text.Trim, pi1, TextBox13.Text.Trim, TextBox12.Text.Trim, TextBox5.Text.Trim, TextBox14.Text.Trim, "", "", userg,
                                "", "", "", "", "", "", "", "", "", "", "", "", "", "", "",
                                "", "", "", "", "", "", "", "", "", "", "", "", "", "", "",
                                "", "", "", "", "", "", "", "", "", "", "", "", "", "", "",
                                "", "", "", "", "", "", "", "", "", "", "", "", "", "", "",
                                "", "", "", "", "", "", "", "", "", "", "", "", "", "", "",
                                "", "", "", "", "", "", "", "", "", "", "", "", "", "", "",
                                "", "", "", "", "", "", "", "", "", "", "", "", "", "", "",
                                "", "", "", "", "", "", "", "", "", "", "", "", "", "", "",
                                "", "", "", "", "", "", "", "", "", "", "", "", "", "", "")
                        End If
                    Next
                    ' Stores PictureBox1 in hamzaph and PictureBox3 in hamzaph1 for this report,
                    ' with pi1 as the path that pr_photo tests.
                    Process1_Exited(sender, e)
                End If

                ' Only for the sales invoice report: TextBox15 and TextBox16 go to bas769 and
                ' bas773. update_record21 has no WHERE clause, so every basics2 row gets them,
                ' whereas ToolStripButton2_Click limits the write to the selected user's row.
                If mat_name = "فاتورة مبيعات" Then
                    bas769 = TextBox15.Text.Trim
                    update_record21("basics2", "bas769", bas769)


                    bas773 = TextBox16.Text.Trim
                    update_record21("basics2", "bas773", bas773)
                End If

                ' The colours are read back from the labels, not from color1 and color2, so the
                ' values saved are the ones on screen even if no picker was opened.
                color1 = Color2Hex(Label161.BackColor)
                color2 = Color2Hex(Label14.BackColor)
                ' Both colours go out in one UPDATE to every basics2 row and are then cached in
                ' bas676 and bas677, which Form69_Load reads the next time the form opens.
                update_record100("basics2", "bas676", color1, "bas677", color2)
                bas676 = color1
                bas677 = color2
                MsgBox("لقد تم الحفظ بنجاح", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A5415")
        End Try


    End Sub

    ''' <summary>
    ''' When the user changes, reloads the report that is on screen for the new user, through
    ''' ListBox4's or ListBox1's handler depending on curnt_l.
    ''' </summary>
    Private Sub ListBox2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListBox2.SelectedIndexChanged
        Try
            ' The trimmed name is the one matched against hamza15 by the handlers called below.
            userg = ListBox2.SelectedItem.ToString.Trim
            ToolStripLabel3.Text = userg

            Dim mid_n, mid_n1 As String

            ' SelectedItem is Nothing when the list has no selection, so ToString throws and the
            ' Catch turns that case into "".
            Try
                mid_n = ListBox4.SelectedItem.ToString.Trim
            Catch ex As Exception
                mid_n = ""
            End Try

            Try
                mid_n1 = ListBox1.SelectedItem.ToString.Trim
            Catch ex As Exception
                mid_n1 = ""
            End Try

            ' Neither report list has a selection yet, as when Form69_Load selects the first user
            ' before any report, so there is nothing to reload.
            If mid_n1 = "" And mid_n = "" Then Exit Sub


            If curnt_l = 4 Then
                ListBox4_SelectedIndexChanged(sender, e)
            Else
                curnt_l = 1
                ListBox1_SelectedIndexChanged(sender, e)
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A5413")
        End Try
    End Sub


    ''' <summary>
    ''' Clears PictureBox3 only and leaves pi1 alone; on the next save pr_photo's hamzaph1 section
    ''' finds the box empty and deletes the stored row when exactly one exists.
    ''' </summary>
    Private Sub Label19_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label19.Click
        PictureBox3.Image = Nothing
        PictureBox3.ImageLocation = ""
    End Sub

    ''' <summary>
    ''' The chosen path goes into pi1, the same field PictureBox1 uses, because pr_photo tests one
    ''' path for both non-point-of-sale pictures; what gets stored is the image itself, re-encoded
    ''' as PNG.
    ''' </summary>
    Private Sub PictureBox3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox3.Click
        Try
            ' FileName is cleared so the dialog opens with no earlier choice; Cancel leaves both
            ' the picture and pi1 unchanged.
            OpenFileDialog3.InitialDirectory = "c:"
            OpenFileDialog3.FileName = ""
            OpenFileDialog3.Filter = "Image Files (JPEG,GIF,BMP,PNG)|*.jpg;*.jpeg;*.gif;*.bmp;*.png"
            OpenFileDialog3.FilterIndex = 2
            If OpenFileDialog3.ShowDialog() = DialogResult.OK Then
                pi1 = OpenFileDialog3.FileName
                PictureBox3.Image = Image.FromFile(OpenFileDialog3.FileName)
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4921")
        End Try
    End Sub

    ''' <summary>
    ''' Clears PictureBox1 but sets pi1 to a non-empty default path, so pr_photo still enters its
    ''' hamzaph branch, finds the box empty and deletes the stored picture when exactly one row
    ''' exists.
    ''' </summary>
    Private Sub Label17_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label17.Click
        PictureBox1.Image = Nothing
        PictureBox1.ImageLocation = ""
        ' Drops the last 14 characters of the running assembly's path and appends wph.jpg; for
        ' C:\App\ABCDEFGHIJ.exe, whose file name is 14 characters long, the result is
        ' C:\App\wph.jpg.
        pi1 = System.Reflection.Assembly.GetExecutingAssembly().Location
        pi1 = pi1.Substring(0, pi1.Length - 14)
        pi1 = pi1 & "wph.jpg"

    End Sub

    ''' <summary>
    ''' Updates the label and both cached hex strings; nothing reaches the database until a save
    ''' button runs, and Cancel leaves everything as it was.
    ''' </summary>
    Private Sub Label161_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label161.Click
        Try
            If ColorDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
                Label161.BackColor = ColorDialog1.Color
                color1 = Color2Hex(ColorDialog1.Color)
                color2 = Color2Hex(Label14.BackColor)
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A5056")
        End Try
    End Sub

    ''' <summary>
    ''' Works like Label161_Click for the second colour; color1 is read again from Label161 so the
    ''' pair stays in step.
    ''' </summary>
    Private Sub Label14_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label14.Click
        Try
            If ColorDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
                Label14.BackColor = ColorDialog1.Color
                color1 = Color2Hex(Label161.BackColor)
                color2 = Color2Hex(ColorDialog1.Color)
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A5055")
        End Try
    End Sub

    ''' <summary>
    ''' ToArgb packs alpha, red, green and blue into one Int32, ToString("x") writes it in
    ''' lower-case hex and Substring(2) removes the two alpha digits. For opaque cornflower blue,
    ''' FF6495ED becomes "ff6495ed", then "6495ed", and the result is "#6495ed", a form that
    ''' ColorTranslator.FromHtml accepts in Form69_Load.
    ''' </summary>
    Function Color2Hex(ByVal mycolor As Color) As String

        Return "#" & mycolor.ToArgb().ToString("x").Substring(2)

    End Function

    ''' <summary>
    ''' Clears the point-of-sale logo and resets pi2 to the wph.jpg path beside the assembly, so the
    ''' next save deletes the stored logo when one row exists.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        PictureBox2.Image = Nothing
        pi2 = System.Reflection.Assembly.GetExecutingAssembly().Location
        pi2 = pi2.Substring(0, pi2.Length - 14)
        pi2 = pi2 & "wph.jpg"
    End Sub

    ''' <summary>
    ''' Picks the point-of-sale logo; the path goes into pi2, and pr_photo's insert branch needs
    ''' that path to be non-empty.
    ''' </summary>
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        Try
            OpenFileDialog3.InitialDirectory = "c:"
            OpenFileDialog3.FileName = ""
            OpenFileDialog3.Filter = "Image Files (JPEG,GIF,BMP,PNG)|*.jpg;*.jpeg;*.gif;*.bmp;*.png"
            OpenFileDialog3.FilterIndex = 2
            If OpenFileDialog3.ShowDialog() = DialogResult.OK Then
                pi2 = OpenFileDialog3.FileName
                PictureBox2.Image = Image.FromFile(OpenFileDialog3.FileName)
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4922")
        End Try

    End Sub

    ''' <summary>
    ''' Applies the saved colours, fills the user list, selects the first user and the first report,
    ''' then makes sure hamzatt exists.
    ''' </summary>
    Private Sub Form69_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            color1 = bas676
            color2 = bas677
            ' Empty values and the plain "6495ed" without a leading '#' fall back to the default
            ' colour; values written by Color2Hex carry the '#' and take the Else branch.
            If color1 = "" Or color2 = "" Or color1 = "6495ed" Or color2 = "6495ed" Then
                Label161.BackColor = System.Drawing.ColorTranslator.FromHtml("#6495ed")
                Label14.BackColor = System.Drawing.ColorTranslator.FromHtml("#6495ed")
                color1 = "#6495ed"
                color2 = "#6495ed"
            Else
                Label161.BackColor = System.Drawing.ColorTranslator.FromHtml(color1)
                Label14.BackColor = System.Drawing.ColorTranslator.FromHtml(color2)
            End If

            ' Professional renderer using mnuColoring as its colour table, so the tool strip draws
            ' in those colours.
            ToolStrip1.Renderer = New ToolStripProfessionalRenderer(mnuColoring)

            ListBox2.Items.Clear()

            Dim desc2 As String

            ' Users are listed in uname order; each becomes a ListBox2 entry and the value later
            ' stored in hamza15.
            strSQL2 = "select * from user_gaid order by uname"

            data_adapter2 = New SqlDataAdapter(strSQL2, CSUD)
            data_set2 = New DataSet
            data_adapter2.Fill(data_set2)
            kk2 = data_set2.Tables(0).Rows.Count - 1
            desc2 = "0"

            ' desc2 is the string "0", converted to 0 for the loop start; with no users kk2 is -1
            ' and the loop body never runs.
            For i = desc2 To kk2
                data_row2 = data_set2.Tables(0).Rows(i)
                ListBox2.Items.Add(data_row2("uname"))

            Next
            ' Each SetSelected raises its list's SelectedIndexChanged handler: the ListBox2
            ' handler exits because no report is selected yet, and the ListBox4 handler loads the
            ' first report for the first user. With no users SetSelected(0) throws, the outer
            ' Catch shows the message and the table check below is skipped.
            ListBox2.SetSelected(0, True)
            ListBox4.SetSelected(0, True)
            ' Any failure of this query is treated as a missing hamzatt table, and insert_table67
            ' creates it. Because this check runs after the ListBox4 selection above, on a
            ' database without the table that first load fails with its own message before the
            ' table is made.
            Try
                query3 = "select * from hamzatt "
                data_adapter3 = New SqlDataAdapter(query3, CSUD)
                data_set3 = New DataSet
                data_adapter3.Fill(data_set3)
                kk3 = data_set3.Tables(0).Rows.Count - 1
            Catch ex As Exception
                insert_table67("hamzatt")
            End Try


        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A5063")
        End Try

    End Sub
    ''' <summary>
    ''' Creates table_name with an identity serial primary key followed by 150 varchar columns,
    ''' hamza1 to hamza50 and tba1 to tba100, all 1200 wide except hamza5 at 3000.
    ''' insert_record_hamzat depends on this exact count and order, since it inserts positional
    ''' values with no column list.
    ''' </summary>
    Sub insert_table67(ByVal table_name As String)
        oCmd = New SqlCommand
        oCmd.Connection = (New SqlConnection(CSUD))
        Dim oSQLCmd As SqlCommand = New SqlCommand("", oCmd.Connection)
        Dim stSQLCmd As String
        Try
            oCmd.Connection.Open()
            oSQLCmd.CommandText = "create table " & table_name & "(serial int not null Identity (1,1) primary key, " & _
            "hamza1 varchar (1200) , hamza2 varchar (1200), hamza3 varchar (1200) ," & _
            "hamza4 varchar (1200),hamza5 varchar (3000) ,hamza6 varchar (1200) ,hamza7 varchar (1200),hamza8 varchar (1200) ,hamza9 varchar (1200) ,hamza10 varchar (1200) " & _
       " ,hamza11 varchar (1200),hamza12 varchar (1200) ,hamza13 varchar (1200) ,hamza14 varchar (1200) ,hamza15 varchar (1200) ,hamza16 varchar (1200)," & _
       "hamza17 varchar (1200),hamza18 varchar (1200) ,hamza19 varchar (1200) ,hamza20 varchar (1200) ,hamza21 varchar (1200) ,hamza22 varchar (1200) ,hamza23 varchar (1200) ," & _
       "hamza24 varchar (1200) ,hamza25 varchar (1200) ,hamza26 varchar (1200) ,hamza27 varchar (1200) ,hamza28 varchar (1200) ,hamza29 varchar (1200),hamza30 varchar (1200) ,hamza31 varchar (1200) ," & _
       "hamza32 varchar (1200),hamza33 varchar (1200) ,hamza34 varchar (1200) ,hamza35 varchar (1200) ,hamza36 varchar (1200) ,hamza37 varchar (1200) ,hamza38 varchar (1200) ,hamza39 varchar (1200) ," & _
            "hamza40 varchar (1200),hamza41 varchar (1200),hamza42 varchar (1200),hamza43 varchar (1200),hamza44 varchar (1200),hamza45 varchar (1200),hamza46 varchar (1200),hamza47 varchar (1200),hamza48 varchar (1200),hamza49 varchar (1200),hamza50 varchar (1200)," & _
                        "tba1 varchar (1200),tba2 varchar (1200),tba3 varchar (1200),tba4 varchar (1200),tba5 varchar (1200),tba6 varchar (1200),tba7 varchar (1200),tba8 varchar (1200),tba9 varchar (1200),tba10 varchar (1200),tba11 varchar (1200),tba12 varchar (1200),tba13 varchar (1200),tba14 varchar (1200),tba15 varchar (1200),tba16 varchar (1200),tba17 varchar (1200),tba18 varchar (1200),tba19 varchar (1200),tba20 varchar (1200),tba21 varchar (1200),tba22 varchar (1200),tba23 varchar (1200),tba24 varchar (1200),tba25 varchar (1200),tba26 varchar (1200),tba27 varchar (1200),tba28 varchar (1200),tba29 varchar (1200),tba30 varchar (1200),tba31 varchar (1200),tba32 varchar (1200),tba33 varchar (1200),tba34 varchar (1200),tba35 varchar (1200),tba36 varchar (1200),tba37 varchar (1200),tba38 varchar (1200),tba39 varchar (1200),tba40 varchar (1200),tba41 varchar (1200),tba42 varchar (1200),tba43 varchar (1200),tba44 varchar (1200),tba45 varchar (1200),tba46 varchar (1200),tba47 varchar (1200),tba48 varchar (1200),tba49 varchar (1200),tba50 varchar (1200),tba51 varchar (1200),tba52 varchar (1200),tba53 varchar (1200),tba54 varchar (1200),tba55 varchar (1200),tba56 varchar (1200),tba57 varchar (1200),tba58 varchar (1200),tba59 varchar (1200),tba60 varchar (1200),tba61 varchar (1200),tba62 varchar (1200),tba63 varchar (1200),tba64 varchar (1200),tba65 varchar (1200),tba66 varchar (1200),tba67 varchar (1200),tba68 varchar (1200),tba69 varchar (1200),tba70 varchar (1200),tba71 varchar (1200),tba72 varchar (1200),tba73 varchar (1200),tba74 varchar (1200),tba75 varchar (1200),tba76 varchar (1200),tba77 varchar (1200),tba78 varchar (1200),tba79 varchar (1200),tba80 varchar (1200),tba81 varchar (1200),tba82 varchar (1200),tba83 varchar (1200),tba84 varchar (1200),tba85 varchar (1200),tba86 varchar (1200),tba87 varchar (1200),tba88 varchar (1200),tba89 varchar (1200),tba90 varchar (1200),tba91 varchar (1200),tba92 varchar (1200),tba93 varchar (1200),tba94 varchar (1200),tba95 varchar (1200),tba96 varchar (1200),tba97 varchar (1200),tba98 varchar (1200),tba99 varchar (1200),tba100 varchar (1200))"
            ' If the table already exists the statement fails; the error is shown as a message and
            ' not passed on.
            oSQLCmd.ExecuteNonQuery()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1206")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Saves the editor for the selected user only. A match in the lookup sets lode_ser4 to the
    ''' serial of the last matching row; with no match lode_ser4 keeps whatever the previous load
    ''' set.
    ''' </summary>
    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        ' saving
        Try

            If MessageBox.Show("هل تريد الحفظ بالتأكيد ", "تنبيه", MessageBoxButtons.OKCancel, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign) = Windows.Forms.DialogResult.OK Then

                mat_name = Label5.Text.Trim
                userg = ListBox2.SelectedItem.ToString.Trim
                ' mat_name and userg are bound as parameters here, so quotes in them need no
                ' doubling.
                query3 = "select * from hamzatt where hamza1 = @name and hamza15 = @user"
                data_adapter3 = New SqlDataAdapter(query3, CSUD)
                data_adapter3.SelectCommand.Parameters.AddWithValue("@name", mat_name)
                data_adapter3.SelectCommand.Parameters.AddWithValue("@user", userg)
                data_set3 = New DataSet
                data_adapter3.Fill(data_set3)
                kk3 = data_set3.Tables(0).Rows.Count - 1
                If kk3 >= 0 Then
                    lode_ser4 = data_set3.Tables(0).Rows(kk3)("serial")
                End If
                ' Point-of-sale rows get the four Panel1 texts; other reports get the Panel2
                ' fields with pi1 in hamza8. Both branches then store the pictures through
                ' Process1_Exited.
                If mat_name = "فاتورة نقطة بيع" Then
                    update_record_hamzat("hamzatt", mat_name, TextBox1.Text.Trim, TextBox2.Text.Trim, TextBox3.Text.Trim, TextBox4.Text.Trim, userg)
                    Process1_Exited(sender, e)
                Else
                    ' The target row is the one that lode_ser4 holds after the lookup above.
                    update_record_hamzat2("hamzatt", mat_name, TextBox8.Text.Trim, TextBox7.Text.Trim, TextBox6.Text.Trim, TextBox11.Text.Trim, TextBox10.Text.Trim, TextBox9.Text.Trim, pi1, TextBox13.Text.Trim, TextBox12.Text.Trim, TextBox5.Text.Trim, TextBox14.Text.Trim, "", "", userg)
                    Process1_Exited(sender, e)
                End If

                ' For the sales invoice report, bas769 and bas773 are written only to basics2 rows
                ' whose uname equals the selected user, while the values held in memory change for
                ' the whole session.
                If mat_name = "فاتورة مبيعات" Then
                    bas769 = TextBox15.Text.Trim
                    update_record20("basics2", "bas769", bas769, "uname", userg)

                    bas773 = TextBox16.Text.Trim
                    update_record20("basics2", "bas773", bas773, "uname", userg)
                End If

                ' The colours are saved to every basics2 row, as in ToolStripButton1_Click.
                color1 = Color2Hex(Label161.BackColor)
                color2 = Color2Hex(Label14.BackColor)
                update_record100("basics2", "bas676", color1, "bas677", color2)
                bas676 = color1
                bas677 = color2
                MsgBox("لقد تم الحفظ بنجاح", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4274")
        End Try

    End Sub

    ''' <summary>
    ''' Runs UPDATE table_name SET t1 = t2 WHERE t3 = t4, with quotes doubled in both values and the
    ''' names inserted as given; when no row matches, the statement changes nothing and raises no
    ''' error.
    ''' </summary>
    Sub update_record20(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String)
        oCmd = New SqlCommand
        oCmd.Connection = (New SqlConnection(CSUD))
        Dim stSQLCmd As String
        stSQLCmd = "update " & table_name & " set " & t1 & " = '" & Replace(t2, "'", "''") & "' where " & t3 & " = '" & Replace(t4, "'", "''") & "'"
        Dim oSQLCmd As SqlCommand = New SqlCommand(stSQLCmd, oCmd.Connection)
        Try
            oCmd.Connection.Open()
            oSQLCmd.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A5438")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Sets column t1 in every row of table_name, like update_record15; here the connection and
    ''' command are built before the Try, so a failure at that point reaches the caller's Catch
    ''' instead of this method's message.
    ''' </summary>
    Sub update_record21(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String)
        oCmd = New SqlCommand
        oCmd.Connection = (New SqlConnection(CSUD))
        Dim stSQLCmd As String
        stSQLCmd = "update " & table_name & " set " & t1 & " = '" & Replace(t2, "'", "''") & "'"
        Dim oSQLCmd As SqlCommand = New SqlCommand(stSQLCmd, oCmd.Connection)
        Try
            oCmd.Connection.Open()
            oSQLCmd.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A5439")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Runs when Process1 exits and is also called directly after each save; it reads the report
    ''' name again from Label5 and passes pi2 for the point-of-sale logo or pi1 for other reports to
    ''' pr_photo.
    ''' </summary>
    Private Sub Process1_Exited(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Process1.Exited
        mat_name = Label5.Text.Trim
        If mat_name = "فاتورة نقطة بيع" Then
            pr_photo(pi2, mat_name)
        Else
            pr_photo(pi1, mat_name)
        End If

    End Sub
    ''' <summary>
    ''' Sets two columns in one UPDATE with no WHERE clause, so every row of table_name gets both
    ''' values; the saves use it for the colour pair bas676 and bas677.
    ''' </summary>
    Sub update_record100(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String)

        oCmd = New SqlCommand
        oCmd.Connection = (New SqlConnection(CSUD))
        Dim stSQLCmd As String
        stSQLCmd = "update " & table_name & " set " & t1 & " = '" & Replace(t2, "'", "''") & "' ," & t3 & " = '" & Replace(t4, "'", "''") & "'"
        Dim oSQLCmd As SqlCommand = New SqlCommand(stSQLCmd, oCmd.Connection)
        Try
            oCmd.Connection.Open()
            oSQLCmd.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A5062")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' t1 is only tested for being empty; the image data always comes from the picture boxes and is
    ''' stored as PNG bytes in the photo column of the row whose txt equals the report name t2.
    ''' Exactly one matching row leads to an update or a delete; zero rows or several lead to an
    ''' insert.
    ''' </summary>
    Sub pr_photo(ByVal t1 As String, ByVal t2 As String)


        Try
            If t2 = "فاتورة نقطة بيع" Then
                ' kk3 = 0 means exactly one hamzaph row holds the logo; -1 (no row) and 1 or more
                ' (several rows) both take the insert branch, which adds another row.
                query3 = "select * from hamzaph where txt = '" & Replace(t2, "'", "''") & "'"
                data_adapter3 = New SqlDataAdapter(query3, CSUD)
                data_set3 = New DataSet
                data_adapter3.Fill(data_set3)
                kk3 = data_set3.Tables(0).Rows.Count - 1
                If kk3 = 0 Then
                    If PictureBox2.Image Is Nothing Then
                        ' An empty PictureBox2 removes the stored logo row instead of storing an
                        ' empty image.
                        delet_record1("hamzaph", "txt", t2)
                    Else
                        Dim conn As SqlConnection = Nothing
                        Dim oStream As New MemoryStream
                        ' Re-encoding to PNG in memory produces the stored bytes whatever format
                        ' the picked file had.
                        PictureBox2.Image.Save(oStream, System.Drawing.Imaging.ImageFormat.Png)
                        Dim content As Byte() = oStream.ToArray()
                        conn = New SqlConnection(CSUD)
                        Dim cmd As SqlCommand = New SqlCommand("UPDATE hamzaph SET photo = @Image WHERE txt = '" & Replace(t2, "'", "''") & "'", conn)
                        ' The bytes go in as an Image-typed parameter sized to the array, while
                        ' txt is quoted into the SQL text.
                        Dim param As SqlParameter = New SqlParameter("@Image", SqlDbType.Image, content.Length)
                        param.Value = content
                        cmd.Parameters.Add(param)
                        conn.Open()
                        cmd.ExecuteNonQuery()
                        conn.Close()
                    End If
                Else
                    ' In VB, comparing a String to Nothing with = is true for both Nothing and "".
                    ' An empty path therefore skips this insert as well, and so does an empty
                    ' PictureBox2.
                    If Not t1 = Nothing AndAlso Not PictureBox2.Image Is Nothing Then
                        Dim conn As SqlConnection = Nothing
                        Dim oStream As New MemoryStream
                        If Not PictureBox2.Image Is Nothing Then
                            PictureBox2.Image.Save(oStream, System.Drawing.Imaging.ImageFormat.Png)

                        End If

                        Dim content As Byte() = oStream.ToArray()
                        conn = New SqlConnection(CSUD)
                        Dim cmd As SqlCommand = New SqlCommand("INSERT INTO hamzaph (photo,txt) VALUES ( @Image,'" & Replace(t2, "'", "''") & "')", conn)
                        Dim param As SqlParameter = New SqlParameter("@Image", SqlDbType.Image, content.Length)
                        param.Value = content
                        cmd.Parameters.Add(param)
                        conn.Open()
                        cmd.ExecuteNonQuery()
                        conn.Close()
                    End If

                End If

            Else
                ' Other reports: the same lookup for PictureBox1 in hamzaph, then a separate
                ' section for PictureBox3 in hamzaph1.
                query3 = "select * from hamzaph where txt = '" & Replace(t2, "'", "''") & "'"
                data_adapter3 = New SqlDataAdapter(query3, CSUD)
                data_set3 = New DataSet
                data_adapter3.Fill(data_set3)
                kk3 = data_set3.Tables(0).Rows.Count - 1
                If kk3 = 0 Then
                    ' The path test applies only to this hamzaph part; the hamzaph1 section below
                    ' runs whatever pi1 holds.
                    If Not t1 = Nothing Then
                        Try
                            Dim conn As SqlConnection = Nothing
                            Dim oStream As New MemoryStream
                            If PictureBox1.Image Is Nothing Then
                                ' After the delete, execution continues to the UPDATE below with
                                ' an empty byte array; the row is already gone, so that UPDATE
                                ' matches nothing.
                                delet_record1("hamzaph", "txt", t2)
                            Else
                                PictureBox1.Image.Save(oStream, System.Drawing.Imaging.ImageFormat.Png)
                            End If

                            Dim content As Byte() = oStream.ToArray()
                            conn = New SqlConnection(CSUD)
                            Dim cmd As SqlCommand = New SqlCommand("UPDATE hamzaph SET photo = @Image WHERE txt = '" & Replace(t2, "'", "''") & "'", conn)
                            Dim param As SqlParameter = New SqlParameter("@Image", SqlDbType.Image, content.Length)
                            param.Value = content
                            cmd.Parameters.Add(param)
                            conn.Open()
                            cmd.ExecuteNonQuery()
                            conn.Close()
                        Catch ex As Exception
                            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A5185")
                        End Try

                    End If

                Else
                    ' With no row or several rows, a non-empty picture is inserted as a new row;
                    ' this inner Catch keeps an error here from stopping the hamzaph1 section.
                    If Not t1 = Nothing Then
                        Try
                            Dim conn As SqlConnection = Nothing
                            Dim oStream As New MemoryStream
                            If PictureBox1.Image Is Nothing Then
                                ' Exit Try skips the insert below, and the hamzaph1 section
                                ' still runs in this case.
                                Exit Try
                            Else
                                PictureBox1.Image.Save(oStream, System.Drawing.Imaging.ImageFormat.Png)
                            End If

                            Dim content As Byte() = oStream.ToArray()
                            conn = New SqlConnection(CSUD)
                            Dim cmd As SqlCommand = New SqlCommand("INSERT INTO hamzaph (photo,txt ) VALUES ( @Image,'" & Replace(t2, "'", "''") & "')", conn)
                            Dim param As SqlParameter = New SqlParameter("@Image", SqlDbType.Image, content.Length)
                            param.Value = content
                            cmd.Parameters.Add(param)
                            conn.Open()
                            cmd.ExecuteNonQuery()
                            conn.Close()
                        Catch ex As Exception
                            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A5181")
                        End Try

                    End If

                End If

                '  photo 2
                query3 = "select * from hamzaph1 where txt = '" & Replace(t2, "'", "''") & "'"
                ' hamzaph1 holds the second picture, from PictureBox3, keyed by the same report
                ' name; no path test applies to it.
                data_adapter3 = New SqlDataAdapter(query3, CSUD)
                data_set3 = New DataSet
                data_adapter3.Fill(data_set3)
                kk3 = data_set3.Tables(0).Rows.Count - 1
                ' With exactly one row, an empty PictureBox3 deletes it and the UPDATE that
                ' follows matches nothing; otherwise that row's photo is replaced.
                If kk3 = 0 Then
                    Try
                        Dim conn As SqlConnection = Nothing
                        Dim oStream As New MemoryStream
                        If PictureBox3.Image Is Nothing Then
                            delet_record1("hamzaph1", "txt", t2)
                        Else
                            PictureBox3.Image.Save(oStream, System.Drawing.Imaging.ImageFormat.Png)
                        End If

                        Dim content As Byte() = oStream.ToArray()
                        conn = New SqlConnection(CSUD)
                        Dim cmd As SqlCommand = New SqlCommand("UPDATE hamzaph1 SET photo = @Image WHERE txt = '" & Replace(t2, "'", "''") & "'", conn)
                        Dim param As SqlParameter = New SqlParameter("@Image", SqlDbType.Image, content.Length)
                        param.Value = content
                        cmd.Parameters.Add(param)
                        conn.Open()
                        cmd.ExecuteNonQuery()
                        conn.Close()
                    Catch ex As Exception
                        MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A5184")
                    End Try

                ElseIf Not PictureBox3.Image Is Nothing Then
                    Try
                        Dim conn As SqlConnection = Nothing
                        Dim oStream As New MemoryStream
                        ' When PictureBox3 is empty, no row is inserted.
                        If Not PictureBox3.Image Is Nothing Then
                            PictureBox3.Image.Save(oStream, System.Drawing.Imaging.ImageFormat.Png)
                        End If

                        Dim content As Byte() = oStream.ToArray()
                        conn = New SqlConnection(CSUD)
                        Dim cmd As SqlCommand = New SqlCommand("INSERT INTO hamzaph1 (photo,txt ) VALUES ( @Image,'" & Replace(t2, "'", "''") & "')", conn)
                        Dim param As SqlParameter = New SqlParameter("@Image", SqlDbType.Image, content.Length)
                        param.Value = content
                        cmd.Parameters.Add(param)
                        conn.Open()
                        cmd.ExecuteNonQuery()


                        conn.Close()
                    Catch ex As Exception
                        MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A5182")
                    End Try

                End If

            End If
        Catch ex As Exception
            ' Errors outside the inner Try blocks, such as a failed lookup query, end pr_photo
            ' with this message, and the picture sections after that point do not run.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2106")
        End Try
    End Sub
    ''' <summary>
    ''' Deletes every row of table_name whose column t1 equals t2 after quote doubling; with t1 =
    ''' "serial" and a numeric t2, SQL Server converts the quoted value for the int comparison.
    ''' </summary>
    Sub delet_record1(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String)
        oCmd = New SqlCommand
        oCmd.Connection = (New SqlConnection(CSUD))
        Dim stSQLCmd As String
        stSQLCmd = "delete from " & table_name & " where " & t1 & " = '" & Replace(t2, "'", "''") & "' "
        Dim oSQLCmd As SqlCommand = New SqlCommand(stSQLCmd, oCmd.Connection)


        Try
            oCmd.Connection.Open()
            oSQLCmd.ExecuteNonQuery()
        Catch ex As Exception

            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A5157")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Loads the selected report for the selected user into Panel2 and shows the report-title box
    ''' (TextBox14 with Label6); when the pair has no row, an empty row is created first.
    ''' </summary>
    Private Sub ListBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListBox1.SelectedIndexChanged
        Try
            curnt_l = 1
            userg = ListBox2.SelectedItem.ToString.Trim
            TextBox14.Visible = True
            Label6.Text = "عنوان التقرير"
            Label6.Visible = True

            mat_name = ListBox1.SelectedItem.ToString.Trim
            query3 = "select * from hamzatt where hamza1 = '" & Replace(mat_name, "'", "''") & "' and hamza15='" & Replace(userg, "'", "''") & "'"
            data_adapter3 = New SqlDataAdapter(query3, CSUD)
            data_set3 = New DataSet
            data_adapter3.Fill(data_set3)
            kk3 = data_set3.Tables(0).Rows.Count - 1
            ' With duplicate rows, the last one returned is shown and becomes lode_ser4; unlike
            ' ListBox4's handler, nothing is deleted here.
            If kk3 >= 0 Then
                data_row3 = data_set3.Tables(0).Rows(kk3)
                lode_ser4 = data_row3("serial")
                Label5.Text = data_row3("hamza1")

                ' Columns are read straight into the boxes; rows inserted through
                ' insert_record_hamzat carry a string in each column.
                TextBox8.Text = data_row3("hamza2")
                TextBox7.Text = data_row3("hamza3")
                TextBox6.Text = data_row3("hamza4")
                TextBox11.Text = data_row3("hamza5")
                TextBox10.Text = data_row3("hamza6")
                TextBox9.Text = data_row3("hamza7")

                TextBox13.Text = data_row3("hamza9")
                TextBox12.Text = data_row3("hamza10")
                TextBox5.Text = data_row3("hamza11")
                ' A blank stored title falls back to the report name, so an empty hamza12 shows
                ' mat_name in TextBox14.
                If data_row3("hamza12") = "" Then
                    TextBox14.Text = mat_name
                Else
                    TextBox14.Text = data_row3("hamza12")
                End If

            Else
                ' Creates the blank row for this report and user: report name first, user name at
                ' position 15, everything else empty.
                insert_record_hamzat("hamzatt", mat_name, "", "", "", "", "", "", "", "", "", "", "", "", "", userg,
                    "", "", "", "", "", "", "", "", "", "", "", "", "", "", "",
                    "", "", "", "", "", "", "", "", "", "", "", "", "", "", "",
                    "", "", "", "", "", "", "", "", "", "", "", "", "", "", "",
                    "", "", "", "", "", "", "", "", "", "", "", "", "", "", "",
                    "", "", "", "", "", "", "", "", "", "", "", "", "", "", "",
                    "", "", "", "", "", "", "", "", "", "", "", "", "", "", "",
                    "", "", "", "", "", "", "", "", "", "", "", "", "", "", "",
                    "", "", "", "", "", "", "", "", "", "", "", "", "", "", "",
                    "", "", "", "", "", "", "", "", "", "", "", "", "", "", "")
                ' Fill runs the same SELECT again into data_set3, whose table was empty after the
                ' first Fill, so Rows(0) is the new row and its identity serial becomes lode_ser4.
                ' If the insert failed, Rows(0) throws and the outer Catch shows the message.
                data_adapter3.Fill(data_set3)
                lode_ser4 = data_set3.Tables(0).Rows(0)("serial")


                Label5.Text = mat_name
                TextBox8.Text = ""
                TextBox7.Text = ""
                TextBox6.Text = ""
                TextBox11.Text = ""
                TextBox10.Text = ""
                TextBox9.Text = ""
                TextBox13.Text = ""
                TextBox12.Text = ""
                TextBox5.Text = ""
                TextBox14.Text = mat_name

            End If
            ' The first picture is shown only when exactly one hamzaph row matches; otherwise the
            ' box is cleared and pi1 is reset to the default path beside the assembly.
            query4 = "select * from hamzaph where txt = '" & Replace(mat_name, "'", "''") & "' "
            data_adapter4 = New SqlDataAdapter(query4, CSUD)
            data_set4 = New DataSet
            data_adapter4.Fill(data_set4)
            Dim kk4 As Integer = data_set4.Tables(0).Rows.Count - 1
            If kk4 = 0 Then
                Dim data1() As Byte = CType(data_set4.Tables(0).Rows(kk4)("photo"), Byte())
                Dim stream As New MemoryStream(data1)
                PictureBox1.Image = Image.FromStream(stream)
            Else
                PictureBox1.Image = Nothing
                pi1 = System.Reflection.Assembly.GetExecutingAssembly().Location
                pi1 = pi1.Substring(0, pi1.Length - 14)
                pi1 = pi1 & "wph.jpg"
            End If
            ' This lookup binds mat_name as a parameter; a photo that cannot be decoded just
            ' clears PictureBox3.
            query4 = "select * from hamzaph1 where txt = @txt"
            data_adapter4 = New SqlDataAdapter(query4, CSUD)
            data_adapter4.SelectCommand.Parameters.AddWithValue("@txt", mat_name)
            data_set4 = New DataSet
            data_adapter4.Fill(data_set4)
            kk4 = data_set4.Tables(0).Rows.Count - 1
            If kk4 = 0 Then
                Try
                    Dim data2() As Byte = CType(data_set4.Tables(0).Rows(kk4)("photo"), Byte())
                    Dim stream2 As New MemoryStream(data2)
                    PictureBox3.Image = Image.FromStream(stream2)
                Catch ex As Exception
                    PictureBox3.Image = Nothing
                End Try
            Else
                PictureBox3.Image = Nothing
            End If
            ' Panel2 is the editor for non-point-of-sale reports; the sales-invoice extras stay
            ' hidden on this path, while ListBox4's handler may show them.
            Panel2.Visible = True
            Panel2.BringToFront()
            Panel1.Visible = False
            Label21.Visible = False
            TextBox15.Visible = False
            Label22.Visible = False
            TextBox16.Visible = False
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4271")
        End Try
    End Sub
    ''' <summary>
    ''' Deletes the row whose serial equals t1; t1 is quoted and SQL Server converts it for the int
    ''' comparison. ListBox4_SelectedIndexChanged passes a DataRow serial, which VB converts to
    ''' String for this parameter.
    ''' </summary>
    Sub delet_record2(ByVal table_name As String, ByVal t1 As String)
        oCmd = New SqlCommand
        Dim stSQLCmd As String
        oCmd.Connection = (New SqlConnection(CSUD))


        stSQLCmd = "delete from " & table_name & " where serial = '" & Replace(t1, "'", "''") & "' "
        Dim oSQLCmd As SqlCommand = New SqlCommand(stSQLCmd, oCmd.Connection)

        Try
            oCmd.Connection.Open()
            oSQLCmd.ExecuteNonQuery()
        Catch ex As Exception

            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A5487")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Loads the selected report for the selected user: the point-of-sale report into Panel1 and
    ''' all others into Panel2. Duplicate rows for the same report and user are deleted so that only
    ''' the last one returned remains.
    ''' </summary>
    Private Sub ListBox4_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListBox4.SelectedIndexChanged
        Try
            curnt_l = 4
            userg = ListBox2.SelectedItem.ToString.Trim
            mat_name = ListBox4.SelectedItem.ToString.Trim
            Dim kk4 As Integer

            ' The point-of-sale report uses Panel1, the PictureBox2 logo and pi2; every other
            ' report uses Panel2 with PictureBox1, PictureBox3 and pi1.
            If mat_name = "فاتورة نقطة بيع" Then
                query3 = "select * from hamzatt where hamza1 = '" & Replace(mat_name, "'", "''") & "' and hamza15='" & Replace(userg, "'", "''") & "'"
                data_adapter3 = New SqlDataAdapter(query3, CSUD)
                data_set3 = New DataSet
                data_adapter3.Fill(data_set3)
                kk3 = data_set3.Tables(0).Rows.Count - 1
                If kk3 >= 0 Then

                    data_row3 = data_set3.Tables(0).Rows(kk3)
                    lode_ser4 = data_row3("serial")
                    ' With three matching rows kk3 is 2: rows 0 and 1 are deleted by serial, and
                    ' row 2, the last one returned, is kept as lode_ser4.
                    If kk3 > 0 Then
                        For j = 0 To kk3 - 1
                            data_row4 = data_set3.Tables(0).Rows(j)
                            delet_record2("hamzatt", data_row4("serial"))
                        Next
                    End If


                    Label5.Text = data_row3("hamza1")

                    TextBox1.Text = data_row3("hamza2")
                    TextBox2.Text = data_row3("hamza3")
                    TextBox3.Text = data_row3("hamza4")
                    TextBox4.Text = data_row3("hamza5")

                Else
                    insert_record_hamzat("hamzatt", mat_name, "", "", "", "", "", "", "", "", "", "", "", "", "", userg,
                        "", "", "", "", "", "", "", "", "", "", "", "", "", "", "",
                        "", "", "", "", "", "", "", "", "", "", "", "", "", "", "",
                        "", "", "", "", "", "", "", "", "", "", "", "", "", "", "",
                        "", "", "", "", "", "", "", "", "", "", "", "", "", "", "",
                        "", "", "", "", "", "", "", "", "", "", "", "", "", "", "",
                        "", "", "", "", "", "", "", "", "", "", "", "", "", "", "",
                        "", "", "", "", "", "", "", "", "", "", "", "", "", "", "",
                        "", "", "", "", "", "", "", "", "", "", "", "", "", "", "",
                        "", "", "", "", "", "", "", "", "", "", "", "", "", "", "")
                    ' The same refill as in ListBox1_SelectedIndexChanged: the table was empty, so
                    ' Rows(0) is the row just inserted.
                    data_adapter3.Fill(data_set3)
                    lode_ser4 = data_set3.Tables(0).Rows(0)("serial")

                    Label5.Text = mat_name
                    TextBox1.Text = ""
                    TextBox2.Text = ""
                    TextBox3.Text = ""
                    TextBox4.Text = ""
                End If
                query4 = "select * from hamzaph where txt = '" & Replace(mat_name, "'", "''") & "' "
                data_adapter4 = New SqlDataAdapter(query4, CSUD)
                data_set4 = New DataSet
                data_adapter4.Fill(data_set4)
                kk4 = data_set4.Tables(0).Rows.Count - 1
                ' A logo that cannot be decoded leaves PictureBox2 as it was and asks the user to
                ' save or delete the logo again.
                If kk4 = 0 Then
                    Try
                        Dim data1() As Byte = CType(data_set4.Tables(0).Rows(kk4)("photo"), Byte())
                        Dim stream As New MemoryStream(data1)
                        PictureBox2.Image = Image.FromStream(stream)
                    Catch ex As Exception
                        MsgBox("بجب اعادة حفظ شعار نقطة بيع او حذفها", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
                        MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4272")
                    End Try

                Else
                    PictureBox2.Image = Nothing
                    pi2 = System.Reflection.Assembly.GetExecutingAssembly().Location
                    pi2 = pi2.Substring(0, pi2.Length - 14)
                    pi2 = pi2 & "wph.jpg"

                End If
                Panel1.Visible = True
                Panel1.BringToFront()
                Panel2.Visible = False
                TextBox14.Visible = False
                Label6.Visible = False
                Label21.Visible = False
                TextBox15.Visible = False
                Label22.Visible = False
                TextBox16.Visible = False
            Else
                mat_name = ListBox4.SelectedItem.ToString.Trim

                ' bas653 = "1" shows the TextBox15 and TextBox16 fields; only the sales invoice
                ' report fills them from bas769 and bas773, and other reports show them empty.
                If bas653 = "1" Then
                    If mat_name = "فاتورة مبيعات" Then
                        Label21.Visible = True
                        TextBox15.Visible = True
                        TextBox15.Text = bas769
                        Label22.Visible = True
                        TextBox16.Visible = True
                        TextBox16.Text = bas773
                    Else
                        Label21.Visible = True
                        TextBox15.Visible = True
                        TextBox15.Text = ""
                        Label22.Visible = True
                        TextBox16.Visible = True
                        TextBox16.Text = ""
                    End If

                Else
                    Label21.Visible = False
                    TextBox15.Visible = False
                    Label22.Visible = False
                    TextBox16.Visible = False
                End If
                query3 = "select * from hamzatt where hamza1 = '" & Replace(mat_name, "'", "''") & "' and hamza15='" & Replace(userg, "'", "''") & "'"
                data_adapter3 = New SqlDataAdapter(query3, CSUD)
                data_set3 = New DataSet
                data_adapter3.Fill(data_set3)
                kk3 = data_set3.Tables(0).Rows.Count - 1
                If kk3 >= 0 Then
                    ' When kk3 is 0 the loop runs from 0 to -1 and does nothing; with duplicates,
                    ' every row but the last is removed through delet_record1 by serial.
                    For j = 0 To kk3 - 1
                        data_row3 = data_set3.Tables(0).Rows(j)
                        delet_record1("hamzatt", "serial", data_row3("serial"))
                    Next
                    data_row3 = data_set3.Tables(0).Rows(kk3)
                    lode_ser4 = data_row3("serial")
                    Label5.Text = data_row3("hamza1")

                    TextBox8.Text = data_row3("hamza2")
                    TextBox7.Text = data_row3("hamza3")
                    TextBox6.Text = data_row3("hamza4")
                    TextBox11.Text = data_row3("hamza5")
                    TextBox10.Text = data_row3("hamza6")
                    TextBox9.Text = data_row3("hamza7")

                    TextBox13.Text = data_row3("hamza9")
                    TextBox12.Text = data_row3("hamza10")
                    TextBox5.Text = data_row3("hamza11")
                    TextBox14.Text = data_row3("hamza14")

                Else
                    insert_record_hamzat("hamzatt", mat_name, "", "", "", "", "", "", "", "", "", "", "", "", "", userg,
                        "", "", "", "", "", "", "", "", "", "", "", "", "", "", "",
                        "", "", "", "", "", "", "", "", "", "", "", "", "", "", "",
                        "", "", "", "", "", "", "", "", "", "", "", "", "", "", "",
                        "", "", "", "", "", "", "", "", "", "", "", "", "", "", "",
                        "", "", "", "", "", "", "", "", "", "", "", "", "", "", "",
                        "", "", "", "", "", "", "", "", "", "", "", "", "", "", "",
                        "", "", "", "", "", "", "", "", "", "", "", "", "", "", "",
                        "", "", "", "", "", "", "", "", "", "", "", "", "", "", "",
                        "", "", "", "", "", "", "", "", "", "", "", "", "", "", "")
                    data_adapter3.Fill(data_set3)
                    lode_ser4 = data_set3.Tables(0).Rows(0)("serial")

                    Label5.Text = mat_name
                    TextBox8.Text = ""
                    TextBox7.Text = ""
                    TextBox6.Text = ""
                    TextBox11.Text = ""
                    TextBox10.Text = ""
                    TextBox9.Text = ""
                    TextBox13.Text = ""
                    TextBox12.Text = ""
                    TextBox5.Text = ""

                End If
                query4 = "select * from hamzaph where txt = '" & Replace(mat_name, "'", "''") & "' "
                data_adapter4 = New SqlDataAdapter(query4, CSUD)
                data_set4 = New DataSet
                data_adapter4.Fill(data_set4)
                kk4 = data_set4.Tables(0).Rows.Count - 1
                ' A picture that cannot be decoded is ignored, and PictureBox1 keeps what it
                ' showed before.
                If kk4 = 0 Then
                    Try
                        Dim data1() As Byte = CType(data_set4.Tables(0).Rows(kk4)("photo"), Byte())
                        Dim stream As New MemoryStream(data1)
                        PictureBox1.Image = Image.FromStream(stream)

                    Catch ex As Exception

                    End Try

                Else
                    PictureBox1.Image = Nothing
                    pi1 = System.Reflection.Assembly.GetExecutingAssembly().Location
                    pi1 = pi1.Substring(0, pi1.Length - 14)
                    pi1 = pi1 & "wph.jpg"

                End If

                query4 = "select * from hamzaph1 where txt = '" & Replace(mat_name, "'", "''") & "' "
                data_adapter4 = New SqlDataAdapter(query4, CSUD)
                data_set4 = New DataSet
                data_adapter4.Fill(data_set4)
                kk4 = data_set4.Tables(0).Rows.Count - 1
                If kk4 = 0 Then
                    Try
                        Dim data1() As Byte = CType(data_set4.Tables(0).Rows(kk4)("photo"), Byte())
                        Dim stream As New MemoryStream(data1)
                        PictureBox3.Image = Image.FromStream(stream)
                    Catch ex As Exception
                        PictureBox3.Image = Nothing
                    End Try
                Else
                    PictureBox3.Image = Nothing
                End If

                ' Resets CheckBox1 on each non-point-of-sale load; if the box was checked,
                ' CheckedChanged runs and writes bas733 = 1 to basics2.
                bas733 = 1
                CheckBox1.Checked = False


                ' Panel2 is shown and the title box hidden; TextBox14 is still filled above and
                ' saved along with the other fields.
                Panel2.Visible = True
                Panel2.BringToFront()
                Panel1.Visible = False
                TextBox14.Visible = False
                Label6.Visible = False
            End If


        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A5323")
        End Try
    End Sub

    ''' <summary>
    ''' Builds an Image from a byte array; the Using block disposes the stream when the function
    ''' returns.
    ''' </summary>
    Private Function GetImageForJpegBytes(ByVal theBytes As Byte()) As Image

        Using theStream As New MemoryStream(theBytes)
            Return Image.FromStream(theStream)
        End Using

    End Function

    ''' <summary>
    ''' Point-of-sale update: it writes the report name, the four Panel1 texts and the user name,
    ''' and the row's other columns keep their stored values.
    ''' </summary>
    Sub update_record_hamzat(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String, ByVal t5 As String, ByVal t15 As String)
        oCmd = New SqlCommand
        oCmd.Connection = (New SqlConnection(CSUD))

        Dim stSQLCmd As String

        ' The row is chosen only by lode_ser4, which holds the serial read by the last ListBox1 or
        ' ListBox4 load or by the lookup in ToolStripButton1 or ToolStripButton2. The caller must
        ' set it for the same report name and user first, or another row gets these texts. Only
        ' hamza1 to hamza5 and hamza15 are written.
        stSQLCmd = "update " & table_name & " set hamza1 = '" & Replace(t1, "'", "''") & "',hamza2 = '" & Replace(t2, "'", "''") & "',hamza3 = '" & Replace(t3, "'", "''") & "',hamza4 = '" & Replace(t4, "'", "''") & "',hamza5 = '" & Replace(t5, "'", "''") & "',hamza15 = '" & Replace(t15, "'", "''") & "' where serial = '" & lode_ser4 & "'"

        Dim oSQLCmd As SqlCommand = New SqlCommand(stSQLCmd, oCmd.Connection)
        Try
            oCmd.Connection.Open()
            oSQLCmd.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1054")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Writes hamza1 to hamza12 and hamza15 to the row whose serial is lode_ser4, doubling quotes
    ''' in each value; t13 and t14 are not part of the statement, so hamza13 and hamza14 keep their
    ''' stored values.
    ''' </summary>
    Sub update_record_hamzat1(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String, ByVal t5 As String, ByVal t6 As String, ByVal t7 As String, ByVal t8 As String, ByVal t9 As String, ByVal t10 As String, ByVal t11 As String, ByVal t12 As String, ByVal t13 As String, ByVal t14 As String, ByVal t15 As String)
        oCmd = New SqlCommand
        oCmd.Connection = (New SqlConnection(CSUD))

        Dim stSQLCmd As String

        stSQLCmd = "update " & table_name & " set hamza1 = '" & Replace(t1, "'", "''") & "',hamza2 = '" & Replace(t2, "'", "''") & "', hamza3 = '" & Replace(t3, "'", "''") & "', hamza4 = '" & Replace(t4, "'", "''") & "',hamza5 = '" & Replace(t5, "'", "''") & "',hamza6 = '" & Replace(t6, "'", "''") & "',hamza7 = '" & Replace(t7, "'", "''") & "',hamza8 = '" & Replace(t8, "'", "''") & "',hamza9 = '" & Replace(t9, "'", "''") & "',hamza10 = '" & Replace(t10, "'", "''") & "',hamza11 = '" & Replace(t11, "'", "''") & "',hamza12 = '" & Replace(t12, "'", "''") & "',hamza15 = '" & Replace(t15, "'", "''") & "' where serial = '" & lode_ser4 & "'"

        Dim oSQLCmd As SqlCommand = New SqlCommand(stSQLCmd, oCmd.Connection)
        Try
            oCmd.Connection.Open()
            oSQLCmd.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1054")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' The same statement as update_record_hamzat1, used by ToolStripButton2_Click; only the error
    ''' message differs.
    ''' </summary>
    Sub update_record_hamzat2(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String, ByVal t5 As String, ByVal t6 As String, ByVal t7 As String, ByVal t8 As String, ByVal t9 As String, ByVal t10 As String, ByVal t11 As String, ByVal t12 As String, ByVal t13 As String, ByVal t14 As String, ByVal t15 As String)
        oCmd = New SqlCommand
        oCmd.Connection = (New SqlConnection(CSUD))

        Dim stSQLCmd As String

        stSQLCmd = "update " & table_name & " set hamza1 = '" & Replace(t1, "'", "''") & "',hamza2 = '" & Replace(t2, "'", "''") & "', hamza3 = '" & Replace(t3, "'", "''") & "', hamza4 = '" & Replace(t4, "'", "''") & "',hamza5 = '" & Replace(t5, "'", "''") & "',hamza6 = '" & Replace(t6, "'", "''") & "',hamza7 = '" & Replace(t7, "'", "''") & "',hamza8 = '" & Replace(t8, "'", "''") & "',hamza9 = '" & Replace(t9, "'", "''") & "',hamza10 = '" & Replace(t10, "'", "''") & "',hamza11 = '" & Replace(t11, "'", "''") & "',hamza12 = '" & Replace(t12, "'", "''") & "',hamza15 = '" & Replace(t15, "'", "''") & "' where serial = '" & lode_ser4 & "'"

        Dim oSQLCmd As SqlCommand = New SqlCommand(stSQLCmd, oCmd.Connection)
        Try
            oCmd.Connection.Open()
            oSQLCmd.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A5425")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Inserts one row of 150 positional values into table_name. The server fills the identity
    ''' serial, so the values line up with hamza1 to hamza50 and then tba1 to tba100, as
    ''' insert_table67 creates them.
    ''' </summary>
    Sub insert_record_hamzat(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String, ByVal t5 As String, ByVal t6 As String, ByVal t7 As String, ByVal t8 As String, ByVal t9 As String, ByVal t10 As String, ByVal t11 As String, ByVal t12 As String, ByVal t13 As String, ByVal t14 As String, ByVal t15 As String, ByVal t16 As String, ByVal t17 As String, ByVal t18 As String, ByVal t19 As String, ByVal t20 As String, ByVal t21 As String, ByVal t22 As String, ByVal t23 As String, ByVal t24 As String, ByVal t25 As String, ByVal t26 As String, ByVal t27 As String, ByVal t28 As String, ByVal t29 As String, ByVal t30 As String, ByVal t31 As String, ByVal t32 As String, ByVal t33 As String, ByVal t34 As String, ByVal t35 As String, ByVal t36 As String, ByVal t37 As String, ByVal t38 As String, ByVal t39 As String, ByVal t40 As String, ByVal t41 As String, ByVal t42 As String, ByVal t43 As String, ByVal t44 As String, ByVal t45 As String, ByVal t46 As String, ByVal t47 As String, ByVal t48 As String, ByVal t49 As String, ByVal t50 As String, ByVal t51 As String, ByVal t52 As String, ByVal t53 As String, ByVal t54 As String, ByVal t55 As String, ByVal t56 As String, ByVal t57 As String, ByVal t58 As String, ByVal t59 As String, ByVal t60 As String, ByVal t61 As String, ByVal t62 As String, ByVal t63 As String, ByVal t64 As String, ByVal t65 As String, ByVal t66 As String, ByVal t67 As String, ByVal t68 As String, ByVal t69 As String, ByVal t70 As String, ByVal t71 As String, ByVal t72 As String, ByVal t73 As String, ByVal t74 As String, ByVal t75 As String, ByVal t76 As String, ByVal t77 As String, ByVal t78 As String, ByVal t79 As String, ByVal t80 As String, ByVal t81 As String, ByVal t82 As String, ByVal t83 As String, ByVal t84 As String, ByVal t85 As String, ByVal t86 As String, ByVal t87 As String, ByVal t88 As String, ByVal t89 As String, ByVal t90 As String, ByVal t91 As String, ByVal t92 As String, ByVal t93 As String, ByVal t94 As String, ByVal t95 As String, ByVal t96 As String, ByVal t97 As String, ByVal t98 As String, ByVal t99 As String, ByVal t100 As String, ByVal t101 As String, ByVal t102 As String, ByVal t103 As String, ByVal t104 As String, ByVal t105 As String, ByVal t106 As String, ByVal t107 As String, ByVal t108 As String, ByVal t109 As String, ByVal t110 As String, ByVal t111 As String, ByVal t112 As String, ByVal t113 As String, ByVal t114 As String, ByVal t115 As String, ByVal t116 As String, ByVal t117 As String, ByVal t118 As String, ByVal t119 As String, ByVal t120 As String, ByVal t121 As String, ByVal t122 As String, ByVal t123 As String, ByVal t124 As String, ByVal t125 As String, ByVal t126 As String, ByVal t127 As String, ByVal t128 As String, ByVal t129 As String, ByVal t130 As String, ByVal t131 As String, ByVal t132 As String, ByVal t133 As String, ByVal t134 As String, ByVal t135 As String, ByVal t136 As String, ByVal t137 As String, ByVal t138 As String, ByVal t139 As String, ByVal t140 As String, ByVal t141 As String, ByVal t142 As String, ByVal t143 As String, ByVal t144 As String, ByVal t145 As String, ByVal t146 As String, ByVal t147 As String, ByVal t148 As String, ByVal t149 As String, ByVal t150 As String)

        oCmd = New SqlCommand()
        oCmd.Connection = (New SqlConnection(CSUD))
        Dim stSQLCmd As String

        Dim vals() As String = {t1, t2, t3, t4, t5, t6, t7, t8, t9, t10,
            t11, t12, t13, t14, t15, t16, t17, t18, t19, t20,
            t21, t22, t23, t24, t25, t26, t27, t28, t29, t30,
            t31, t32, t33, t34, t35, t36, t37, t38, t39, t40,
            t41, t42, t43, t44, t45, t46, t47, t48, t49, t50,
            t51, t52, t53, t54, t55, t56, t57, t58, t59, t60,
            t61, t62, t63, t64, t65, t66, t67, t68, t69, t70,
            t71, t72, t73, t74, t75, t76, t77, t78, t79, t80,
            t81, t82, t83, t84, t85, t86, t87, t88, t89, t90,
            t91, t92, t93, t94, t95, t96, t97, t98, t99, t100,
            t101, t102, t103, t104, t105, t106, t107, t108, t109, t110,
            t111, t112, t113, t114, t115, t116, t117, t118, t119, t120,
            t121, t122, t123, t124, t125, t126, t127, t128, t129, t130,
            t131, t132, t133, t134, t135, t136, t137, t138, t139, t140,
            t141, t142, t143, t144, t145, t146, t147, t148, t149, t150}
        ' Quotes in each value are doubled, then String.Join builds the value list: for a, b'c and
        ' an empty string the text becomes 'a','b''c',''.
        For k As Integer = 0 To vals.Length - 1
            vals(k) = Replace(vals(k), "'", "''")
        Next
        ' If the table has a different column count or order, the INSERT fails, the message is
        ' shown and no row is added; callers that refill afterwards then find no row at Rows(0).
        stSQLCmd = "insert into " & table_name & " values ( '" & String.Join("','", vals) & "')"
        Dim oSQLCmd As SqlCommand = New SqlCommand(stSQLCmd, oCmd.Connection)
        Try
            oCmd.Connection.Open()
            oSQLCmd.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1056")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Closes the form without saving, so unsaved edits and picked pictures are discarded.
    ''' </summary>
    Private Sub ToolStripButton5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton5.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Picks the first picture for non-point-of-sale reports; the path goes into pi1, which
    ''' pr_photo requires to be non-empty before it stores PictureBox1.
    ''' </summary>
    Private Sub PictureBox1_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox1.DoubleClick
        Try
            OpenFileDialog3.InitialDirectory = "c:"
            OpenFileDialog3.FileName = ""
            OpenFileDialog3.Filter = "Image Files (JPEG,GIF,BMP,PNG)|*.jpg;*.jpeg;*.gif;*.bmp;*.png"
            OpenFileDialog3.FilterIndex = 2
            If OpenFileDialog3.ShowDialog() = DialogResult.OK Then
                pi1 = OpenFileDialog3.FileName
                PictureBox1.Image = Image.FromFile(OpenFileDialog3.FileName)
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4273")
        End Try
    End Sub

    Private Sub PictureBox1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox1.Click

    End Sub
End Class
