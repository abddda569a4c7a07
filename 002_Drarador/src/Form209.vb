' Maintains contract cards in drarador45 from one form. The toolbar starts a blank card, saves,
' deletes, prints and steps between card numbers, and lod_card fills every control from a card's
' header row and its staff rows. Saving first reads the form into the shared fields dtt1, rrr1 and
' cr11. It then either inserts a new card under the next free number (boi = "n") or deletes and
' rewrites the card numbered bba (boi = "o"), with one insert_record001 call per row. dedate
' derives the end date and the open or ended status from the start date and the month count, and
' reruns whenever either changes. Printing copies the stored card into caltevik and opens Form76
' on a report.
Imports System.Data.SqlClient
''' <summary>
''' Contract card form. Each card is stored in drarador45 as one header row (taa24 = '1') and one row
''' per staff line (taa24 = '2'), all sharing the card number taa01.
''' </summary>
Public Class Form209
    ''' <summary>
    ''' Form209_Load hands this to the renderers of both toolstrips.
    ''' </summary>
    Dim mnuColoring As New MenuColoring
    ''' <summary>
    ''' Adapters, data sets, rows and query strings are paired by their number: 1 for the
    ''' next-number lookup, 2 for pick lists, saving and staff rows, 3 for a card's header row and 4
    ''' for navigation.
    ''' </summary>
    Private data_adapter5 As SqlDataAdapter
    Private data_adapter4 As SqlDataAdapter
    Private data_adapter3 As SqlDataAdapter
    Private data_adapter2 As SqlDataAdapter
    Private data_adapter1 As SqlDataAdapter
    Dim data_set5 As New DataSet
    Dim data_set4 As New DataSet
    Dim data_set3 As New DataSet
    Dim data_set2 As New DataSet
    Dim data_set1 As New DataSet
    Dim data_row5 As DataRow
    Dim data_row4 As DataRow
    Dim data_row3 As DataRow
    Dim data_row2 As DataRow
    Dim data_row1 As DataRow
    Dim strSQL5 As String
    Dim strSQL4 As String
    Dim strSQL3 As String
    Dim strSQL2 As String
    Dim strSQL1 As String
    ''' <summary>
    ''' Each kkN holds the last row index of its query's table, Rows.Count - 1, so -1 means no rows
    ''' and every loop from 0 To kkN then runs zero times.
    ''' </summary>
    Dim kk5 As Integer
    Dim kk4 As Integer
    Dim kk3 As Integer
    Dim kk2 As Integer
    Dim kk1 As Integer
    ''' <summary>
    ''' The number ToolStripButton1_Click proposes for a new card: one above the highest taa01, or 1
    ''' on an empty table.
    ''' </summary>
    Dim taab As Integer
    ''' <summary>
    ''' The card number the form currently shows; updatee and the delete button act on every row
    ''' with this taa01.
    ''' </summary>
    Dim bba As Integer
    ''' <summary>
    ''' Schedule kind 1 to 5 taken from RadioButton1 to RadioButton5 when saving; lod_card reads it
    ''' back from taa18.
    ''' </summary>
    Dim rrr1 As Integer
    ''' <summary>
    ''' Index of the last grid row to save, set by lap_datagridveiw1; -1 means no staff rows are
    ''' written.
    ''' </summary>
    Dim cr11 As Integer
    ''' <summary>
    ''' Selects what saving does: "n" inserts a new card and "o" rewrites the card numbered bba.
    ''' ToolStripButton1_Click sets "n"; lod_card, and saave after a failure, set "o".
    ''' </summary>
    Dim boi As String
    ''' <summary>
    ''' The start date as yyyy/MM/dd text, fixed when saving begins and written into every row of
    ''' the card.
    ''' </summary>
    Dim dtt1 As String
    ''' <summary>
    ''' Schedule description built for the report header row from taa18; when taa18 is none of 1 to
    ''' 5 it keeps its last value.
    ''' </summary>
    Dim kindd_02 As String
    ''' <summary>
    ''' saave and updatee clear this flag and insert_record001 sets it when any insert throws, so
    ''' one failed row anywhere marks the whole save as failed.
    ''' </summary>
    Dim ins_failed As Boolean

    Private Sub ToolStripButton11_Click(sender As Object, e As EventArgs) Handles ToolStripButton11.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Starts a blank card. It proposes the next card number, resets every field and the 50-row
    ''' grid, and refills ComboBox3 to ComboBox6 with the distinct taa11, taa12, taa13 and taa08
    ''' values of stored header rows. It also runs after a successful new save and when navigation
    ''' finds an empty table.
    ''' </summary>
    Private Sub ToolStripButton1_Click(sender As Object, e As EventArgs) Handles ToolStripButton1.Click
        Dim k234567 As String
        Dim k1234567 As String = Nothing
        Try
            ToolStripLabel4.Text = user_name
            ' Only the row with the highest taa01 is fetched, and its number plus one becomes the
            ' proposal, e.g. 17 gives 18. saave works the number out again at save time, so the
            ' stored number can differ from the one shown here.
            strSQL1 = "select top 1 * from drarador45 order by taa01 DESC"
            data_adapter1 = New SqlDataAdapter(strSQL1, CSUD)
            data_set1 = New DataSet
            data_adapter1.Fill(data_set1)
            kk1 = data_set1.Tables(0).Rows.Count - 1
            If kk1 >= 0 Then
                data_row1 = data_set1.Tables(0).Rows(kk1)
                taab = Val(data_row1.Item("taa01"))
                taab = taab + 1
            Else
                taab = 1
            End If
            ToolStripTextBox1.Text = taab
            ' bba follows the proposed number and boi "n" marks the form as a new card, so
            ' ToolStripButton2 goes through saave rather than updatee.
            bba = Val(ToolStripTextBox1.Text.Trim)
            boi = "n"

            ToolStripLabel5.Visible = False
            DateTimePicker1.Value = Now
            TextBox10.Text = ""
            TextBox1.Text = ""
            DomainUpDown1.Text = "01"
            DomainUpDown2.Text = "12"
            TextBox2.Text = ""
            ComboBox7.Text = "عقد صيانة"
            TextBox3.Text = ""
            TextBox4.Text = ""
            TextBox5.Text = ""
            TextBox6.Text = ""
            TextBox11.Text = ""
            TextBox7.Text = ""
            TextBox8.Text = ""
            TextBox9.Text = ""
            TextBox12.Text = ""

            ComboBox2.Text = ComboBox2.Items(0)
            ComboBox1.Text = ComboBox1.Items(0)
            RadioButton1.Checked = True

            Label16.Text = ""
            Label13.Text = ""
            Label15.Text = ""

            ' The grid always gets 50 blank rows. Colouring and numbering are set per row, so they
            ' run only after the rows exist.
            DataGridView1.Rows.Clear()
            DataGridView1.Rows.Add(50)
            coloring_rows_DataGridView(DataGridView1)
            AutoNumberDataGridRows(DataGridView1)
            ' Rebuilds the end date and status labels from today's date and the 12-month default
            ' just set.
            Dim dt1 As String = Format(DateTimePicker1.Value, "yyyy/MM/dd")
            dedate(dt1, DomainUpDown2.Text)

            ComboBox3.Items.Clear()
            ' Duplicates are dropped by comparing each value only with the one added before it,
            ' which works because ORDER BY puts equal values next to each other; e.g. taa11 values
            ' A, A, B add A and B. The same pattern fills ComboBox4, ComboBox5 and ComboBox6 below
            ' from taa12, taa13 and taa08.
            strSQL2 = "select * from drarador45 where taa24 ='1' order by taa11"
            data_adapter2 = New SqlDataAdapter(strSQL2, CSUD)
            data_set2 = New DataSet
            data_adapter2.Fill(data_set2)
            kk2 = data_set2.Tables(0).Rows.Count - 1
            For k = 0 To kk2
                data_row2 = data_set2.Tables(0).Rows(k)
                If k = 0 Then
                    k234567 = data_row2.Item("taa11")
                    ComboBox3.Items.Add(k234567)
                    k1234567 = k234567
                Else
                    k234567 = data_row2.Item("taa11")
                    If k234567 = k1234567 Then
                    Else
                        ComboBox3.Items.Add(k234567)
                        k1234567 = k234567
                    End If
                End If
            Next
            ComboBox3.Text = ""
            ComboBox4.Items.Clear()
            strSQL2 = "select * from drarador45 where taa24 ='1' order by taa12"
            data_adapter2 = New SqlDataAdapter(strSQL2, CSUD)
            data_set2 = New DataSet
            data_adapter2.Fill(data_set2)
            kk2 = data_set2.Tables(0).Rows.Count - 1
            For k = 0 To kk2
                data_row2 = data_set2.Tables(0).Rows(k)
                If k = 0 Then
                    k234567 = data_row2.Item("taa12")
                    ComboBox4.Items.Add(k234567)
                    k1234567 = k234567
                Else
                    k234567 = data_row2.Item("taa12")
                    If k234567 = k1234567 Then

                    Else
                        ComboBox4.Items.Add(k234567)
                        k1234567 = k234567
                    End If
                End If
            Next
            ComboBox4.Text = ""

            ComboBox5.Items.Clear()
            strSQL2 = "select * from drarador45 where taa24 ='1' order by taa13"
            data_adapter2 = New SqlDataAdapter(strSQL2, CSUD)
            data_set2 = New DataSet
            data_adapter2.Fill(data_set2)
            kk2 = data_set2.Tables(0).Rows.Count - 1
            For k = 0 To kk2
                data_row2 = data_set2.Tables(0).Rows(k)
                If k = 0 Then
                    k234567 = data_row2.Item("taa13")
                    ComboBox5.Items.Add(k234567)
                    k1234567 = k234567
                Else
                    k234567 = data_row2.Item("taa13")
                    If k234567 = k1234567 Then

                    Else
                        ComboBox5.Items.Add(k234567)
                        k1234567 = k234567
                    End If
                End If
            Next
            ComboBox5.Text = ""

            ComboBox6.Items.Clear()
            strSQL2 = "select * from drarador45 where taa24 ='1' order by taa08"
            data_adapter2 = New SqlDataAdapter(strSQL2, CSUD)
            data_set2 = New DataSet
            data_adapter2.Fill(data_set2)
            kk2 = data_set2.Tables(0).Rows.Count - 1
            For k = 0 To kk2
                data_row2 = data_set2.Tables(0).Rows(k)
                If k = 0 Then
                    k234567 = data_row2.Item("taa08")
                    ComboBox6.Items.Add(k234567)
                    k1234567 = k234567
                Else
                    k234567 = data_row2.Item("taa08")
                    If k234567 = k1234567 Then

                    Else
                        ComboBox6.Items.Add(k234567)
                        k1234567 = k234567
                    End If
                End If
            Next
            ComboBox6.Text = ""
            TextBox10.Select()
            TextBox10.Focus()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4205")
        End Try
    End Sub
    ''' <summary>
    ''' Writes 1, 2, 3 and so on into the row header cells of dgv, skipping the new-row placeholder.
    ''' The header width it sets is always DataGridView1's, whichever grid is passed.
    ''' </summary>
    Public Sub AutoNumberDataGridRows(ByVal dgv As DataGridView)
        Try
            DataGridView1.RowHeadersWidth = 55
            Dim k As Integer = 1
            For Each r As DataGridViewRow In dgv.Rows
                If Not r.IsNewRow Then
                    r.HeaderCell.Value = k.ToString
                    k = k + 1
                End If
            Next
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2137")
        End Try
    End Sub

    ''' <summary>
    ''' Alternates row back colours, starting with Lavender; k78 = 1 records that the previous row
    ''' was Lavender, so rows 0, 1, 2 get Lavender, Ivory, Lavender. Rows added after this call keep
    ''' the default colour, which is why callers run it after Rows.Add.
    ''' </summary>
    Sub coloring_rows_DataGridView(ByVal dgv As DataGridView)
        Dim k78 As Integer
        Try
            For c565 As Integer = 0 To dgv.Rows.Count - 1
                If c565 = 0 Then
                    dgv.Rows(c565).DefaultCellStyle.BackColor = Color.Lavender
                    k78 = 1
                Else
                    If k78 = 1 Then
                        dgv.Rows(c565).DefaultCellStyle.BackColor = Color.Ivory
                        k78 = 0
                    Else
                        dgv.Rows(c565).DefaultCellStyle.BackColor = Color.Lavender
                        k78 = 1
                    End If
                End If
            Next
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2135")
        End Try
    End Sub

    ''' <summary>
    ''' When mhm209 is 0 the form opens on a new card; otherwise it opens on card number mhm209.
    ''' </summary>
    Private Sub Form209_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim k234567 As String
        Dim k1234567 As String = Nothing
        Try
            ToolStrip1.Renderer = New ToolStripProfessionalRenderer(mnuColoring)
            ToolStrip2.Renderer = New ToolStripProfessionalRenderer(mnuColoring)
            ToolStripLabel1.Text = comp_name
            If mhm209 = 0 Then

                Call ToolStripButton1_Click(sender, e)

            Else
                ' Only ComboBox6 is refilled on this path; ComboBox3 to ComboBox5 are not filled
                ' before the card loads.
                ComboBox6.Items.Clear()
                strSQL2 = "select * from drarador45 where taa24 ='1' order by taa08"
                data_adapter2 = New SqlDataAdapter(strSQL2, CSUD)
                data_set2 = New DataSet
                data_adapter2.Fill(data_set2)
                kk2 = data_set2.Tables(0).Rows.Count - 1
                For k = 0 To kk2
                    data_row2 = data_set2.Tables(0).Rows(k)
                    If k = 0 Then
                        k234567 = data_row2.Item("taa08")
                        ComboBox6.Items.Add(k234567)
                        k1234567 = k234567
                    Else
                        k234567 = data_row2.Item("taa08")
                        If k234567 = k1234567 Then

                        Else
                            ComboBox6.Items.Add(k234567)
                            k1234567 = k234567
                        End If
                    End If
                Next
                ComboBox6.Text = ""


                Call lod_card(mhm209)
                ' Reset after loading, so the next opening of the form starts on a new card unless
                ' mhm209 is set again.
                mhm209 = 0
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4206")
        End Try
    End Sub
    ''' <summary>
    ''' Sets cr11 to the index of the last row in the unbroken run of rows from the top whose first
    ''' cell is not empty; CStr of an empty cell gives "". Rows 0 and 1 filled with row 2 blank give
    ''' 1, and an empty first row gives -1. Rows below a blank row are not counted. Reading past the
    ''' last row throws, and the empty Catch then leaves cr11 at the last filled index.
    ''' </summary>
    Sub lap_datagridveiw1()
        Try
            'كود احتياطي كل ما ناخذ قيم من الغريد
            cr11 = -1
            For kk432 As Integer = 0 To 1000
                If CStr(DataGridView1.Rows(kk432).Cells(0).Value) = "" Then
                    Exit For
                End If
                cr11 = cr11 + 1
            Next
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Saves the form after requiring TextBox2, a country and a city, then asking for confirmation.
    ''' close_lan "1" or "3" shows Arabic messages and "2" English ones. With any other value a
    ''' missing field stops the save without a message, and a complete form saves without asking.
    ''' </summary>
    Private Sub ToolStripButton2_Click(sender As Object, e As EventArgs) Handles ToolStripButton2.Click

        Try
            If TextBox2.Text.Trim = "" Then
                If close_lan = "1" Or close_lan = "3" Then

                    MsgBox("الرجاء كتابة اسم الشركة", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")

                ElseIf close_lan = "2" Then

                    MsgBox("Please write your company name", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "Warning")

                End If
                Exit Sub
            End If
            If ComboBox3.Text.Trim = "" Then
                If close_lan = "1" Or close_lan = "3" Then

                    MsgBox("الرجاء اختيار الدولة", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")

                ElseIf close_lan = "2" Then

                    MsgBox("Please select country", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "Warning")

                End If
                Exit Sub
            End If
            If ComboBox4.Text.Trim = "" Then
                If close_lan = "1" Or close_lan = "3" Then

                    MsgBox("الرجاء اختيار المدينة", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")

                ElseIf close_lan = "2" Then

                    MsgBox("Please select a city", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "Warning")

                End If
                Exit Sub
            End If

            If close_lan = "1" Or close_lan = "3" Then

                If Windows.Forms.MessageBox.Show("هل تريد حفظ المعلومات بالتأكيد", "تنبيه", Windows.Forms.MessageBoxButtons.OKCancel, Windows.Forms.MessageBoxIcon.Information, Windows.Forms.MessageBoxDefaultButton.Button1, Windows.Forms.MessageBoxOptions.RightAlign) <> Windows.Forms.DialogResult.OK Then
                    Exit Sub
                End If
            ElseIf close_lan = "2" Then
                If Windows.Forms.MessageBox.Show("Are you sure you want to save info", "Warning", Windows.Forms.MessageBoxButtons.OKCancel, Windows.Forms.MessageBoxIcon.Information, Windows.Forms.MessageBoxDefaultButton.Button1, Windows.Forms.MessageBoxOptions.RightAlign) <> Windows.Forms.DialogResult.OK Then
                    Exit Sub
                End If
            End If
            Cursor = Cursors.WaitCursor
            ' Commits a cell still being edited, so lap_datagridveiw1 and the inserts read its
            ' typed value.
            DataGridView1.EndEdit()
            Call lap_datagridveiw1()
            ' dtt1 and rrr1 are fixed here before saave or updatee reads them. The string codes
            ' convert into the Integer field, and with no radio button checked rrr1 keeps its
            ' previous value.
            dtt1 = Format(DateTimePicker1.Value, "yyyy/MM/dd")

            If RadioButton1.Checked Then
                rrr1 = "1"
            ElseIf RadioButton2.Checked Then
                rrr1 = "2"
            ElseIf RadioButton3.Checked Then
                rrr1 = "3"
            ElseIf RadioButton4.Checked Then
                rrr1 = "4"
            ElseIf RadioButton5.Checked Then
                rrr1 = "5"
            End If

            ' A new card is saved and, on success, the form moves straight on to the next blank
            ' card. A failed save stays on the form, where saave has switched boi to "o" so saving
            ' again rewrites that card. An existing card is rewritten only when bba is positive.
            If boi = "n" Then
                Call saave()
                If ins_failed Then
                    Exit Sub
                End If
                Call ToolStripButton1_Click(sender, e)
            ElseIf boi = "o" Then
                If bba <= 0 Then
                    Exit Sub
                End If

                Call updatee(bba)
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4207")
        Finally
            ' The Finally also restores the cursor after each Exit Sub taken inside the Try.
            Cursor = Cursors.Default
        End Try

    End Sub
    ''' <summary>
    ''' Inserts the form as a new card: one header row with taa24 "1" and the grid columns empty,
    ''' then one row with taa24 "2" per grid row from 0 to cr11. Each staff row repeats all the
    ''' header fields. The card number comes from the last row in taa01 order at this moment, not
    ''' from taab.
    ''' </summary>
    Sub saave()
        Try
            ins_failed = False
            strSQL2 = "select * from drarador45 order by taa01"
            data_adapter2 = New SqlDataAdapter(strSQL2, CSUD)
            data_set2 = New DataSet
            data_adapter2.Fill(data_set2)
            kk2 = data_set2.Tables(0).Rows.Count - 1
            Dim tatt888 As String
            If kk2 >= 0 Then
                data_row2 = data_set2.Tables(0).Rows(kk2)
                ' tatt888 is a String but + 1 adds numerically, so "41" becomes 42; with no rows
                ' the card gets number 1.
                tatt888 = Val(data_row2.Item("taa01"))
                tatt888 = tatt888 + 1
            Else
                tatt888 = 1
            End If

            ' Argument positions fill the columns in order, matching what lod_card reads back:
            ' TextBox2 is seventh and returns from taa07, ComboBox3 is eleventh and returns from
            ' taa11, rrr1 is eighteenth in taa18, and the "1" row marker is twenty-fourth in
            ' taa24.
            Call insert_record001("drarador45", tatt888, ToolStripLabel4.Text, TextBox10.Text.Trim, dtt1, DomainUpDown2.Text.Trim, TextBox1.Text.Trim, TextBox2.Text.Trim, ComboBox6.Text.Trim, TextBox4.Text.Trim, TextBox3.Text.Trim, ComboBox3.Text.Trim, ComboBox4.Text.Trim, ComboBox5.Text.Trim, TextBox6.Text.Trim, TextBox5.Text.Trim, TextBox11.Text.Trim, TextBox12.Text.Trim, rrr1, DomainUpDown1.Text, ComboBox2.Text, "", "", TextBox7.Text.Trim, "1", TextBox9.Text.Trim, Label16.Text, Label13.Text, ComboBox7.Text, TextBox8.Text.Trim, ComboBox1.Text, "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "")
            Dim kk212 As Integer
            kk212 = cr11
            ' Each row is inserted on its own connection with no shared transaction; a failing row
            ' sets ins_failed but the loop goes on with the rest.
            For hh435 As Integer = 0 To kk212
                ' Staff rows put the grid's Column2 where TextBox1 goes (taa06) and Column1 where
                ' TextBox4 goes (taa09), with Column12 and Column13 in taa21 and taa22. Empty
                ' cells arrive as Nothing and insert_record001 stores them as empty strings.
                Call insert_record001("drarador45", tatt888, ToolStripLabel4.Text, TextBox10.Text.Trim, dtt1, DomainUpDown2.Text.Trim, DataGridView1.Rows(hh435).Cells("Column2").Value, TextBox2.Text.Trim, ComboBox6.Text.Trim, DataGridView1.Rows(hh435).Cells("Column1").Value, TextBox3.Text.Trim, ComboBox3.Text.Trim, ComboBox4.Text.Trim, ComboBox5.Text.Trim, TextBox6.Text.Trim, TextBox5.Text.Trim, TextBox11.Text.Trim, TextBox12.Text.Trim, rrr1, DomainUpDown1.Text, ComboBox2.Text, DataGridView1.Rows(hh435).Cells("Column12").Value, DataGridView1.Rows(hh435).Cells("Column13").Value, TextBox7.Text.Trim, "2", TextBox9.Text.Trim, Label16.Text, Label13.Text, ComboBox7.Text, TextBox8.Text.Trim, ComboBox1.Text, "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "")
            Next
            If ins_failed Then
                ' The rows already written stay under tatt888, so saving again stores the card over
                ' them as an edit does.
                boi = "o" : bba = tatt888
                Exit Sub
            End If

            ' Shown only when no insert failed; each failure has already shown its own message.
            If close_lan = "1" Or close_lan = "3" Then

                MsgBox("تم اضافة البطاقة بنجاح", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")

            ElseIf close_lan = "2" Then

                MsgBox("Saved card successfully", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "Warning")

            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4208")
        End Try
    End Sub
    Public Sub insert_record001(ByVal table_name As String,
                   ByVal t1 As String,
                   ByVal t2 As String,
                   ByVal t3 As String,
                   ByVal t4 As String,
                   ByVal t5 As String,
                   ByVal t6 As String,
                   ByVal t7 As String,
                   ByVal t8 As String,
                   ByVal t9 As String,
                   ByVal t10 As String,
                   ByVal t11 As String,
                   ByVal t12 As String,
                   ByVal t13 As String,
                   ByVal t14 As String,
                   ByVal t15 As String,
                   ByVal t16 As String,
                   ByVal t17 As String,
                   ByVal t18 As String,
                   ByVal t19 As String,
                   ByVal t20 As String,
                   ByVal t21 As String,
                   ByVal t22 As String,
                   ByVal t23 As String,
                   ByVal t24 As String,
                   ByVal t25 As String,
                   ByVal t26 As String,
                   ByVal t27 As String,
                   ByVal t28 As String,
                   ByVal t29 As String,
                   ByVal t30 As String,
                   ByVal t31 As String,
                   ByVal t32 As String,
                   ByVal t33 As String,
                   ByVal t34 As String,
                   ByVal t35 As String,
                   ByVal t36 As String,
                   ByVal t37 As String,
                   ByVal t38 As String,
                   ByVal t39 As String,
                   ByVal t40 As String,
                   ByVal t41 As String,
                   ByVal t42 As String,
                   ByVal t43 As String,
                   ByVal t44 As String,
                   ByVal t45 As String,
                   ByVal t46 As String,
                   ByVal t47 As String,
                   ByVal t48 As String,
                   ByVal t49 As String,
                   ByVal t50 As String
                                             )
        'This is Inserting new record
        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSUD)

        ' oCmd only carries the new connection; the statement itself runs through oCmd1 on that
        ' connection.
        Dim oCmd1 As SqlCommand = New SqlCommand("", oCmd.Connection)


        Try
            oCmd.Connection.Open()

            Dim vals() As String = {t1, t2, t3, t4, t5, t6, t7, t8, t9, t10,
                t11, t12, t13, t14, t15, t16, t17, t18, t19, t20,
                t21, t22, t23, t24, t25, t26, t27, t28, t29, t30,
                t31, t32, t33, t34, t35, t36, t37, t38, t39, t40,
                t41, t42, t43, t44, t45, t46, t47, t48, t49, t50}
            Dim par_names As New List(Of String)
            For p As Integer = 0 To vals.Length - 1
                par_names.Add("@t" & (p + 1))
                oCmd1.Parameters.AddWithValue("@t" & (p + 1), If(vals(p), ""))
            Next
            ' With no column list, the 50 values fill drarador45's columns in their declared order.
            ' The table needs exactly as many columns as values, in this order.
            oCmd1.CommandText = "insert into " & table_name & " values ( " & String.Join(",", par_names) & ")"
            oCmd1.ExecuteNonQuery()
        Catch ex As Exception
            ins_failed = True

            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4209")

        Finally
            oCmd.Connection.Close()

        End Try

    End Sub


    ''' <summary>
    ''' Rewrites card t1 by deleting every row with that taa01 and inserting the header and staff
    ''' rows again from the form. It writes the same values as saave, except that taa02 becomes
    ''' user_name rather than ToolStripLabel4. A failed delete shows its message but the inserts
    ''' still run. A failed insert leaves the rows written so far in place and skips the success
    ''' message.
    ''' </summary>
    Sub updatee(ByVal t1 As Integer)
        Try
            ins_failed = False
            Call delet_record1("drarador45", "taa01", t1)
            Call insert_record001("drarador45", t1, user_name, TextBox10.Text.Trim, dtt1, DomainUpDown2.Text.Trim, TextBox1.Text.Trim, TextBox2.Text.Trim, ComboBox6.Text.Trim, TextBox4.Text.Trim, TextBox3.Text.Trim, ComboBox3.Text.Trim, ComboBox4.Text.Trim, ComboBox5.Text.Trim, TextBox6.Text.Trim, TextBox5.Text.Trim, TextBox11.Text.Trim, TextBox12.Text.Trim, rrr1, DomainUpDown1.Text, ComboBox2.Text, "", "", TextBox7.Text.Trim, "1", TextBox9.Text.Trim, Label16.Text, Label13.Text, ComboBox7.Text, TextBox8.Text.Trim, ComboBox1.Text, "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "")
            Dim kk312 As Integer
            kk312 = cr11
            For kkk34 As Integer = 0 To kk312

                Call insert_record001("drarador45", t1, user_name, TextBox10.Text.Trim, dtt1, DomainUpDown2.Text.Trim, DataGridView1.Rows(kkk34).Cells("Column2").Value, TextBox2.Text.Trim, ComboBox6.Text.Trim, DataGridView1.Rows(kkk34).Cells("Column1").Value, TextBox3.Text.Trim, ComboBox3.Text.Trim, ComboBox4.Text.Trim, ComboBox5.Text.Trim, TextBox6.Text.Trim, TextBox5.Text.Trim, TextBox11.Text.Trim, TextBox12.Text.Trim, rrr1, DomainUpDown1.Text, ComboBox2.Text, DataGridView1.Rows(kkk34).Cells("Column12").Value, DataGridView1.Rows(kkk34).Cells("Column13").Value, TextBox7.Text.Trim, "2", TextBox9.Text.Trim, Label16.Text, Label13.Text, ComboBox7.Text, TextBox8.Text.Trim, ComboBox1.Text, "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "")

            Next
            If ins_failed Then
                Exit Sub
            End If


            If close_lan = "1" Or close_lan = "3" Then

                MsgBox("تم تعديل البطاقة بنجاح", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")

            ElseIf close_lan = "2" Then

                MsgBox("Card has been modified successfully", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "Warning")

            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4211")
        End Try

    End Sub

    ''' <summary>
    ''' Deletes every row of table_name whose column t1 equals t2, so passing taa01 removes a card's
    ''' header and all its staff rows together. t2 is sent as a parameter, while the table and
    ''' column names go into the SQL text. An error shows a message and is not reported to the
    ''' caller.
    ''' </summary>
    Sub delet_record1(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String)
        'This is deleting a record
        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSUD)
        Dim sql_delete As String
        sql_delete = "delete from " & table_name & " where " & t1 & " = @t2 "
        Dim oCmd1 As SqlCommand = New SqlCommand(sql_delete, oCmd.Connection)
        oCmd1.Parameters.AddWithValue("@t2", If(t2, ""))

        Try
            oCmd.Connection.Open()
            oCmd1.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4210")
        Finally
            oCmd.Connection.Close()
        End Try

    End Sub

    ''' <summary>
    ''' Shows card t1, turning numbers below 1 into 1. boi is set to "o" before the lookup, so a
    ''' number with no header row still opens as a blank form under that number. Saving it then goes
    ''' through updatee, which creates the card there; e.g. typing 40 with no card 40 gives an empty
    ''' card 40.
    ''' </summary>
    Sub lod_card(ByVal t1 As Integer)
        Try
            If t1 <= 0 Then
                t1 = 1
            End If
            boi = "o"

            strSQL3 = "select * from drarador45 where taa01 = '" & t1 & "' and taa24 ='1'"
            data_adapter3 = New SqlDataAdapter(strSQL3, CSUD)
            data_set3 = New DataSet
            data_adapter3.Fill(data_set3)
            kk3 = data_set3.Tables(0).Rows.Count - 1

            If kk3 >= 0 Then
                data_row3 = data_set3.Tables(0).Rows(kk3)
                ToolStripTextBox1.Text = Val(data_row3.Item("taa01"))
                bba = Val(ToolStripTextBox1.Text.Trim)
                ToolStripLabel4.Text = data_row3.Item("taa02")
                ToolStripLabel5.Visible = False
                ' Setting DateTimePicker1 and then DomainUpDown2 reruns dedate through their
                ' change events.
                DateTimePicker1.Text = data_row3.Item("taa04")
                DomainUpDown2.Text = data_row3.Item("taa05")
                ComboBox7.Text = data_row3.Item("taa28")
                TextBox10.Text = data_row3.Item("taa03")
                TextBox1.Text = data_row3.Item("taa06")
                TextBox2.Text = data_row3.Item("taa07")
                ComboBox6.Text = data_row3.Item("taa08")
                TextBox4.Text = data_row3.Item("taa09")
                TextBox3.Text = data_row3.Item("taa10")
                TextBox5.Text = data_row3.Item("taa15")
                TextBox11.Text = data_row3.Item("taa16")
                TextBox12.Text = data_row3.Item("taa17")
                TextBox7.Text = data_row3.Item("taa23")
                TextBox8.Text = data_row3.Item("taa29")

                ComboBox3.Text = data_row3.Item("taa11")
                ComboBox4.Text = data_row3.Item("taa12")
                ComboBox5.Text = data_row3.Item("taa13")
                TextBox6.Text = data_row3.Item("taa14")
                ' Checking a radio button runs its CheckedChanged handler, which resets ComboBox2,
                ' ComboBox1 and DomainUpDown1. That is why their stored values taa19, taa20 and
                ' taa30 are loaded only after this block.
                If data_row3.Item("taa18") = "1" Then
                    RadioButton1.Checked = True
                ElseIf data_row3.Item("taa18") = "2" Then
                    RadioButton2.Checked = True
                ElseIf data_row3.Item("taa18") = "3" Then
                    RadioButton3.Checked = True
                ElseIf data_row3.Item("taa18") = "4" Then
                    RadioButton4.Checked = True
                ElseIf data_row3.Item("taa18") = "5" Then
                    RadioButton5.Checked = True
                End If

                DomainUpDown1.Text = data_row3.Item("taa19")
                ComboBox2.Text = data_row3.Item("taa20")
                ComboBox1.Text = data_row3.Item("taa30")
                TextBox9.Text = data_row3.Item("taa25")

                TextBox12.Text = data_row3.Item("taa17")
                ' Loaded from the stored dates, but dedate below recomputes both labels from
                ' DateTimePicker1 and DomainUpDown2.
                Label16.Text = data_row3.Item("taa26")
                Label13.Text = data_row3.Item("taa27")

                ' Rebuilds the grid with 50 blank rows; staff row k then fills grid row k from
                ' taa06, taa21, taa22 and taa09. The query has no ORDER BY, so grid order is
                ' whatever order the server returns.
                DataGridView1.Rows.Clear()
                DataGridView1.Rows.Add(50)
                DataGridView1.EndEdit()

                strSQL2 = "select * from drarador45 where taa01 = '" & t1 & "' and taa24 ='2'"
                data_adapter2 = New SqlDataAdapter(strSQL2, CSUD)
                data_set2 = New DataSet
                data_adapter2.Fill(data_set2)
                kk2 = data_set2.Tables(0).Rows.Count - 1
                If kk2 >= 0 Then
                    With DataGridView1
                        For k = 0 To kk2
                            .Rows(k).Cells(0).Value = data_set2.Tables(0).Rows(k)("taa06")
                            .Rows(k).Cells(1).Value = data_set2.Tables(0).Rows(k)("taa21")
                            .Rows(k).Cells(2).Value = data_set2.Tables(0).Rows(k)("taa22")
                            .Rows(k).Cells(3).Value = data_set2.Tables(0).Rows(k)("taa09")
                        Next
                    End With

                End If
                data_set2.Reset()

                coloring_rows_DataGridView(DataGridView1)
                AutoNumberDataGridRows(DataGridView1)

                Dim dt1 As String = Format(DateTimePicker1.Value, "yyyy/MM/dd")
                dedate(dt1, DomainUpDown2.Text)
                TextBox10.Select()
                TextBox10.Focus()

            Else
                ' No header row exists for t1. The form is cleared as for a new card but keeps
                ' number t1 and boi "o", and ToolStripLabel5 is shown, which
                ' ToolStripButton1_Click and a found card both hide.
                ToolStripTextBox1.Text = t1
                bba = Val(ToolStripTextBox1.Text.Trim)
                ToolStripLabel4.Text = user_name
                ToolStripLabel5.Visible = True

                DateTimePicker1.Value = Now
                DomainUpDown2.Text = "12"
                ComboBox7.Text = "عقد صيانة"
                TextBox10.Text = ""
                TextBox1.Text = ""
                TextBox2.Text = ""
                ComboBox6.Text = ""
                TextBox4.Text = ""
                TextBox3.Text = ""
                TextBox5.Text = ""
                TextBox11.Text = ""
                TextBox12.Text = ""
                TextBox7.Text = ""
                TextBox8.Text = ""
                ComboBox3.Text = ""
                ComboBox4.Text = ""
                ComboBox5.Text = ""
                TextBox6.Text = ""
                RadioButton1.Checked = True
                DomainUpDown1.Text = "01"
                ComboBox2.Text = ComboBox2.Items(0)
                ComboBox1.Text = ComboBox1.Items(0)

                TextBox9.Text = ""
                TextBox12.Text = ""
                Label16.Text = ""
                Label13.Text = ""
                Label15.Text = ""

                DataGridView1.Rows.Clear()
                DataGridView1.Rows.Add(50)
                coloring_rows_DataGridView(DataGridView1)
                AutoNumberDataGridRows(DataGridView1)
                Dim dt1 As String = Format(DateTimePicker1.Value, "yyyy/MM/dd")
                dedate(dt1, DomainUpDown2.Text)
                TextBox10.Select()
                TextBox10.Focus()

            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4212")
        End Try
    End Sub

    ''' <summary>
    ''' Opens the card in the first row in taa01 order, or a new blank card when the table is empty.
    ''' </summary>
    Private Sub ToolStripButton6_Click(sender As Object, e As EventArgs) Handles ToolStripButton6.Click
        Try
            strSQL4 = "select * from drarador45 order by taa01"
            data_adapter4 = New SqlDataAdapter(strSQL4, CSUD)
            data_set4 = New DataSet
            data_adapter4.Fill(data_set4)
            kk4 = data_set4.Tables(0).Rows.Count - 1
            If kk4 >= 0 Then
                data_row4 = data_set4.Tables(0).Rows(0)
                Dim sp1 As Integer = data_row4.Item("taa01")
                Call lod_card(sp1)
            Else
                Call ToolStripButton1_Click(sender, e)
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4213")
        End Try
    End Sub
    ''' <summary>
    ''' Opens the card in the last row in taa01 order, or a new blank card when the table is empty.
    ''' </summary>
    Private Sub ToolStripButton9_Click(sender As Object, e As EventArgs) Handles ToolStripButton9.Click
        Try
            strSQL4 = "select * from drarador45 order by taa01"
            data_adapter4 = New SqlDataAdapter(strSQL4, CSUD)
            data_set4 = New DataSet
            data_adapter4.Fill(data_set4)
            kk4 = data_set4.Tables(0).Rows.Count - 1
            If kk4 >= 0 Then
                data_row4 = data_set4.Tables(0).Rows(kk4)
                Dim sp1 As Integer = data_row4.Item("taa01")
                Call lod_card(sp1)
            Else
                Call ToolStripButton1_Click(sender, e)
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4214")
        End Try
    End Sub

    ''' <summary>
    ''' Steps to the number one below the current one; lod_card turns 0 or less into 1. A number
    ''' with no card opens as a blank form, e.g. from card 5 with card 4 deleted it shows an empty
    ''' card 4.
    ''' </summary>
    Private Sub ToolStripButton7_Click(sender As Object, e As EventArgs) Handles ToolStripButton7.Click
        Call lod_card(Val(ToolStripTextBox1.Text.Trim) - 1)
    End Sub

    ''' <summary>
    ''' Steps up only while the next number is not above the taa01 of the last row in taa01 order:
    ''' showing 7 with last 9 loads 8, and showing 9 does nothing. On an empty table sp1 stays 0, so
    ''' nothing loads.
    ''' </summary>
    Private Sub ToolStripButton8_Click(sender As Object, e As EventArgs) Handles ToolStripButton8.Click
        Dim sp1 As Integer
        Try
            strSQL4 = "select * from drarador45 order by taa01"
            data_adapter4 = New SqlDataAdapter(strSQL4, CSUD)
            data_set4 = New DataSet
            data_adapter4.Fill(data_set4)
            kk4 = data_set4.Tables(0).Rows.Count - 1
            If kk4 >= 0 Then
                data_row4 = data_set4.Tables(0).Rows(kk4)
                sp1 = Val(data_row4.Item("taa01"))
            End If
            If sp1 >= Val(ToolStripTextBox1.Text.Trim) + 1 Then
                Call lod_card(Val(ToolStripTextBox1.Text.Trim) + 1)
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4215")
        End Try
    End Sub

    ''' <summary>
    ''' Deletes every row of card bba after confirmation, which is not asked when close_lan is not
    ''' "1", "2" or "3". The success message follows in any case, since delet_record1 reports errors
    ''' only through its own message. The form keeps showing the deleted card's fields.
    ''' </summary>
    Private Sub ToolStripButton3_Click(sender As Object, e As EventArgs) Handles ToolStripButton3.Click
        Try
            If close_lan = "1" Or close_lan = "3" Then

                If Windows.Forms.MessageBox.Show("هل تريد حذف العقد بالتأكيد", "تنبيه", Windows.Forms.MessageBoxButtons.OKCancel, Windows.Forms.MessageBoxIcon.Information, Windows.Forms.MessageBoxDefaultButton.Button1, Windows.Forms.MessageBoxOptions.RightAlign) <> Windows.Forms.DialogResult.OK Then
                    Exit Sub
                End If
            ElseIf close_lan = "2" Then
                If Windows.Forms.MessageBox.Show("Are you sure you want to delete contract", "Warning", Windows.Forms.MessageBoxButtons.OKCancel, Windows.Forms.MessageBoxIcon.Information, Windows.Forms.MessageBoxDefaultButton.Button1, Windows.Forms.MessageBoxOptions.RightAlign) <> Windows.Forms.DialogResult.OK Then
                    Exit Sub
                End If
            End If

            Call delet_record1("drarador45", "taa01", bba)

            If close_lan = "1" Or close_lan = "3" Then

                MsgBox("تم حذف البطاقة بنجاح", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")

            ElseIf close_lan = "2" Then

                MsgBox("Card has been deleted successfully", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "Warning")

            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4216")
        End Try
    End Sub

    Private Sub ToolStripTextBox1_Click(sender As Object, e As EventArgs) Handles ToolStripTextBox1.Click

    End Sub
    ''' <summary>
    ''' Enter in the number box loads the typed card. Leaving the box loads it too, so any unsaved
    ''' edits on the form are replaced by the stored card.
    ''' </summary>
    Private Sub ToolStripTextBox1_KeyPress(sender As Object, e As KeyPressEventArgs) Handles ToolStripTextBox1.KeyPress
        If e.KeyChar = Chr(13) Then
            Call lod_card(Val(ToolStripTextBox1.Text.Trim))
        End If
    End Sub
    Private Sub ToolStripTextBox1_Leave(sender As Object, e As EventArgs) Handles ToolStripTextBox1.Leave
        Call lod_card(Val(ToolStripTextBox1.Text.Trim))
    End Sub

    ''' <summary>
    ''' Any change of start date recomputes the end date and the status.
    ''' </summary>
    Private Sub DateTimePicker1_ValueChanged(sender As Object, e As EventArgs) Handles DateTimePicker1.ValueChanged
        Dim dt1 As String = Format(DateTimePicker1.Value, "yyyy/MM/dd")
        dedate(dt1, DomainUpDown2.Text)
    End Sub
    ''' <summary>
    ''' Computes the end date of a contract that starts on t1 (yyyy/MM/dd text) and runs for t2
    ''' months. It writes the start to Label16 and the end to Label13, and sets Label15 to the open
    ''' or ended status. Year, month and day are read from characters 0-3, 5-6 and 8-9 of t1.
    ''' </summary>
    Sub dedate(ByVal t1 As String, ByVal t2 As String)
        Dim new_month As Integer
        Dim new_year As Integer
        Try
            Dim k333 As String = t1.Substring(0, 4)
            Dim k444 As String = t1.Substring(5, 2)
            Dim k555 As String = t1.Substring(8, 2)
            ' k666 is the start month plus the month count, and each band below folds it back into
            ' 1 to 12 while adding whole years. Month 11 plus 12 gives 23, which becomes month 11
            ' of the next year; 61 and 62 add five years. Above 62 the method returns and leaves
            ' the labels as they were.
            Dim k666 As Integer = Val(k444) + Val(t2)
            If k666 > 62 Then
                Exit Sub
            ElseIf k666 > 60 Then
                new_month = k666 - 60
                new_year = k333 + 5
            ElseIf k666 > 48 Then
                new_month = k666 - 48
                new_year = k333 + 4
            ElseIf k666 > 36 Then
                new_month = k666 - 36
                new_year = k333 + 3
            ElseIf k666 > 24 Then
                new_month = k666 - 24
                new_year = k333 + 2
            ElseIf k666 > 12 Then
                new_month = k666 - 12
                new_year = k333 + 1
            ElseIf k666 <= 12 Then
                new_month = k666
                new_year = k333
            End If
            Dim month_s As String
            If new_month <= 9 Then
                month_s = "0" & new_month
            Else
                month_s = new_month
            End If
            Dim o1 As String
            Dim dtp1 As DateTimePicker
            Dim dt12 As String
            ' A start on day 01 ends on the last day of the month before the end month: the code
            ' builds day 01 of the end month and subtracts one day. A start in month 3 with 12
            ' months therefore ends on the last day of month 2 of the next year.
            If k555 = "01" Then

                dtp1 = New DateTimePicker
                o1 = new_year & "/" & month_s & "/" & k555
                dtp1.Value = o1
                dtp1.Value = dtp1.Value.AddDays(-1)
                o1 = Format(dtp1.Value, "yyyy/MM/dd")

            Else
                ' For any other day the day number is lowered by one, capped at the last day of the
                ' end month, and zero-padded, so day 15 gives 14.
                Dim k777 As String = Math.Min(CInt(k555) - 1, Date.DaysInMonth(new_year, new_month))
                If k777 <= 9 Then
                    k777 = "0" & k777
                Else
                    k777 = k777
                End If
                o1 = new_year & "/" & month_s & "/" & k777
            End If
            Label16.Text = t1
            Label13.Text = o1

            dtp1 = New DateTimePicker
            dtp1.Value = Now
            dt12 = Format(dtp1.Value, "yyyy/MM/dd")
            ' Both sides are zero-padded yyyy/MM/dd text, so comparing them as strings orders them
            ' as dates; an end date equal to today counts as ended. Label15 gets the open status
            ' in dark green, or the ended status in red.
            If o1 > dt12 Then
                Label15.Text = "عقد مفتوح"
                Label15.ForeColor = Color.DarkGreen
            Else
                Label15.Text = "عقد منتهي"
                Label15.ForeColor = Color.Red
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4217")
        End Try
    End Sub

    ''' <summary>
    ''' A month count of 1 or less, or of 50 or more, is replaced by "01"; e.g. 60 becomes 01, while
    ''' 2 to 49 stay. The comparison with "50" converts the string to a number. The end date is then
    ''' recomputed.
    ''' </summary>
    Private Sub DomainUpDown2_TextChanged(sender As Object, e As EventArgs) Handles DomainUpDown2.TextChanged
        If Val(DomainUpDown2.Text.Trim) <= 1 Or Val(DomainUpDown2.Text.Trim) >= "50" Then
            DomainUpDown2.Text = "01"
        End If
        Dim dt1 As String = Format(DateTimePicker1.Value, "yyyy/MM/dd")
        dedate(dt1, DomainUpDown2.Text)
    End Sub

    ''' <summary>
    ''' Same clamping and recompute when a value is picked from the list rather than typed.
    ''' </summary>
    Private Sub DomainUpDown2_SelectedItemChanged(sender As Object, e As EventArgs) Handles DomainUpDown2.SelectedItemChanged
        If Val(DomainUpDown2.Text.Trim) <= 1 Or Val(DomainUpDown2.Text.Trim) >= "50" Then
            DomainUpDown2.Text = "01"
        End If
        Dim dt1 As String = Format(DateTimePicker1.Value, "yyyy/MM/dd")
        dedate(dt1, DomainUpDown2.Text)
    End Sub

    Private Sub ToolStrip2_ItemClicked(sender As Object, e As ToolStripItemClickedEventArgs) Handles ToolStrip2.ItemClicked

    End Sub

    ''' <summary>
    ''' Kind 3, which the report prints as daily, needs no extra value, so ComboBox2, ComboBox1,
    ''' DomainUpDown1 and DateTimePicker2 are all reset to defaults and disabled.
    ''' </summary>
    Private Sub RadioButton3_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButton3.CheckedChanged
        Try
            If RadioButton3.Checked Then
                ComboBox2.Text = ComboBox2.Items(0)
                ComboBox2.Enabled = False
                ComboBox1.Text = ComboBox1.Items(0)
                ComboBox1.Enabled = False
                DomainUpDown1.Text = "01"
                DomainUpDown1.Enabled = False
                DateTimePicker2.Enabled = False
                DateTimePicker2.Text = "01/01"
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Kind 2, weekly: only ComboBox2 stays enabled, and the report prints its value (taa20) after
    ''' the weekly text.
    ''' </summary>
    Private Sub RadioButton2_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButton2.CheckedChanged
        Try
            If RadioButton2.Checked Then
                ComboBox2.Text = ComboBox2.Items(0)
                ComboBox2.Enabled = True
                ComboBox1.Text = ComboBox1.Items(0)
                ComboBox1.Enabled = False
                DomainUpDown1.Text = "01"
                DomainUpDown1.Enabled = False
                DateTimePicker2.Enabled = False
                DateTimePicker2.Text = "01/01"
            End If
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Kind 1, monthly: only DomainUpDown1 stays enabled, and its value (taa19) is the day the
    ''' report prints.
    ''' </summary>
    Private Sub RadioButton1_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButton1.CheckedChanged
        Try
            If RadioButton1.Checked Then
                ComboBox2.Text = ComboBox2.Items(0)
                ComboBox2.Enabled = False
                DomainUpDown1.Text = "01"
                DomainUpDown1.Enabled = True
                ComboBox1.Enabled = False
                ComboBox1.Text = ComboBox1.Items(0)
                DateTimePicker2.Enabled = False
                DateTimePicker2.Text = "01/01"
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Kind 4: only ComboBox1 stays enabled, and the report prints its value (taa30) after the
    ''' "every" text.
    ''' </summary>
    Private Sub RadioButton4_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButton4.CheckedChanged
        Try
            If RadioButton4.Checked Then
                ComboBox2.Text = ComboBox2.Items(0)
                ComboBox2.Enabled = False
                ComboBox1.Text = ComboBox1.Items(0)
                ComboBox1.Enabled = True
                DomainUpDown1.Text = "01"
                DomainUpDown1.Enabled = False
                DateTimePicker2.Enabled = False
                DateTimePicker2.Text = "01/01"
            End If
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Rebuilds the caltevik rows for tarkhname from the stored card and opens the contract report.
    ''' The card is first reloaded through ToolStripTextBox1_Leave, so the report shows what is
    ''' stored in drarador45, not unsaved edits.
    ''' </summary>
    Private Sub ToolStripButton4_Click(sender As Object, e As EventArgs) Handles ToolStripButton4.Click
        Try
            delet_caltevik_n("caltevik", "hamza40", tarkhname)
            Call ToolStripTextBox1_Leave(sender, e)
            Dim ino1 As String = ToolStripTextBox1.Text.Trim
            ' ORDER BY taa24 puts the header row ('1') first, at i = 0, and the staff rows ('2')
            ' after it, which the branch below relies on.
            strSQL2 = "select * from drarador45 where taa01 = @ino1 order by taa24 "
            data_adapter2 = New SqlDataAdapter(strSQL2, CSUD)
            data_adapter2.SelectCommand.Parameters.AddWithValue("@ino1", ino1)
            data_set2 = New DataSet
            data_adapter2.Fill(data_set2)
            kk2 = data_set2.Tables(0).Rows.Count - 1
            If kk2 >= 0 Then
                For i = 0 To kk2
                    data_row2 = data_set2.Tables(0).Rows(i)
                    If i = 0 Then

                        ' taa18 picks the schedule text: 3 is daily, 2 is weekly plus taa20, 1 is
                        ' monthly on day taa19, 4 is "every" plus taa30 and 5 is yearly in taa30.
                        If data_row2("taa18") = 3 Then
                            kindd_02 = "يومية"
                        ElseIf data_row2("taa18") = 2 Then
                            kindd_02 = "اسبوعية يوم " & data_row2("taa20")
                        ElseIf data_row2("taa18") = 1 Then
                            kindd_02 = "شهرية في يوم " & data_row2("taa19")
                        ElseIf data_row2("taa18") = 4 Then
                            kindd_02 = "كل " & data_row2("taa30")
                        ElseIf data_row2("taa18") = 5 Then
                            kindd_02 = "سنوية في " & data_row2("taa30")
                        End If

                        ' The header goes out as a single caltevik row. It carries tarkhname, most
                        ' card fields from taa31 down to taa01 with kindd_02 in place of taa18,
                        ' and fixed Arabic captions for the staff columns (mobile, work site, job,
                        ' employee name).
                        Insert_record_caltevik("caltevik", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", tarkhname, "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", data_row2.Item("taa23"), data_row2.Item("taa31"), data_row2.Item("taa30"), data_row2.Item("taa29"), data_row2.Item("taa28"), data_row2.Item("taa27"), data_row2.Item("taa26"), data_row2.Item("taa25"), "", "الجوال", "موقع العمل", "الوظيفة", "اسم الموظف", data_row2.Item("taa20"), data_row2.Item("taa19"), kindd_02, data_row2.Item("taa17"), data_row2.Item("taa16"), data_row2.Item("taa15"), data_row2.Item("taa14"), data_row2.Item("taa13"), data_row2.Item("taa12"), data_row2.Item("taa11"), data_row2.Item("taa10"), data_row2.Item("taa09"), data_row2.Item("taa08"), data_row2.Item("taa07"), data_row2.Item("taa06"), data_row2.Item("taa05"), data_row2.Item("taa04"), data_row2.Item("taa03"), data_row2.Item("taa02"), Val(data_row2.Item("taa01")), "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "")

                    Else

                        ' Each staff row becomes a caltevik row numbered by i, so the first staff
                        ' row is 1; it carries taa09, taa22, taa21 and taa06.
                        Call Insert_record_caltevik("caltevik", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", tarkhname, "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", i, data_row2.Item("taa09"), data_row2.Item("taa22"), data_row2.Item("taa21"), data_row2.Item("taa06"), "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "")
                    End If
                Next
            Else
                ' A number with no stored rows opens no report.
                Exit Sub
            End If
            ' lode_rep names the report for Form76 and is cleared again as soon as Show returns.
            lode_rep = "Report221.rdlc"
            Dim f76 As New Form76
            f76.Text = "معاينة عقد الصيانة"
            f76.Show()
            lode_rep = ""
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4662")
        End Try
    End Sub

    ''' <summary>
    ''' Kind 5, yearly: only DateTimePicker2 is enabled and set to "01/01", and the report prints
    ''' taa30, the ComboBox1 value, after the yearly text.
    ''' </summary>
    Private Sub RadioButton5_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButton5.CheckedChanged
        If RadioButton5.Checked Then
            ComboBox2.Text = ComboBox2.Items(0)
            ComboBox2.Enabled = False
            DomainUpDown1.Text = "01"
            DomainUpDown1.Enabled = False
            ComboBox1.Enabled = False
            ComboBox1.Text = ComboBox1.Items(0)
            DateTimePicker2.Enabled = True
            DateTimePicker2.Value = "01/01"
        End If
    End Sub
End Class
