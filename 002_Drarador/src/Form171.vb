' Creates, loads, browses, replaces and deletes contract cards in drarador33, each with a grid of
' staff rows. ToolStripButton1_Click prepares a new card and sets boi to "n", while lod_card fills
' the form from a stored card and sets boi to "o". The save button reads boi and calls either
' saave, which inserts, or updatee, which deletes the card and inserts it again. Both write paths
' first run lap_datagridveiw1 to set cr11, then write each row through insert_record001 as fifty
' positional values. dedate derives the end date and the open or ended status from the start date
' and month count whenever either changes, and handlers share bba, boi, old_comp1 and cr11 as
' form-level state.
Imports System.Data.SqlClient

''' <summary>
''' Contract card form over table drarador33. A card is one header row (taa24 = '1') plus one row per
''' staff member (taa24 = '2'), all with the same card number in taa01.
''' </summary>
Public Class Form171
    ''' <summary>
    ''' mnuColoring supplies the toolstrip colors for the default look; mnuColoring1 is used only
    ''' when lod_card shows a card whose taa28 holds the second contract-type text.
    ''' </summary>
    Private mnuColoring As New MenuColoring
    Private mnuColoring1 As New MenuColoring1
    ''' <summary>
    ''' Adapters, data sets and rows are numbered by job: 1 finds the next number for a new card, 2
    ''' serves lookup lists and staff rows, 3 the card header, 4 navigation, and 5 the company
    ''' rename in updatee.
    ''' </summary>
    Private data_adapter5 As SqlDataAdapter
    Private data_adapter4 As SqlDataAdapter
    Private data_adapter3 As SqlDataAdapter
    Private data_adapter2 As SqlDataAdapter
    Private data_adapter1 As SqlDataAdapter
    Private data_set5 As New DataSet
    Private data_set4 As New DataSet
    Private data_set3 As New DataSet
    Private data_set2 As New DataSet
    Private data_set1 As New DataSet
    Private data_row5 As DataRow
    Private data_row4 As DataRow
    Private data_row3 As DataRow
    Private data_row2 As DataRow
    Private data_row1 As DataRow
    Dim strSQL5 As String
    Dim strSQL4 As String
    Dim strSQL3 As String
    Dim strSQL2 As String
    Dim strSQL1 As String
    ''' <summary>
    ''' Each kk holds Rows.Count - 1 of the latest fill, so -1 means no rows and the For loops that
    ''' run up to it do nothing.
    ''' </summary>
    Dim kk5, kk4, kk3, kk2, kk1 As Integer
    ''' <summary>
    ''' taab is the number proposed for a new card, bba is the number that updatee and the delete
    ''' button act on, and rrr1 is the radio choice stored in taa18 as 1 or 2.
    ''' </summary>
    Dim taab, bba, rrr1 As Integer
    ''' <summary>
    ''' boi selects the save path ("n" inserts, "o" replaces), dtt1 is the start date as yyyy/MM/dd
    ''' for taa04, and old_comp1 is the company name in taa07 as last loaded or saved.
    ''' </summary>
    Dim boi, dtt1, old_comp1 As String
    ''' <summary>
    ''' Index of the last grid row counted by lap_datagridveiw1; -1 when the first row is empty.
    ''' </summary>
    Dim cr11 As Integer

    Private Sub ToolStripButton11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton11.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' New-card button: proposes the next card number, resets every input to its default, refills
    ''' the lookup combo boxes from existing header rows and recomputes the end date.
    ''' </summary>
    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        Try
            ToolStripLabel4.Text = user_name
            ToolStripLabel9.Text = ""
            ProgressBar1.Value = 0
            ' ABS makes the order numeric, so with cards 9 and 10 the top row is 10 and taab
            ' becomes 11; with no rows kk1 is -1 and numbering starts at 1.
            strSQL1 = "select top 1 * from drarador33 order by ABS(taa01) DESC"
            data_adapter1 = New SqlDataAdapter(strSQL1, CSUD)
            data_set1 = New DataSet()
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
            bba = Val(ToolStripTextBox1.Text.Trim)
            ' Marks the form as holding an unsaved card, so the save button inserts through saave
            ' rather than replacing.
            boi = "n"
            ' Hiding this label is what lets the save button proceed; lod_card shows it for a
            ' number that has no card.
            ToolStripLabel5.Visible = False
            DateTimePicker1.Value = Now
            TextBox10.Text = ""
            TextBox1.Text = ""
            DomainUpDown1.Text = "01"
            DomainUpDown2.Text = "12"
            TextBox2.Text = ""
            ComboBox7.Text = "عقد ترخيص"
            TextBox4.Text = ""

            TextBox5.Text = ""
            TextBox6.Text = ""
            TextBox7.Text = "1"
            TextBox8.Text = "0"
            TextBox9.Text = ""
            RadioButton1.Checked = True
            ComboBox1.Text = "محاسبة عامة"
            ComboBox2.Text = "السبت"
            Label16.Text = ""
            Label13.Text = ""
            Label15.Text = ""
            DataGridView1.Rows.Clear()
            ' Thirty blank rows to type staff into; lap_datagridveiw1 later counts filled rows
            ' from the top down to the first empty one.
            DataGridView1.Rows.Add(30)

            Me.BackColor = SystemColors.GradientInactiveCaption

            Me.ToolStrip1.Renderer = New ToolStripProfessionalRenderer(mnuColoring)
            Me.ToolStrip2.Renderer = New ToolStripProfessionalRenderer(mnuColoring)
            PictureBox1.Visible = False
            coloring_rows_DataGridView(DataGridView1)
            AutoNumberDataGridRows(DataGridView1)

            ' Lets the form repaint before the database queries below run.
            Application.DoEvents()
            Dim vc As String
            vc = Format(DateTimePicker1.Value, "yyyy/MM/dd")
            ' Fills Label16, Label13 and Label15 for today's date and the default of 12 months.
            dedate(vc, DomainUpDown2.Text)


            ' The four lists below are built the same way from header rows only (taa24 = '1'),
            ' from taa11, taa12, taa13 and taa08 in turn.
            ComboBox3.Items.Clear()
            strSQL2 = "select * from drarador33 where taa24 ='1' order by taa11"
            data_adapter2 = New SqlDataAdapter(strSQL2, CSUD)
            data_set2 = New DataSet()
            data_adapter2.Fill(data_set2)
            kk2 = data_set2.Tables(0).Rows.Count - 1
            ' Rows arrive sorted by the column, so equal values sit together, and comparing each
            ' value with the previous one added keeps one copy of each; sorted A, A, B yields A,
            ' B.
            For rr2 = 0 To kk2
                Dim last_rr2 As String
                data_row2 = data_set2.Tables(0).Rows(rr2)
                If rr2 = 0 Then
                    last_rr2 = data_row2.Item("taa11")
                    ComboBox3.Items.Add(last_rr2)
                Else
                    Dim t1 As String = data_row2.Item("taa11")
                    If t1 <> last_rr2 Then
                        ComboBox3.Items.Add(t1)
                        last_rr2 = t1
                    End If
                End If
            Next rr2
            ComboBox3.Text = ""
            ComboBox4.Items.Clear()
            strSQL2 = "select * from drarador33 where taa24 ='1' order by taa12"
            data_adapter2 = New SqlDataAdapter(strSQL2, CSUD)
            data_set2 = New DataSet()
            data_adapter2.Fill(data_set2)
            kk2 = data_set2.Tables(0).Rows.Count - 1
            For rr2 = 0 To kk2
                Dim last_rr2 As String
                data_row2 = data_set2.Tables(0).Rows(rr2)
                If rr2 = 0 Then
                    last_rr2 = data_row2.Item("taa12")
                    ComboBox4.Items.Add(last_rr2)
                Else
                    Dim t1 As String = data_row2.Item("taa12")
                    If t1 <> last_rr2 Then
                        ComboBox4.Items.Add(t1)
                        last_rr2 = t1
                    End If
                End If
            Next rr2
            ComboBox4.Text = ""

            ComboBox5.Items.Clear()
            strSQL2 = "select * from drarador33 where taa24 ='1' order by taa13"
            data_adapter2 = New SqlDataAdapter(strSQL2, CSUD)
            data_set2 = New DataSet()
            data_adapter2.Fill(data_set2)
            kk2 = data_set2.Tables(0).Rows.Count - 1
            For rr2 = 0 To kk2
                Dim last_rr2 As String
                data_row2 = data_set2.Tables(0).Rows(rr2)
                If rr2 = 0 Then
                    last_rr2 = data_row2.Item("taa13")
                    ComboBox5.Items.Add(last_rr2)
                Else
                    Dim t1 As String = data_row2.Item("taa13")
                    If t1 <> last_rr2 Then
                        ComboBox5.Items.Add(t1)
                        last_rr2 = t1
                    End If
                End If
            Next rr2
            ComboBox5.Text = ""


            ComboBox6.Items.Clear()
            strSQL2 = "select * from drarador33 where taa24 ='1' order by taa08"
            data_adapter2 = New SqlDataAdapter(strSQL2, CSUD)
            data_set2 = New DataSet()
            data_adapter2.Fill(data_set2)
            kk2 = data_set2.Tables(0).Rows.Count - 1
            For rr2 = 0 To kk2
                Dim last_rr2 As String
                data_row2 = data_set2.Tables(0).Rows(rr2)
                If rr2 = 0 Then
                    last_rr2 = data_row2.Item("taa08")
                    ComboBox6.Items.Add(last_rr2)
                Else
                    Dim t1 As String = data_row2.Item("taa08")
                    If t1 <> last_rr2 Then
                        ComboBox6.Items.Add(t1)
                        last_rr2 = t1
                    End If
                End If
            Next rr2
            ComboBox6.Text = ""
            ' Puts the cursor in the first input for the new card.
            TextBox10.Select()
            TextBox10.Focus()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4205")
        End Try
    End Sub

    ''' <summary>
    ''' Writes 1, 2, 3 and so on into the row headers of dgv, skipping the new-row placeholder; the
    ''' header width is set on DataGridView1 whatever grid is passed.
    ''' </summary>
    Public Sub AutoNumberDataGridRows(ByVal dgv As DataGridView)
        Try
            DataGridView1.RowHeadersWidth = 55
            Dim r As Integer = 1

            For Each row As DataGridViewRow In dgv.Rows
                If Not row.IsNewRow Then
                    row.HeaderCell.Value = r.ToString
                    r += 1
                End If
            Next
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2137")
        End Try
    End Sub
    ''' <summary>
    ''' Alternates row colors starting with Lavender on row 0; gg records whether the previous row
    ''' was Lavender, so rows 0, 1, 2 come out Lavender, Ivory, Lavender.
    ''' </summary>
    Public Sub coloring_rows_DataGridView(ByVal dgv As DataGridView)
        Try
            Dim gg As Integer

            For n As Integer = 0 To dgv.Rows.Count - 1
                If n = 0 Then
                    dgv.Rows(n).DefaultCellStyle.BackColor = Color.Lavender
                    gg = 1
                Else
                    If gg = 1 Then
                        dgv.Rows(n).DefaultCellStyle.BackColor = Color.Ivory
                        gg = 0
                    Else
                        dgv.Rows(n).DefaultCellStyle.BackColor = Color.Lavender
                        gg = 1
                    End If
                End If

            Next
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2135")
        End Try
    End Sub


    ''' <summary>
    ''' Narrows the ComboBox4 list to the distinct taa12 values of header rows whose taa11 matches
    ''' the chosen ComboBox3 text, bound as a parameter, and clears the current ComboBox4 text.
    ''' </summary>
    Private Sub ComboBox3_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox3.SelectedIndexChanged
        Try
            ComboBox4.Items.Clear()
            strSQL2 = "select * from drarador33 where taa24 ='1' and taa11 = @taa11 order by taa12"
            data_adapter2 = New SqlDataAdapter(strSQL2, CSUD)
            data_adapter2.SelectCommand.Parameters.AddWithValue("@taa11", ComboBox3.Text.Trim)
            data_set2 = New DataSet()
            data_adapter2.Fill(data_set2)
            kk2 = data_set2.Tables(0).Rows.Count - 1
            For rr2 = 0 To kk2
                Dim last_rr2 As String
                data_row2 = data_set2.Tables(0).Rows(rr2)
                If rr2 = 0 Then
                    last_rr2 = data_row2.Item("taa12")
                    ComboBox4.Items.Add(last_rr2)
                Else
                    Dim t1 As String = data_row2.Item("taa12")
                    If t1 <> last_rr2 Then
                        ComboBox4.Items.Add(t1)
                        last_rr2 = t1
                    End If
                End If
            Next rr2
            ComboBox4.Text = ""
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4889")
        End Try
    End Sub

    ''' <summary>
    ''' Same alternation as coloring_rows_DataGridView but with Khaki in place of Lavender; lod_card
    ''' uses it for the second contract type.
    ''' </summary>
    Public Sub coloring_rows_DataGridView1(ByVal dgv As DataGridView)
        Try
            Dim gg As Integer

            For n As Integer = 0 To dgv.Rows.Count - 1
                If n = 0 Then
                    dgv.Rows(n).DefaultCellStyle.BackColor = Color.Khaki
                    gg = 1
                Else
                    If gg = 1 Then
                        dgv.Rows(n).DefaultCellStyle.BackColor = Color.Ivory
                        gg = 0
                    Else
                        dgv.Rows(n).DefaultCellStyle.BackColor = Color.Khaki
                        gg = 1
                    End If
                End If

            Next
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2135")
        End Try
    End Sub


    ''' <summary>
    ''' mhm172 carries a card number from elsewhere in the program; zero opens the form on a new
    ''' card, and any other value fills two lookup lists and loads that card.
    ''' </summary>
    Private Sub Form170_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            Me.ToolStrip1.Renderer = New ToolStripProfessionalRenderer(mnuColoring)
            Me.ToolStrip2.Renderer = New ToolStripProfessionalRenderer(mnuColoring)

            ToolStripLabel1.Text = comp_name
            If mhm172 = 0 Then

                ToolStripButton1_Click(sender, e)
            Else

                ComboBox6.Items.Clear()
                strSQL2 = "select * from drarador33 where taa24 ='1' order by taa08"
                data_adapter2 = New SqlDataAdapter(strSQL2, CSUD)
                data_set2 = New DataSet()
                data_adapter2.Fill(data_set2)
                kk2 = data_set2.Tables(0).Rows.Count - 1
                For rr2 = 0 To kk2
                    Dim last_rr2 As String
                    data_row2 = data_set2.Tables(0).Rows(rr2)
                    If rr2 = 0 Then
                        last_rr2 = data_row2.Item("taa08")
                        ComboBox6.Items.Add(last_rr2)
                    Else
                        Dim t1 As String = data_row2.Item("taa08")
                        If t1 <> last_rr2 Then
                            ComboBox6.Items.Add(t1)
                            last_rr2 = t1
                        End If
                    End If
                Next rr2
                ComboBox6.Text = ""


                ComboBox3.Items.Clear()
                strSQL2 = "select * from drarador33 where taa24 ='1' order by taa11"
                data_adapter2 = New SqlDataAdapter(strSQL2, CSUD)
                data_set2 = New DataSet()
                data_adapter2.Fill(data_set2)
                kk2 = data_set2.Tables(0).Rows.Count - 1
                For rr2 = 0 To kk2
                    Dim last_rr2 As String
                    data_row2 = data_set2.Tables(0).Rows(rr2)
                    If rr2 = 0 Then
                        last_rr2 = data_row2.Item("taa11")
                        ComboBox3.Items.Add(last_rr2)
                    Else
                        Dim t1 As String = data_row2.Item("taa11")
                        If t1 <> last_rr2 Then
                            ComboBox3.Items.Add(t1)
                            last_rr2 = t1
                        End If
                    End If
                Next rr2
                ComboBox3.Text = ""

                lod_card(mhm172)
                ' Resetting the number means the next opening of the form starts on a new card
                ' unless a caller sets it again.
                mhm172 = 0
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4206")
        End Try

    End Sub
    ''' <summary>
    ''' Sets cr11 to the index of the last consecutive grid row whose first cell has text, counting
    ''' from row 0; with rows 0 to 2 filled and row 3 empty, cr11 ends at 2.
    ''' </summary>
    Public Sub lap_datagridveiw1()
        '***************ادخال المعلومات من الداتا جريد فيو
        cr11 = -1
        Try
            ' The loop bound exceeds the 30 or 50 rows the grid gets, so when no empty row is met
            ' the index runs past the end, the exception lands in the empty Catch, and cr11 keeps
            ' the last row counted.
            For ii111 As Integer = 0 To 1000
                Dim as1 As String = DataGridView1.Rows(ii111).Cells(0).Value
                ' An empty cell's Value is Nothing, and in Visual Basic Nothing compares equal to
                ' "", so it also stops the count.
                If as1 = "" Then
                    Exit For
                Else
                    cr11 = cr11 + 1
                End If
            Next ii111
        Catch ex As Exception
        End Try
    End Sub


    ''' <summary>
    ''' Save button: validates, asks for confirmation, then inserts a new card or replaces the
    ''' loaded one depending on boi.
    ''' </summary>
    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click

        Try

            ' The label is visible only after lod_card found no card for the typed number; saving
            ' is refused in that state.
            If ToolStripLabel5.Visible = True Then
                Exit Sub
            End If

            ' A value in ComboBox3, stored in taa11, is required before anything is written.
            If ComboBox3.Text.Trim = "" Then
                MsgBox("الرجاء اختيار البلد", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
                ComboBox3.Select()
                ComboBox3.Focus()
                Exit Sub
            End If


            If MessageBox.Show("هل تريد حفظ المعلومات بالتأكيد", "تنبيه", MessageBoxButtons.OKCancel, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign) = System.Windows.Forms.DialogResult.OK Then
                Me.Cursor = Cursors.WaitCursor
                ProgressBar1.Value = 0
                lap_datagridveiw1()
                ProgressBar1.Value = 20
                ' Commits any cell still being edited so saave and updatee read its value.
                DataGridView1.EndEdit()
                ' Stored as text; this format also lets dedate split it and lod_card parse it
                ' back.
                dtt1 = Format(DateTimePicker1.Value, "yyyy/MM/dd")

                ' rrr1 is an Integer, so the strings convert to 1 or 2; if neither button is
                ' checked it keeps its previous value.
                If RadioButton1.Checked = True Then
                    rrr1 = "1"
                ElseIf RadioButton2.Checked = True Then
                    rrr1 = "2"
                End If

                If boi = "n" Then
                    ProgressBar1.Value = 30
                    saave()
                    ' After a successful insert the form resets to a fresh card; saave has no
                    ' Catch of its own, so a failed insert skips this reset and is reported by the
                    ' Catch below.
                    ToolStripButton1_Click(sender, e)

                ElseIf boi = "o" Then

                    ' A non-positive current number leaves nothing to replace, so the save stops
                    ' here.
                    If bba <= 0 Then
                        Exit Sub
                    End If
                    updatee(bba)

                End If
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4207")
        Finally
            Me.Cursor = Cursors.Default
            ProgressBar1.Value = 0
        End Try

    End Sub


    ''' <summary>
    ''' Inserts the header row and one staff row per counted grid row under a newly computed card
    ''' number; it expects dtt1, rrr1 and cr11 already set by the save button.
    ''' </summary>
    Public Sub saave()
        ProgressBar1.Value = 40
        ' The number is recomputed here from the last row in taa01 order rather than taken from
        ' ToolStripTextBox1; with a last taa01 of 7, ff becomes 8, and an empty table gives 1.
        strSQL2 = "select * from drarador33 order by taa01"
        data_adapter2 = New SqlDataAdapter(strSQL2, CSUD)
        data_set2 = New DataSet()
        data_adapter2.Fill(data_set2)
        kk2 = data_set2.Tables(0).Rows.Count - 1
        Dim ff As String
        If kk2 >= 0 Then
            data_row2 = data_set2.Tables(0).Rows(kk2)
            ff = Val(data_row2.Item("taa01"))
            ff = ff + 1
        Else
            ff = 1
        End If
        ProgressBar1.Value = 50
        ' Header row: position 24 carries "1", the staff positions 21 and 22 stay empty, and
        ' position 29 is left blank because no editor exists yet.
        insert_record001("drarador33", ff, ToolStripLabel4.Text, TextBox10.Text.Trim, dtt1, DomainUpDown2.Text.Trim, TextBox1.Text.Trim, TextBox2.Text.Trim, ComboBox6.Text.Trim, TextBox4.Text.Trim, TextBox5.Text.Trim, ComboBox3.Text.Trim, ComboBox4.Text.Trim, ComboBox5.Text.Trim, TextBox6.Text.Trim, ComboBox1.Text.Trim, Val(TextBox7.Text.Trim), Val(TextBox8.Text.Trim), rrr1, DomainUpDown1.Text, ComboBox2.Text, "", "", "", "1", TextBox9.Text.Trim, Label16.Text, Label13.Text, ComboBox7.Text, "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "")

        ProgressBar1.Value = 75
        '************ادخال المعلومات من الداتا جريد فيو
        For ii111 As Integer = 0 To cr11
            ' Staff row: grid cells Column2, Column1, Column12 and Column13 go to positions 6, 9,
            ' 21 and 22 in place of header values, position 24 is "2", and the other fields repeat
            ' the header so every row of the card carries them.
            insert_record001("drarador33", ff, ToolStripLabel4.Text, TextBox10.Text.Trim, dtt1, DomainUpDown2.Text.Trim, DataGridView1.Rows(ii111).Cells("Column2").Value, TextBox2.Text.Trim, ComboBox6.Text.Trim, DataGridView1.Rows(ii111).Cells("Column1").Value, TextBox5.Text.Trim, ComboBox3.Text.Trim, ComboBox4.Text.Trim, ComboBox5.Text.Trim, TextBox6.Text.Trim, ComboBox1.Text.Trim, Val(TextBox7.Text.Trim), Val(TextBox8.Text.Trim), rrr1, DomainUpDown1.Text, ComboBox2.Text, DataGridView1.Rows(ii111).Cells("Column12").Value, DataGridView1.Rows(ii111).Cells("Column13").Value, "", "2", TextBox9.Text.Trim, Label16.Text, Label13.Text, ComboBox7.Text, "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "")

        Next


        ProgressBar1.Value = 100
        MsgBox("تم اضافة البطاقة بنجاح", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
    End Sub
    Public Sub insert_record001(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, _
                           ByVal t3 As String, ByVal t4 As String, ByVal t5 As String, ByVal t6 As String, _
                           ByVal t7 As String, ByVal t8 As String, ByVal t9 As String, ByVal t10 As String, _
                           ByVal t11 As String, ByVal t12 As String, ByVal t13 As String, ByVal t14 As String, _
                           ByVal t15 As String, ByVal t16 As String, ByVal t17 As String, ByVal t18 As String, _
                           ByVal t19 As String, ByVal t20 As String, ByVal t21 As String, ByVal t22 As String, _
                           ByVal t23 As String, ByVal t24 As String, ByVal t25 As String, ByVal t26 As String, _
                           ByVal t27 As String, ByVal t28 As String, ByVal t29 As String, ByVal t30 As String, _
                           ByVal t31 As String, ByVal t32 As String, ByVal t33 As String, ByVal t34 As String, _
                           ByVal t35 As String, ByVal t36 As String, ByVal t37 As String, ByVal t38 As String, _
                           ByVal t39 As String, ByVal t40 As String, ByVal t41 As String, ByVal t42 As String, _
                           ByVal t43 As String, ByVal t44 As String, ByVal t45 As String, ByVal t46 As String, _
                           ByVal t47 As String, ByVal t48 As String, ByVal t49 As String, ByVal t50 As String)
        ' Create new command.
        oCmd = New SqlCommand()
        ' Each call opens its own connection and closes it in Finally, so one card save opens one
        ' connection per row written.
        oCmd.Connection = New SqlConnection(CSUD)
        Dim oCmdx As New SqlCommand("", oCmd.Connection)
        Try
            ' open connection.
            oCmd.Connection.Open()

            ' insert command.
            Dim values() As String = {t1, t2, t3, t4, t5, t6, t7, t8, t9, t10, t11, t12, t13, t14, t15, t16, t17, t18, t19, t20, t21, t22, t23, t24, t25, t26, t27, t28, t29, t30, t31, t32, t33, t34, t35, t36, t37, t38, t39, t40, t41, t42, t43, t44, t45, t46, t47, t48, t49, t50}
            ' Builds the parameter names @p1 to @p50 to match the fifty values one for one.
            Dim names(values.Length - 1) As String
            For i As Integer = 0 To values.Length - 1
                names(i) = "@p" & (i + 1)
                ' Nothing arguments, such as empty grid cells, are bound as empty strings rather
                ' than left unset.
                oCmdx.Parameters.AddWithValue(names(i), If(values(i), ""))
            Next
            ' With no column list, SQL Server fills the table's columns in declared order, so
            ' position n lands in the nth column and the number of values must equal the table's
            ' column count.
            oCmdx.CommandText = "insert into " & table_name & " values ( " & String.Join(",", names) & ")"
            oCmdx.ExecuteNonQuery()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4209")
            ' After the message the exception is rethrown, so saave stops at the failing row and
            ' the save button's handler reports it again.
            Throw
        Finally
            ' close connection.
            oCmd.Connection.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Replaces card t1 in full. Every drarador33 row with that number, header and staff alike, is
    ''' deleted and then written again from the form under the same number. The creator in taa02
    ''' survives because ToolStripLabel4 still holds what lod_card read.
    ''' </summary>
    Public Sub updatee(ByVal t1 As Integer)
        Try

            ' Removes the header and all staff rows before the inserts below write the current
            ' form back, so staff rows erased from the grid do not survive; delet_record1 shows
            ' its own errors without rethrowing, so the inserts run even if the delete failed.
            delet_record1("drarador33", "taa01", t1)
            ProgressBar1.Value = 20

            ' Unlike saave, position 29 receives user_name, which lod_card reads back into
            ' ToolStripLabel9 as the last editor.
            insert_record001("drarador33", t1, ToolStripLabel4.Text, TextBox10.Text.Trim, dtt1, DomainUpDown2.Text.Trim, TextBox1.Text.Trim, TextBox2.Text.Trim, ComboBox6.Text.Trim, TextBox4.Text.Trim, TextBox5.Text.Trim, ComboBox3.Text.Trim, ComboBox4.Text.Trim, ComboBox5.Text.Trim, TextBox6.Text.Trim, ComboBox1.Text.Trim, Val(TextBox7.Text.Trim), Val(TextBox8.Text.Trim), rrr1, DomainUpDown1.Text, ComboBox2.Text, "", "", "", "1", TextBox9.Text.Trim, Label16.Text, Label13.Text, ComboBox7.Text, user_name, "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "")
            ProgressBar1.Value = 30


            '************ادخال المعلومات من الداتا جريد فيو
            For ii111 As Integer = 0 To cr11
                ' Staff rows are written as in saave, under t1, from grid rows 0 to cr11, again
                ' with user_name in position 29.
                insert_record001("drarador33", t1, ToolStripLabel4.Text, TextBox10.Text.Trim, dtt1, DomainUpDown2.Text.Trim, DataGridView1.Rows(ii111).Cells("Column2").Value, TextBox2.Text.Trim, ComboBox6.Text.Trim, DataGridView1.Rows(ii111).Cells("Column1").Value, TextBox5.Text.Trim, ComboBox3.Text.Trim, ComboBox4.Text.Trim, ComboBox5.Text.Trim, TextBox6.Text.Trim, ComboBox1.Text.Trim, Val(TextBox7.Text.Trim), Val(TextBox8.Text.Trim), rrr1, DomainUpDown1.Text, ComboBox2.Text, DataGridView1.Rows(ii111).Cells("Column12").Value, DataGridView1.Rows(ii111).Cells("Column13").Value, "", "2", TextBox9.Text.Trim, Label16.Text, Label13.Text, ComboBox7.Text, user_name, "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "")

            Next
            ProgressBar1.Value = 50
            ' Runs only when the company name differs from the one loaded. Rows in libraa03 and
            ' drarador34 that carry the old name in taa06 and this card number in taa12 are renamed
            ' one by one, keyed by their own taa01.
            If old_comp1 <> TextBox2.Text.Trim Then

                strSQL5 = "select * from libraa03 where taa06 = @old_comp and taa12 = @t1"
                data_adapter5 = New SqlDataAdapter(strSQL5, CSUD)
                data_adapter5.SelectCommand.Parameters.AddWithValue("@old_comp", If(old_comp1, ""))
                data_adapter5.SelectCommand.Parameters.AddWithValue("@t1", CStr(t1))
                data_set5 = New DataSet()
                data_adapter5.Fill(data_set5)
                kk5 = data_set5.Tables(0).Rows.Count - 1
                For rr5 = 0 To kk5
                    data_row5 = data_set5.Tables(0).Rows(rr5)

                    update_record01("libraa03", "taa06", TextBox2.Text.Trim, "taa01", data_row5.Item("taa01"))
                    Sppr(rr5, kk5)
                    ProgressBar1.Value = ppr
                Next

                strSQL5 = "select * from drarador34 where taa06 = @old_comp and taa12 = @t1"
                data_adapter5 = New SqlDataAdapter(strSQL5, CSUD)
                data_adapter5.SelectCommand.Parameters.AddWithValue("@old_comp", If(old_comp1, ""))
                data_adapter5.SelectCommand.Parameters.AddWithValue("@t1", CStr(t1))
                data_set5 = New DataSet()
                data_adapter5.Fill(data_set5)
                kk5 = data_set5.Tables(0).Rows.Count - 1
                For rr5 = 0 To kk5
                    data_row5 = data_set5.Tables(0).Rows(rr5)

                    update_record01("drarador34", "taa06", TextBox2.Text.Trim, "taa01", data_row5.Item("taa01"))
                    Sppr(rr5, kk5)
                    ProgressBar1.Value = ppr
                Next


            End If
            ' Storing the new name means a second save without reloading does not repeat the
            ' rename.
            old_comp1 = TextBox2.Text.Trim
            ' Shows the current user as last editor, matching what was written to taa29.
            ToolStripLabel9.Text = user_name
            ProgressBar1.Value = 100
            MsgBox("تم تعديل البطاقة بنجاح", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4211")
        End Try
    End Sub

    ''' <summary>
    ''' Sets column t1 to value t2 on the rows where column t3 equals t4 in table_name; only the two
    ''' values are parameters.
    ''' </summary>
    Public Sub update_record01(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String)
        Try

            oCmd = New SqlCommand()
            oCmd.Connection = New SqlConnection(CSUD)
            ' update sql.
            Dim uu As String = "update " & table_name & " set " & t1 & " = @t2 where " & t3 & " = @t4"
            Dim oCmdx As New SqlCommand(uu, oCmd.Connection)
            oCmdx.Parameters.AddWithValue("@t2", If(t2, ""))
            oCmdx.Parameters.AddWithValue("@t4", If(t4, ""))
            ' open connection.
            oCmd.Connection.Open()
            ' execute command.
            oCmdx.ExecuteNonQuery()

        Catch ex As Exception
            ' Errors are shown here and not rethrown, so the rename loops in updatee carry on with
            ' the next row.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4697")
        Finally
            ' close connection.
            oCmd.Connection.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Deletes every row of table_name whose column t1 equals t2. For drarador33 by taa01, that is the
    ''' header and all staff rows of one card. Table and column names go into the SQL text; only the
    ''' value is a parameter.
    ''' </summary>
    Public Sub delet_record1(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String)
        ' Create delete command.
        oCmd = New SqlCommand()
        oCmd.Connection = New SqlConnection(CSUD)
        Dim dd As String = "delete from " & table_name & " where " & t1 & " = @t2 "
        Dim oCmdx As New SqlCommand(dd, oCmd.Connection)
        oCmdx.Parameters.AddWithValue("@t2", If(t2, ""))
        Try
            ' open connection.
            oCmd.Connection.Open()
            ' execute sql.
            oCmdx.ExecuteNonQuery()

        Catch ex As Exception
            ' Errors are shown and swallowed, so callers cannot tell whether any rows were
            ' removed.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4210")
        Finally
            ' close connection.
            oCmd.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Fills the form from card t1: the header row (taa24 = '1') fills the fields and the staff
    ''' rows (taa24 = '2') fill the grid; a number with no header row yields a blank form that the
    ''' save button refuses.
    ''' </summary>
    Public Sub lod_card(ByVal t1 As Integer)
        Try

            ' Numbers below 1 are raised to 1, so stepping back from card 1 reloads card 1.
            If t1 <= 0 Then
                t1 = 1

            End If
            ' Set before the lookup, so the not-found branch also leaves the form in replace mode.
            boi = "o"
            ' t1 is an Integer, so the text placed in the query holds only digits.
            strSQL3 = "select * from drarador33 where taa01 = '" & t1 & "' and taa24 ='1'"
            data_adapter3 = New SqlDataAdapter(strSQL3, CSUD)
            data_set3 = New DataSet()
            data_adapter3.Fill(data_set3)
            kk3 = data_set3.Tables(0).Rows.Count - 1
            If kk3 >= 0 Then
                ' kk3 points at the last matching header; with one header per number that is the
                ' only one.
                data_row3 = data_set3.Tables(0).Rows(kk3)
                ToolStripTextBox1.Text = Val(data_row3.Item("taa01"))
                bba = Val(ToolStripTextBox1.Text.Trim)
                ' The creator stays on screen so that updatee writes it back unchanged.
                ToolStripLabel4.Text = data_row3.Item("taa02")
                ToolStripLabel9.Text = data_row3.Item("taa29")
                ToolStripLabel5.Visible = False
                TextBox10.Text = data_row3.Item("taa03")
                ' taa04 is text as saved from dtt1, so it is parsed back into a date; assigning it
                ' also raises ValueChanged, which runs dedate.
                DateTimePicker1.Value = DateTime.Parse(data_row3.Item("taa04"))
                TextBox1.Text = data_row3.Item("taa06")

                DomainUpDown1.Text = data_row3.Item("taa19")
                DomainUpDown2.Text = data_row3.Item("taa05")
                TextBox2.Text = data_row3.Item("taa07")
                ' Kept so that updatee can tell whether the company name changed.
                old_comp1 = data_row3.Item("taa07")
                ComboBox6.Text = data_row3.Item("taa08")
                ComboBox7.Text = data_row3.Item("taa28")
                ' The three contract-type texts choose the combo color, the form and toolstrip
                ' colors, and whether PictureBox1 shows; any other text leaves the previous look.
                If data_row3.Item("taa28") = "عقد ترخيص" Then
                    ComboBox7.ForeColor = Color.Black
                    Me.BackColor = SystemColors.GradientInactiveCaption
                    Me.ToolStrip1.Renderer = New ToolStripProfessionalRenderer(mnuColoring)
                    Me.ToolStrip2.Renderer = New ToolStripProfessionalRenderer(mnuColoring)
                    PictureBox1.Visible = False

                ElseIf data_row3.Item("taa28") = "عقد تميز" Then
                    ComboBox7.ForeColor = Color.Red
                    Me.BackColor = Color.LemonChiffon
                    Me.ToolStrip1.Renderer = New ToolStripProfessionalRenderer(mnuColoring1)
                    Me.ToolStrip2.Renderer = New ToolStripProfessionalRenderer(mnuColoring1)
                    PictureBox1.Visible = True
                ElseIf data_row3.Item("taa28") = "عقد محاسبة" Then
                    ComboBox7.ForeColor = Color.Green
                    Me.BackColor = SystemColors.GradientInactiveCaption
                    Me.ToolStrip1.Renderer = New ToolStripProfessionalRenderer(mnuColoring)
                    Me.ToolStrip2.Renderer = New ToolStripProfessionalRenderer(mnuColoring)
                    PictureBox1.Visible = False
                End If

                Application.DoEvents()

                TextBox4.Text = data_row3.Item("taa09")
                TextBox5.Text = data_row3.Item("taa10")
                ComboBox3.Text = data_row3.Item("taa11")
                ComboBox4.Text = data_row3.Item("taa12")
                ComboBox5.Text = data_row3.Item("taa13")
                TextBox6.Text = data_row3.Item("taa14")

                TextBox7.Text = data_row3.Item("taa16")
                TextBox8.Text = data_row3.Item("taa17")
                TextBox9.Text = data_row3.Item("taa25")
                ' Only "1" or "2" changes the radio buttons; any other stored value keeps the
                ' current selection.
                If data_row3.Item("taa18") = "1" Then
                    RadioButton1.Checked = True
                ElseIf data_row3.Item("taa18") = "2" Then
                    RadioButton2.Checked = True
                End If
                ComboBox1.Text = data_row3.Item("taa15")
                ComboBox2.Text = data_row3.Item("taa20")

                Label16.Text = data_row3.Item("taa26")
                Label13.Text = data_row3.Item("taa27")
                DataGridView1.Rows.Clear()
                ' Fifty blank rows; staff rows fill from row 0, so more than fifty would index
                ' past the end and the error would reach the Catch below.
                DataGridView1.Rows.Add(50)
                DataGridView1.EndEdit()
                strSQL2 = "select * from drarador33 where taa01 = '" & t1 & "' and taa24 ='2'"
                data_adapter2 = New SqlDataAdapter(strSQL2, CSUD)
                data_set2 = New DataSet()
                data_adapter2.Fill(data_set2)
                kk2 = data_set2.Tables(0).Rows.Count - 1
                If kk2 >= 0 Then
                    For ii3 As Integer = 0 To kk2
                        With DataGridView1
                            ' Cell 0 receives taa06, the position saave fills from Column2, and
                            ' lap_datagridveiw1 counts rows by this cell.
                            .Rows(ii3).Cells(0).Value = data_set2.Tables(0).Rows(ii3).Item("taa06")
                            .Rows(ii3).Cells(1).Value = data_set2.Tables(0).Rows(ii3).Item("taa21")
                            .Rows(ii3).Cells(2).Value = data_set2.Tables(0).Rows(ii3).Item("taa22")
                            .Rows(ii3).Cells(3).Value = data_set2.Tables(0).Rows(ii3).Item("taa09")
                        End With

                    Next
                End If
                ' Clears the staff data set once the grid holds the values.
                data_set2.Reset()

                ' The default coloring and numbering run first, then the type-specific coloring
                ' replaces the colors and the numbering runs again.
                coloring_rows_DataGridView(DataGridView1)
                AutoNumberDataGridRows(DataGridView1)
                If data_row3.Item("taa28") = "عقد ترخيص" Then
                    coloring_rows_DataGridView(DataGridView1)
                ElseIf data_row3.Item("taa28") = "عقد تميز" Then
                    coloring_rows_DataGridView1(DataGridView1)
                ElseIf data_row3.Item("taa28") = "عقد محاسبة" Then
                    coloring_rows_DataGridView(DataGridView1)
                End If

                AutoNumberDataGridRows(DataGridView1)

                Application.DoEvents()
                Dim vc As String
                vc = Format(DateTimePicker1.Value, "yyyy/MM/dd")
                ' Recomputes Label16 and Label13 from the picker and the month count, replacing
                ' the values just read from taa26 and taa27.
                dedate(vc, DomainUpDown2.Text)
                TextBox10.Select()
                TextBox10.Focus()

            Else
                ' No header row for t1: the number stays on screen, the creator becomes the
                ' current user, and the inputs return to defaults with fifty blank grid rows.
                ToolStripTextBox1.Text = t1
                bba = Val(ToolStripTextBox1.Text.Trim)
                ToolStripLabel4.Text = user_name
                ToolStripLabel9.Text = ""
                ' Showing this label blocks the save button until the New button hides it.
                ToolStripLabel5.Visible = True
                DateTimePicker1.Value = Now
                TextBox10.Text = ""
                TextBox1.Text = ""
                DomainUpDown1.Text = "01"
                DomainUpDown2.Text = "12"
                TextBox2.Text = ""
                ComboBox6.Text = ""
                TextBox4.Text = ""

                TextBox5.Text = ""
                ComboBox3.Text = ""
                ComboBox4.Text = ""
                ComboBox5.Text = ""
                TextBox6.Text = ""
                TextBox7.Text = ""
                TextBox8.Text = ""
                TextBox9.Text = ""
                ComboBox7.Text = "عقد ترخيص"
                RadioButton1.Checked = True
                ComboBox1.Text = "محاسبة عامة"
                ComboBox2.Text = "السبت"
                Label16.Text = ""
                Label13.Text = ""
                Label15.Text = ""
                DataGridView1.Rows.Clear()
                DataGridView1.Rows.Add(50)
                coloring_rows_DataGridView(DataGridView1)
                AutoNumberDataGridRows(DataGridView1)

                Dim vc As String
                vc = Format(DateTimePicker1.Value, "yyyy/MM/dd")
                dedate(vc, DomainUpDown2.Text)

                TextBox10.Select()
                TextBox10.Focus()
            End If


        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4212")
        End Try
    End Sub

    ''' <summary>
    ''' First button: loads the card whose taa01 comes first in drarador33, or opens a new card when
    ''' the table is empty.
    ''' </summary>
    Private Sub ToolStripButton6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton6.Click
        Try
            strSQL4 = "select * from drarador33 order by taa01"
            data_adapter4 = New SqlDataAdapter(strSQL4, CSUD)
            data_set4 = New DataSet()
            data_adapter4.Fill(data_set4)
            kk4 = data_set4.Tables(0).Rows.Count - 1
            If kk4 >= 0 Then
                data_row4 = data_set4.Tables(0).Rows(0)
                ' The taa01 value converts to Integer here; a value that cannot convert lands in
                ' the Catch.
                Dim mo1 As Integer = data_row4.Item("taa01")
                lod_card(mo1)
            Else
                ToolStripButton1_Click(sender, e)
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4213")
        End Try
    End Sub

    ''' <summary>
    ''' Last button: loads the card from the final row in taa01 order, or opens a new card when the
    ''' table is empty.
    ''' </summary>
    Private Sub ToolStripButton9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton9.Click
        Try
            strSQL4 = "select * from drarador33 order by taa01"
            data_adapter4 = New SqlDataAdapter(strSQL4, CSUD)
            data_set4 = New DataSet()
            data_adapter4.Fill(data_set4)
            kk4 = data_set4.Tables(0).Rows.Count - 1
            If kk4 >= 0 Then
                data_row4 = data_set4.Tables(0).Rows(kk4)
                Dim mo1 As Integer = data_row4.Item("taa01")
                lod_card(mo1)
            Else
                ToolStripButton1_Click(sender, e)
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4214")
        End Try
    End Sub

    Private Sub ToolStripButton7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton7.Click
        ' Previous button: steps back one number; a gap loads the blank not-found form, and
        ' lod_card raises 0 to 1.
        lod_card(Val(ToolStripTextBox1.Text.Trim) - 1)
    End Sub

    ''' <summary>
    ''' Next button: steps forward one number only while the last stored taa01 is at least that
    ''' number; with an empty table rr stays 0 and nothing happens.
    ''' </summary>
    Private Sub ToolStripButton8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton8.Click
        Try
            Dim rr As Integer
            strSQL4 = "select * from drarador33 order by taa01"
            data_adapter4 = New SqlDataAdapter(strSQL4, CSUD)
            data_set4 = New DataSet()
            data_adapter4.Fill(data_set4)
            kk4 = data_set4.Tables(0).Rows.Count - 1
            If kk4 >= 0 Then
                data_row4 = data_set4.Tables(0).Rows(kk4)
                rr = Val(data_row4.Item("taa01"))
            End If
            If rr >= Val(ToolStripTextBox1.Text.Trim) + 1 Then
                lod_card(Val(ToolStripTextBox1.Text.Trim) + 1)
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4215")
        End Try
    End Sub

    ''' <summary>
    ''' Deletes every drarador33 row with number bba, header and staff. The fields stay on screen with
    ''' boi still "o", so a save right after writes the card back under the same number.
    ''' </summary>
    Private Sub ToolStripButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton3.Click
        Try


            If MessageBox.Show("هل تريد حذف العقد بالتأكيد", "تنبيه", MessageBoxButtons.OKCancel, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign) = System.Windows.Forms.DialogResult.OK Then
                delet_record1("drarador33", "taa01", bba)

                MsgBox("تم حذف البطاقة بنجاح", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4216")
        End Try
    End Sub

    ''' <summary>
    ''' Enter (character 13) in the number box loads that card.
    ''' </summary>
    Private Sub ToolStripTextBox1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ToolStripTextBox1.KeyPress
        If e.KeyChar = Chr(13) Then
            lod_card(Val(ToolStripTextBox1.Text.Trim))
        End If
    End Sub

    ''' <summary>
    ''' Leaving the number box also loads the typed card, so pressing Enter and then leaving the box
    ''' loads it twice.
    ''' </summary>
    Private Sub ToolStripTextBox1_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripTextBox1.Leave
        lod_card(Val(ToolStripTextBox1.Text.Trim))
    End Sub

    ''' <summary>
    ''' Any change of start date recomputes the end date and the status.
    ''' </summary>
    Private Sub DateTimePicker1_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DateTimePicker1.ValueChanged
        Dim vc As String
        vc = Format(DateTimePicker1.Value, "yyyy/MM/dd")
        dedate(vc, DomainUpDown2.Text)
    End Sub

    ''' <summary>
    ''' From start date t1 as yyyy/MM/dd and month count t2, writes the start into Label16, the end
    ''' into Label13 and the open or ended status into Label15; the end falls t2 months later minus
    ''' one day.
    ''' </summary>
    Public Sub dedate(ByVal t1 As String, ByVal t2 As String)
        Try
            ' The fixed positions require exactly the yyyy/MM/dd form produced by the callers'
            ' Format calls.
            Dim yea00 As String = t1.Substring(0, 4)
            Dim mon00 As String = t1.Substring(5, 2)
            Dim day00 As String = t1.Substring(8, 2)

            ' md counts months from January of the start year; month 11 plus 12 months gives 23.
            Dim md As Integer = Val(mon00) + Val(t2)
            ' Sums above 62 leave all three labels untouched.
            If md > 62 Then
                Exit Sub
            End If

            Dim ff As Integer
            Dim mon11 As String
            Dim yea11 As Integer
            ' Subtracting whole years of 12 months brings md back into 1 to 12 with the year
            ' raised to match; md 23 gives ff 11 and year plus 1, md 24 gives ff 12 and year plus
            ' 1.
            If md > 60 Then
                ff = md - 60
                yea11 = yea00 + 5
            ElseIf md > 48 Then
                ff = md - 48
                yea11 = yea00 + 4
            ElseIf md > 36 Then
                ff = md - 36
                yea11 = yea00 + 3
            ElseIf md > 24 Then
                ff = md - 24
                yea11 = yea00 + 2
            ElseIf md > 12 Then
                ff = md - 12
                yea11 = yea00 + 1
            ElseIf md <= 12 Then
                ff = md
                yea11 = yea00
            End If

            ' Pads single-digit months so the result keeps the yyyy/MM/dd shape.
            If ff <= 9 Then
                mon11 = "0" & ff
            Else
                mon11 = ff
            End If
            Dim dt1 As String
            Dim day11 As String
            ' A start on day 01 ends on the last day of the previous month: month 03 day 01 with
            ' 12 months goes to year plus 1, month 03, day 01, then back one day to the end of
            ' February.
            If day00 = "01" Then
                Dim dat1 As New DateTimePicker
                dt1 = yea11 & "/" & mon11 & "/" & day00
                ' A DateTimePicker parses the text and does the day arithmetic, so month lengths
                ' and leap years come from the framework.
                dat1.Value = dt1
                dat1.Value = dat1.Value.AddDays(-1)
                dt1 = Format(dat1.Value, "yyyy/MM/dd")
            Else
                ' Any other start day ends one day earlier in the target month: day 15 becomes 14.
                day11 = day00 - 1
                ' Clamps to the target month's length; a start on day 31 of month 01 with one
                ' month gives day 30 of month 02, clamped to 28 or 29.
                If Val(day11) > Date.DaysInMonth(yea11, ff) Then
                    day11 = Date.DaysInMonth(yea11, ff)
                End If
                ' day11 is text, so the comparison converts it and the padding turns day 8 into
                ' "08".
                If day11 <= 9 Then
                    day11 = "0" & day11
                Else
                    day11 = day11
                End If
                dt1 = yea11 & "/" & mon11 & "/" & day11

            End If
            Dim dat As New DateTimePicker
            Label16.Text = t1
            Label13.Text = dt1

            dat.Value = Now()
            Dim dtb As String = Format(dat.Value, "yyyy/MM/dd")
            ' Both sides are yyyy/MM/dd text, so string order matches date order; an end date
            ' after today is open, and today or earlier is ended.
            If dt1 > dtb Then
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

    Private Sub DomainUpDown2_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles DomainUpDown2.TextChanged
        ' Counts below 1 or of 50 or more are forced back to "01", keeping the month count between
        ' 1 and 49 before the end date is recomputed.
        If Val(DomainUpDown2.Text.Trim) <= 1 Or Val(DomainUpDown2.Text.Trim) >= "50" Then
            DomainUpDown2.Text = "01"
        End If
        Dim vc As String
        vc = Format(DateTimePicker1.Value, "yyyy/MM/dd")
        dedate(vc, DomainUpDown2.Text)
    End Sub

    Private Sub DomainUpDown2_SelectedItemChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles DomainUpDown2.SelectedItemChanged
        ' Same clamp and recompute when the value changes through the up and down arrows.
        If Val(DomainUpDown2.Text.Trim) <= 1 Or Val(DomainUpDown2.Text.Trim) >= "50" Then
            DomainUpDown2.Text = "01"
        End If
        Dim vc As String
        vc = Format(DateTimePicker1.Value, "yyyy/MM/dd")
        dedate(vc, DomainUpDown2.Text)
    End Sub
End Class
