' Backs a Windows form for creating, browsing, editing and deleting cards in drarador37, with
' header fields in text boxes and combos and a grid that starts with 30 blank contact rows.
' ToolStripButton1_Click prepares a new card and sets boi to "n"; lod_card loads a stored one and
' sets boi to "o"; the save button then calls saave or updatee depending on boi. Both writes set
' sqlTrans, which insert_record001 and delet_record1 join, so a card's header and contact rows are
' stored or rolled back together. Pick lists are filled from the distinct values already stored,
' and three location combos narrow each other in a chain. A shared number value lets one instance
' open another on an existing card.
Imports System.Data.SqlClient

''' <summary>
''' Each card is stored as several rows of drarador37 that share the card number taa01. One header
''' row has taa30 = "1", and each staff contact adds one row with taa30 = "2". Contact rows repeat
''' the company and location fields. They put the contact's name, mobile and email in taa06 to
''' taa08, where the header keeps the owner, mobile and email, and the job and work location in
''' taa19 and taa20.
''' </summary>
Public Class Form11

    ''' <summary>
    ''' Supplies the color table that Form11_Load hands to both tool strip renderers.
    ''' </summary>
    Private mnuColoring As New MenuColoring
    ''' <summary>
    ''' The numbered adapters, data sets, rows and SQL strings are scratch slots shared by the
    ''' methods below. Each method assigns fresh adapters and data sets in them before reading, so
    ''' none depends on what another call left there.
    ''' </summary>
    Dim data_adapter5 As SqlDataAdapter
    Dim data_adapter4 As SqlDataAdapter
    Dim data_adapter3 As SqlDataAdapter
    Dim data_adapter2 As SqlDataAdapter
    Dim data_adapter1 As SqlDataAdapter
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
    ''' Each kkN holds the last row index of the matching fill, that is Count - 1. A value of -1
    ''' means the query returned nothing, and the For loops over 0 To kkN then run zero times.
    ''' </summary>
    Dim kk5 As Integer
    Dim kk4 As Integer
    Dim kk3 As Integer
    Dim kk2 As Integer
    Dim kk1 As Integer
    ''' <summary>
    ''' Next card number worked out by ToolStripButton1_Click; it is only copied into
    ''' ToolStripTextBox1.
    ''' </summary>
    Dim taab As Integer
    ''' <summary>
    ''' Number of the card on screen. It is set from ToolStripTextBox1 when a new card is proposed
    ''' or lod_card runs, and updatee and the delete button use it as the key. Typing in the box
    ''' does not change it until lod_card runs on Enter or Leave.
    ''' </summary>
    Dim bba As Integer
    ''' <summary>
    ''' "n" while the form holds a new, unsaved card and "o" after lod_card has run. The save button
    ''' inserts in the first case and replaces the stored rows in the second. TextBox9_Leave checks
    ''' for a duplicate company name only while it is "n".
    ''' </summary>
    Dim boi As String
    Dim dttt2 As String
    Dim dttt3 As String
    Dim dttt5 As String
    Dim dttt4 As String
    Dim ch1 As Integer
    ''' <summary>
    ''' Index of the last contact row to save, set by lap_datagridveiw1: -1 means none, and 2 means
    ''' three rows. saave and updatee loop 0 To cr11, so it must be recomputed right before either
    ''' one runs.
    ''' </summary>
    Dim cr11 As Integer
    ''' <summary>
    ''' Card date as yyyy/MM/dd text. The save button sets it just before saave or updatee writes it
    ''' to taa29, and lod_card later reads it back with DateTime.Parse.
    ''' </summary>
    Dim dtte1 As String
    ''' <summary>
    ''' While set, insert_record001 and delet_record1 run on this transaction's connection.
    ''' </summary>
    Dim sqlTrans As SqlTransaction
    Private Sub ToolStripButton11_Click(sender As Object, e As EventArgs) Handles ToolStripButton11.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Resets the form for a new card. It proposes the next number, sets boi to "n", clears every
    ''' field and the grid, refills the pick lists from stored values and sets the date to now. Form
    ''' load, the save path after an insert, and the first-card button on an empty table all call
    ''' it.
    ''' </summary>
    Private Sub ToolStripButton1_Click(sender As Object, e As EventArgs) Handles ToolStripButton1.Click
        Try
            ToolStripLabel4.Text = user_name

            ' Reads the row that sorts highest on taa01 and adds one. If that row holds 57, the
            ' form proposes 58; an empty table gives 1.
            strSQL1 = "select top 1 * from drarador37 order by taa01 DESC"
            data_adapter1 = New SqlDataAdapter(strSQL1, CSUD)
            data_set1 = New DataSet
            data_adapter1.Fill(data_set1)
            kk1 = data_set1.Tables(0).Rows.Count - 1
            If kk1 >= 0 Then
                data_row1 = data_set1.Tables(0).Rows(kk1)
                taab = Val(data_row1("taa01"))
                taab = taab + 1
            Else
                taab = 1
            End If
            ToolStripTextBox1.Text = taab
            ' bba gets the same number through ToolStripTextBox1's text, so the two agree until
            ' the box is edited.
            bba = ToolStripTextBox1.Text


            ' Marks new-card mode. ToolStripLabel5 is the not-found marker that lod_card shows,
            ' and hiding it lets the save button proceed again.
            boi = "n"
            ToolStripLabel5.Visible = False
            TabControl1.SelectedTab = TabItem1
            ToolStripLabel4.Text = user_name
            ToolStripLabel9.Text = ""

            TextBox9.Text = ""
            TextBox1.Text = ""
            TextBox14.Text = ""
            TextBox5.Text = ""
            TextBox8.Text = ""
            ComboBox12.Text = ""
            ComboBox13.Text = ""
            ComboBox14.Text = ""
            ComboBox1.Text = ""
            ComboBox2.Text = ""
            TextBox10.Text = ""
            TextBox12.Text = ""
            TextBox21.Text = ""
            TextBox3.Text = ""
            TextBox17.Text = ""
            TextBox2.Text = ""
            ComboBox18.Text = ""
            ComboBox19.Text = ""
            ComboBox3.Text = ""
            ComboBox4.Text = ""
            ComboBox6.Text = ""
            ComboBox5.Text = ""
            TextBox37.Text = ""

            ' These locals hide the fields of the same names and carry the previous value from one
            ' pass of the distinct-value loops below to the next.
            Dim dttt3 As String = ""
            Dim dttt5 As String = ""


            ComboBox13.Items.Clear()
            ' The order by puts equal taa10 values next to each other, so adding a value only when
            ' it differs from the one before gives each distinct value once. Rows A, A, B give the
            ' items A and B. Header and contact rows both carry this field, and their repeats
            ' collapse here.
            strSQL2 = "select * from drarador37 order by taa10"
            data_adapter2 = New SqlDataAdapter(strSQL2, CSUD)
            data_set2 = New DataSet
            data_adapter2.Fill(data_set2)
            kk2 = data_set2.Tables(0).Rows.Count - 1
            For i As Integer = 0 To kk2
                data_row2 = data_set2.Tables(0).Rows(i)

                If i = 0 Then

                    dttt3 = data_row2("taa10")
                    Me.ComboBox13.Items.Add(dttt3)
                    dttt5 = dttt3
                Else
                    dttt3 = data_row2("taa10")
                    If dttt3 <> dttt5 Then
                        Me.ComboBox13.Items.Add(dttt3)
                        dttt5 = dttt3
                    End If
                End If

            Next

            ComboBox18.Items.Clear()

            ' Only employees with agent = 1 are listed, and ComboBox18's text is then preset to
            ' uc47.
            strSQL4 = "select * from employee where agent = 1 "
            data_adapter4 = New SqlDataAdapter(strSQL4, CSUD)
            data_set4 = New DataSet
            data_adapter4.Fill(data_set4)
            kk4 = data_set4.Tables(0).Rows.Count - 1
            For i As Integer = 0 To kk4
                data_row4 = data_set4.Tables(0).Rows(i)
                ComboBox18.Items.Add((data_row4("ename")))
            Next
            ComboBox18.Text = uc47

            ComboBox19.Items.Clear()
            ' The same adjacent-distinct fill as for taa10 is repeated here for taa23, and below
            ' for taa05 and taa26.
            strSQL2 = "select * from drarador37 order by taa23"
            data_adapter2 = New SqlDataAdapter(strSQL2, CSUD)
            data_set2 = New DataSet
            data_adapter2.Fill(data_set2)
            kk2 = data_set2.Tables(0).Rows.Count - 1
            For i As Integer = 0 To kk2
                data_row2 = data_set2.Tables(0).Rows(i)

                If i = 0 Then

                    dttt3 = data_row2("taa23")
                    Me.ComboBox19.Items.Add(dttt3)
                    dttt5 = dttt3
                Else
                    dttt3 = data_row2("taa23")
                    If dttt3 <> dttt5 Then
                        Me.ComboBox19.Items.Add(dttt3)
                        dttt5 = dttt3
                    End If
                End If

            Next

            ComboBox12.Items.Clear()
            strSQL2 = "select * from drarador37 order by taa05"
            data_adapter2 = New SqlDataAdapter(strSQL2, CSUD)
            data_set2 = New DataSet
            data_adapter2.Fill(data_set2)
            kk2 = data_set2.Tables(0).Rows.Count - 1
            For i As Integer = 0 To kk2
                data_row2 = data_set2.Tables(0).Rows(i)

                If i = 0 Then

                    dttt3 = data_row2("taa05")
                    Me.ComboBox12.Items.Add(dttt3)
                    dttt5 = dttt3
                Else
                    dttt3 = data_row2("taa05")
                    If dttt3 <> dttt5 Then
                        Me.ComboBox12.Items.Add(dttt3)
                        dttt5 = dttt3
                    End If
                End If

            Next

            ' Cleared after filling, so a new card starts with no value here. The save button
            ' refuses an empty ComboBox12.
            ComboBox12.Text = ""

            dttt3 = ""
            dttt5 = ""


            ComboBox4.Items.Clear()
            strSQL2 = "select * from drarador37 order by taa26"
            data_adapter2 = New SqlDataAdapter(strSQL2, CSUD)
            data_set2 = New DataSet
            data_adapter2.Fill(data_set2)
            kk2 = data_set2.Tables(0).Rows.Count - 1
            For i As Integer = 0 To kk2
                data_row2 = data_set2.Tables(0).Rows(i)

                If i = 0 Then

                    dttt3 = data_row2("taa26")
                    Me.ComboBox4.Items.Add(dttt3)
                    dttt5 = dttt3
                Else
                    dttt3 = data_row2("taa26")
                    If dttt3 <> dttt5 Then
                        Me.ComboBox4.Items.Add(dttt3)
                        dttt5 = dttt3
                    End If
                End If

            Next

            ' Label18 shows the date in the same yyyy/MM/dd text form that the save button stores.
            DateTimePicker1.Value = Now

            Label18.Text = Format(DateTimePicker1.Value, "yyyy/MM/dd")

            TextBox9.Select()
            TextBox9.Focus()

            ' Leaves the grid with 30 blank, striped, numbered rows ready for contacts.
            cler_datagrid()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4205")
        End Try
    End Sub

    ''' <summary>
    ''' Sets the tool strip colors, then opens either a blank new card or, when the shared number
    ''' holds a card number, that card.
    ''' </summary>
    Private Sub Form11_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try

            ToolStrip1.Renderer = New ToolStripProfessionalRenderer(Me.mnuColoring)
            ToolStrip2.Renderer = New ToolStripProfessionalRenderer(Me.mnuColoring)

            ToolStripLabel1.Text = comp_name


            ' TextBox9_Leave sets number before it opens another Form11, so this instance opens
            ' the existing card. An empty or "0" value means a plain new card.
            If number = "0" Or number = "" Then
                ToolStripButton1_Click(sender, e)

            Else
                ' The lists are filled here because lod_card fills them only when it does not find
                ' the card.
                Dim dttt3 As String = ""
                Dim dttt5 As String = ""


                ComboBox13.Items.Clear()
                strSQL2 = "select * from drarador37 order by taa10"
                data_adapter2 = New SqlDataAdapter(strSQL2, CSUD)
                data_set2 = New DataSet
                data_adapter2.Fill(data_set2)
                kk2 = data_set2.Tables(0).Rows.Count - 1
                For i As Integer = 0 To kk2
                    data_row2 = data_set2.Tables(0).Rows(i)

                    If i = 0 Then

                        dttt3 = data_row2("taa10")
                        Me.ComboBox13.Items.Add(dttt3)
                        dttt5 = dttt3
                    Else
                        dttt3 = data_row2("taa10")
                        If dttt3 <> dttt5 Then
                            Me.ComboBox13.Items.Add(dttt3)
                            dttt5 = dttt3
                        End If
                    End If

                Next

                ComboBox18.Items.Clear()

                ' This path lists employees with agent '1' or '3', while the new-card and
                ' not-found paths list only agent 1.
                strSQL4 = "select * from employee where agent = '1' or agent = '3'"
                data_adapter4 = New SqlDataAdapter(strSQL4, CSUD)
                data_set4 = New DataSet
                data_adapter4.Fill(data_set4)
                kk4 = data_set4.Tables(0).Rows.Count - 1
                For i As Integer = 0 To kk4
                    data_row4 = data_set4.Tables(0).Rows(i)
                    ComboBox18.Items.Add((data_row4("ename")))
                Next
                ComboBox18.Text = uc47

                ComboBox19.Items.Clear()
                strSQL2 = "select * from drarador37 order by taa23"
                data_adapter2 = New SqlDataAdapter(strSQL2, CSUD)
                data_set2 = New DataSet
                data_adapter2.Fill(data_set2)
                kk2 = data_set2.Tables(0).Rows.Count - 1
                For i As Integer = 0 To kk2
                    data_row2 = data_set2.Tables(0).Rows(i)

                    If i = 0 Then

                        dttt3 = data_row2("taa23")
                        Me.ComboBox19.Items.Add(dttt3)
                        dttt5 = dttt3
                    Else
                        dttt3 = data_row2("taa23")
                        If dttt3 <> dttt5 Then
                            Me.ComboBox19.Items.Add(dttt3)
                            dttt5 = dttt3
                        End If
                    End If

                Next

                ComboBox12.Items.Clear()
                strSQL2 = "select * from drarador37 order by taa05"
                data_adapter2 = New SqlDataAdapter(strSQL2, CSUD)
                data_set2 = New DataSet
                data_adapter2.Fill(data_set2)
                kk2 = data_set2.Tables(0).Rows.Count - 1
                For i As Integer = 0 To kk2
                    data_row2 = data_set2.Tables(0).Rows(i)

                    If i = 0 Then

                        dttt3 = data_row2("taa05")
                        Me.ComboBox12.Items.Add(dttt3)
                        dttt5 = dttt3
                    Else
                        dttt3 = data_row2("taa05")
                        If dttt3 <> dttt5 Then
                            Me.ComboBox12.Items.Add(dttt3)
                            dttt5 = dttt3
                        End If
                    End If

                Next

                ComboBox12.Text = ""

                dttt3 = ""
                dttt5 = ""


                ComboBox4.Items.Clear()
                strSQL2 = "select * from drarador37 order by taa26"
                data_adapter2 = New SqlDataAdapter(strSQL2, CSUD)
                data_set2 = New DataSet
                data_adapter2.Fill(data_set2)
                kk2 = data_set2.Tables(0).Rows.Count - 1
                For i As Integer = 0 To kk2
                    data_row2 = data_set2.Tables(0).Rows(i)

                    If i = 0 Then

                        dttt3 = data_row2("taa26")
                        Me.ComboBox4.Items.Add(dttt3)
                        dttt5 = dttt3
                    Else
                        dttt3 = data_row2("taa26")
                        If dttt3 <> dttt5 Then
                            Me.ComboBox4.Items.Add(dttt3)
                            dttt5 = dttt3
                        End If
                    End If

                Next


                ' number is passed to lod_card's Integer parameter. It is then emptied, so the
                ' next Form11 opened without setting it starts blank.
                lod_card(number)
                number = ""

            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4206")
        End Try
    End Sub

    ''' <summary>
    ''' Checks that three combos are filled and that the user confirms. It then captures the date
    ''' and the contact row count, and either inserts a new card (boi "n") or replaces the loaded
    ''' one (boi "o").
    ''' </summary>
    Private Sub ToolStripButton2_Click(sender As Object, e As EventArgs) Handles ToolStripButton2.Click
        Try
            ' ToolStripLabel5 is shown only after lod_card found no card for the typed number, so
            ' nothing is saved in that state.
            If ToolStripLabel5.Visible = True Then
                Exit Sub
            End If

            ' The three required combos are checked in this order. Only the first empty one is
            ' reported, and it takes the focus.
            If ComboBox13.Text.Trim = "" Then
                MsgBox("الرجاء اختيار البلد", MsgBoxStyle.MsgBoxRight + MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "تنبيه")
                ComboBox13.Select()
                ComboBox13.Focus()
                Exit Sub
            End If

            If ComboBox18.Text.Trim = "" Then
                MsgBox("الرجاء اختيار الموظف المسؤول", MsgBoxStyle.MsgBoxRight + MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "تنبيه")
                ComboBox18.Select()
                ComboBox18.Focus()
                Exit Sub
            End If

            If ComboBox12.Text.Trim = "" Then
                MsgBox("الرجاء ادخال مجال العمل", MsgBoxStyle.MsgBoxRight + MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "تنبيه")
                ComboBox12.Select()
                ComboBox12.Focus()
                Exit Sub
            End If

            If MessageBox.Show("هل تريد حفظ المعلومات بالتأكيد", "تنبيه", MessageBoxButtons.OKCancel, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign) <> DialogResult.OK Then
                Exit Sub
            End If

            ' saave and updatee read both dtte1 and cr11, so both must be set first;
            ' lap_datagridveiw1 sets cr11.
            dtte1 = Format(DateTimePicker1.Value, "yyyy/MM/dd")
            lap_datagridveiw1()
            If boi = "n" Then

                ' After an insert, the form is reset for the next new card, and the saved card
                ' does not stay on screen.
                saave()
                ToolStripButton1_Click(sender, e)
            ElseIf boi = "o" Then

                If bba <= 0 Then
                    Exit Sub
                End If
                ' The form stays on the loaded card after updatee; nothing is reloaded from the
                ' table.
                updatee(bba)

            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4207")
        End Try
    End Sub
    ''' <summary>
    ''' Inserts one header row and cr11 + 1 contact rows under one Serializable transaction on cn,
    ''' so either every row of the new card is stored or none is.
    ''' </summary>
    Sub saave()
        Dim cn As New SqlConnection(CSUD)
        Try
            cn.Open()
            ' While sqlTrans is set, insert_record001 runs its command on cn inside this
            ' transaction instead of opening its own connection.
            sqlTrans = cn.BeginTransaction(IsolationLevel.Serializable)

            ' The number is computed again at save time as the highest taa01 + 1, and bba is not
            ' used. If another card was added after the form was cleared, the stored number
            ' differs from the one shown.
            ' Serializable keeps the read's rows locked until the rows below are committed, so of
            ' two saves that read the same number at once, one fails and is rolled back.
            strSQL2 = "select top 1 * from drarador37 order by taa01 DESC"
            ' The read uses cn and sqlTrans too, so the number read and the inserts belong to the
            ' same transaction.
            data_adapter2 = New SqlDataAdapter(New SqlCommand(strSQL2, cn, sqlTrans))
            data_set2 = New DataSet
            data_adapter2.Fill(data_set2)
            kk2 = data_set2.Tables(0).Rows.Count - 1
            Dim dttt2 As String
            ' dttt2 is a String. Val gives a Double, and adding 1 to the String turns "57" into
            ' 58, which is then stored back as text.
            If kk2 >= 0 Then
                data_row2 = data_set2.Tables(0).Rows(kk2)
                dttt2 = Val(data_row2("taa01"))
                dttt2 = dttt2 + 1
            Else
                dttt2 = 1
            End If

            ' Header row. insert_record001 fills columns by position, so the table's columns must
            ' be in taa01, taa02 and onward order for lod_card to read these values back under
            ' those names. taa19 and taa20 stay empty, taa29 gets dtte1 and taa30 gets "1". The
            ' trailing empty strings make up the full 100 values.
            Call insert_record001("drarador37", dttt2, ToolStripLabel4.Text, ToolStripLabel9.Text, TextBox9.Text.Trim, ComboBox12.Text.Trim, TextBox1.Text.Trim, TextBox5.Text.Trim, TextBox14.Text.Trim, TextBox8.Text.Trim, ComboBox13.Text.Trim, ComboBox14.Text.Trim, ComboBox1.Text.Trim, ComboBox2.Text.Trim, TextBox10.Text.Trim, TextBox12.Text.Trim, TextBox21.Text.Trim, TextBox3.Text.Trim, TextBox17.Text.Trim, "", "", TextBox2.Text.Trim, ComboBox18.Text.Trim, ComboBox19.Text.Trim, TextBox37.Text.Trim, ComboBox3.Text.Trim, ComboBox4.Text.Trim, ComboBox6.Text.Trim, ComboBox5.Text.Trim,
                                                                                dtte1, "1", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "")
            ' One row per counted grid row, and none when cr11 is -1. Grid cell values are
            ' Objects: an unset cell arrives as Nothing, and insert_record001 stores it as an
            ' empty string. Column2, Column1 and Column3 go to taa06 to taa08, and Column12 and
            ' Column13 go to taa19 and taa20. lod_card reverses the same mapping.
            For i As Integer = 0 To cr11
                Call insert_record001("drarador37", dttt2, "", "", TextBox9.Text.Trim, ComboBox12.Text.Trim, DataGridView1.Rows(i).Cells("Column2").Value, DataGridView1.Rows(i).Cells("Column1").Value, DataGridView1.Rows(i).Cells("Column3").Value, TextBox8.Text.Trim, ComboBox13.Text.Trim, ComboBox14.Text.Trim, ComboBox1.Text.Trim, ComboBox2.Text.Trim, TextBox10.Text.Trim, TextBox12.Text.Trim, TextBox21.Text.Trim, TextBox3.Text.Trim, TextBox17.Text.Trim, DataGridView1.Rows(i).Cells("Column12").Value, DataGridView1.Rows(i).Cells("Column13").Value, TextBox2.Text.Trim, ComboBox18.Text.Trim, ComboBox19.Text.Trim, TextBox37.Text.Trim, ComboBox3.Text.Trim, ComboBox4.Text.Trim, ComboBox6.Text.Trim, ComboBox5.Text.Trim,
                                                                                dtte1, "2", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "")
            Next

            ' Reaching Commit means no insert threw. A failure in any row jumps to the Catch, and
            ' its Rollback also removes the rows already inserted for this card.
            sqlTrans.Commit()
            sqlTrans = Nothing
            MsgBox("تم اضافة البطاقة بنجاح", MsgBoxStyle.MsgBoxRight + MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "تنبيه")
        Catch ex As Exception
            ' sqlTrans is set unless the failure came before BeginTransaction or after the commit,
            ' so Rollback runs only on a live transaction.
            If sqlTrans IsNot Nothing Then sqlTrans.Rollback()
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4208")
        Finally
            ' Clearing sqlTrans in every case sends later calls, such as the delete button's, back
            ' to their own connections.
            sqlTrans = Nothing
            cn.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Counts contact rows from the top of DataGridView1 by each row's first cell. cr11 ends as the
    ''' index of the last row before the first blank one: rows 0 to 2 filled and row 3 blank give 2.
    ''' A filled row below a blank one is not counted. Any exception, such as indexing past the
    ''' grid's last row, ends the loop through the empty Catch and keeps the count reached. The 1000
    ''' bound is above the 30 rows that cler_datagrid creates.
    ''' </summary>
    Sub lap_datagridveiw1()
        Try
            cr11 = -1
            For i As Integer = 0 To 1000
                If CStr(DataGridView1.Rows(i).Cells(0).Value).Trim = "" Then
                    Exit For
                Else

                    cr11 = cr11 + 1

                End If
            Next
        Catch ex As Exception

        End Try
    End Sub

    Sub insert_record001(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String, ByVal t5 As String, ByVal t6 As String, ByVal t7 As String, ByVal t8 As String, ByVal t9 As String, ByVal t10 As String,
                   ByVal t11 As String, ByVal t12 As String, ByVal t13 As String, ByVal t14 As String, ByVal t15 As String, ByVal t16 As String, ByVal t17 As String, ByVal t18 As String, ByVal t19 As String, ByVal t20 As String, ByVal t21 As String, ByVal t22 As String, ByVal t23 As String, ByVal t24 As String, ByVal t25 As String,
                   ByVal t26 As String, ByVal t27 As String, ByVal t28 As String, ByVal t29 As String, ByVal t30 As String, ByVal t31 As String, ByVal t32 As String, ByVal t33 As String, ByVal t34 As String, ByVal t35 As String, ByVal t36 As String, ByVal t37 As String, ByVal t38 As String, ByVal t39 As String, ByVal t40 As String,
                    ByVal t41 As String, ByVal t42 As String, ByVal t43 As String, ByVal t44 As String, ByVal t45 As String, ByVal t46 As String, ByVal t47 As String, ByVal t48 As String, ByVal t49 As String, ByVal t50 As String, ByVal t51 As String, ByVal t52 As String, ByVal t53 As String, ByVal t54 As String, ByVal t55 As String,
                     ByVal t56 As String, ByVal t57 As String, ByVal t58 As String, ByVal t59 As String, ByVal t60 As String, ByVal t61 As String, ByVal t62 As String, ByVal t63 As String, ByVal t64 As String, ByVal t65 As String, ByVal t66 As String, ByVal t67 As String, ByVal t68 As String, ByVal t69 As String, ByVal t70 As String,
                      ByVal t71 As String, ByVal t72 As String, ByVal t73 As String, ByVal t74 As String, ByVal t75 As String, ByVal t76 As String, ByVal t77 As String, ByVal t78 As String, ByVal t79 As String, ByVal t80 As String, ByVal t81 As String, ByVal t82 As String, ByVal t83 As String, ByVal t84 As String, ByVal t85 As String,
                       ByVal t86 As String, ByVal t87 As String, ByVal t88 As String, ByVal t89 As String, ByVal t90 As String, ByVal t91 As String, ByVal t92 As String, ByVal t93 As String, ByVal t94 As String, ByVal t95 As String, ByVal t96 As String, ByVal t97 As String, ByVal t98 As String, ByVal t99 As String, ByVal t100 As String)

        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSUD)

        Dim dttt3 As String

        Dim values() As String = {t1, t2, t3, t4, t5, t6, t7, t8, t9, t10, t11, t12, t13, t14, t15, t16, t17, t18, t19, t20, t21, t22, t23, t24, t25, t26, t27, t28, t29, t30, t31, t32, t33, t34, t35, t36, t37, t38, t39, t40,
            t41, t42, t43, t44, t45, t46, t47, t48, t49, t50, t51, t52, t53, t54, t55, t56, t57, t58, t59, t60, t61, t62, t63, t64, t65, t66, t67, t68, t69, t70, t71, t72, t73, t74, t75, t76, t77, t78, t79, t80,
            t81, t82, t83, t84, t85, t86, t87, t88, t89, t90, t91, t92, t93, t94, t95, t96, t97, t98, t99, t100}
        ' names holds "@t1" to "@t100" and is used both in the SQL text and when binding, so the
        ' nth value always meets the nth placeholder.
        Dim names(values.Length - 1) As String
        For i As Integer = 0 To values.Length - 1
            names(i) = "@t" & (i + 1)
        Next

        dttt3 = "insert into " & table_name & " values ( " & String.Join(",", names) & ")"


        Dim cmd As New SqlCommand(dttt3, oCmd.Connection)
        For i As Integer = 0 To values.Length - 1
            ' A Nothing value, such as an unset grid cell, is bound as an empty string.
            ' AddWithValue binds every parameter as a string.
            cmd.Parameters.AddWithValue(names(i), If(values(i), ""))
        Next
        Try

            ' Each call opens a new connection, which Finally closes, unless sqlTrans is set, when
            ' the transaction's connection is used. Errors outside sqlTrans are shown here and not
            ' passed back, so the caller's next step still runs; inside it they are passed back.
            If sqlTrans IsNot Nothing Then
                cmd.Connection = sqlTrans.Connection
                cmd.Transaction = sqlTrans
            Else
                oCmd.Connection.Open()
            End If

            cmd.ExecuteNonQuery()

        Catch ex As Exception

            If sqlTrans IsNot Nothing Then Throw
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4392")

        Finally

            ' oCmd.Connection is the new connection created above. Under sqlTrans it was never
            ' opened, so this Close leaves the transaction's connection open for the next command.
            oCmd.Connection.Close()

        End Try

    End Sub

    '=========================================
    Sub updatee(ByVal t1 As Integer)
        ' Replaces stored card t1 by deleting every row with that taa01 and inserting the header
        ' and contact rows again from the form, all in one transaction on cn. A failure anywhere
        ' restores the old rows through the rollback. Contacts removed from the grid are gone
        ' afterwards because nothing inserts them again.
        Dim cn As New SqlConnection(CSUD)
        Try
            cn.Open()
            ' Uses the default isolation level rather than saave's Serializable; the number is
            ' already known, so nothing is read first.
            sqlTrans = cn.BeginTransaction()
            Call delet_record1("drarador37", "taa01", t1)


            ' Same column layout as saave's header row, except that taa03 takes user_name, which
            ' ToolStripLabel9 also shows after the commit. taa02 keeps what lod_card loaded into
            ' ToolStripLabel4.
            Call insert_record001("drarador37", t1, ToolStripLabel4.Text, user_name, TextBox9.Text.Trim, ComboBox12.Text.Trim, TextBox1.Text.Trim, TextBox5.Text.Trim, TextBox14.Text.Trim, TextBox8.Text.Trim, ComboBox13.Text.Trim, ComboBox14.Text.Trim, ComboBox1.Text.Trim, ComboBox2.Text.Trim, TextBox10.Text.Trim, TextBox12.Text.Trim, TextBox21.Text.Trim, TextBox3.Text.Trim, TextBox17.Text.Trim, "", "", TextBox2.Text.Trim, ComboBox18.Text.Trim, ComboBox19.Text.Trim, TextBox37.Text.Trim, ComboBox3.Text.Trim, ComboBox4.Text.Trim, ComboBox6.Text.Trim, ComboBox5.Text.Trim,
                                                                                    dtte1, "1", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "")
            ' The same cr11 loop as in saave writes the contacts again under the kept number t1.
            For i As Integer = 0 To cr11
                Call insert_record001("drarador37", t1, "", "", TextBox9.Text.Trim, ComboBox12.Text.Trim, DataGridView1.Rows(i).Cells("Column2").Value, DataGridView1.Rows(i).Cells("Column1").Value, DataGridView1.Rows(i).Cells("Column3").Value, TextBox8.Text.Trim, ComboBox13.Text.Trim, ComboBox14.Text.Trim, ComboBox1.Text.Trim, ComboBox2.Text.Trim, TextBox10.Text.Trim, TextBox12.Text.Trim, TextBox21.Text.Trim, TextBox3.Text.Trim, TextBox17.Text.Trim, DataGridView1.Rows(i).Cells("Column12").Value, DataGridView1.Rows(i).Cells("Column13").Value, TextBox2.Text.Trim, ComboBox18.Text.Trim, ComboBox19.Text.Trim, TextBox37.Text.Trim, ComboBox3.Text.Trim, ComboBox4.Text.Trim, ComboBox6.Text.Trim, ComboBox5.Text.Trim,
                                                                                   dtte1, "2", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "")
            Next
            sqlTrans.Commit()
            sqlTrans = Nothing
            ToolStripLabel9.Text = user_name
            MsgBox("تم تعديل البطاقة بنجاح", MsgBoxStyle.MsgBoxRight + MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "تنبيه")
        Catch ex As Exception
            If sqlTrans IsNot Nothing Then sqlTrans.Rollback()
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4211")
        Finally
            sqlTrans = Nothing
            cn.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Builds one UPDATE from pairs of a name and a value: each odd-numbered argument is a column
    ''' name and the next even one is its value. t1 and t2 form the where clause, and t3 to t200
    ''' give 99 set clauses that are always all emitted, so a call must name 99 columns. Table and
    ''' column names go into the SQL text; only the values are parameters.
    ''' </summary>
    Sub update_record42(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String, ByVal t5 As String, ByVal t6 As String, ByVal t7 As String, ByVal t8 As String, ByVal t9 As String, ByVal t10 As String, ByVal t11 As String, ByVal t12 As String, ByVal t13 As String, ByVal t14 As String, ByVal t15 As String, ByVal t16 As String, ByVal t17 As String, ByVal t18 As String, ByVal t19 As String, ByVal t20 As String,
                       ByVal t21 As String, ByVal t22 As String, ByVal t23 As String, ByVal t24 As String, ByVal t25 As String, ByVal t26 As String, ByVal t27 As String, ByVal t28 As String, ByVal t29 As String, ByVal t30 As String, ByVal t31 As String, ByVal t32 As String, ByVal t33 As String, ByVal t34 As String, ByVal t35 As String, ByVal t36 As String, ByVal t37 As String, ByVal t38 As String, ByVal t39 As String, ByVal t40 As String,
                        ByVal t41 As String, ByVal t42 As String, ByVal t43 As String, ByVal t44 As String, ByVal t45 As String, ByVal t46 As String, ByVal t47 As String, ByVal t48 As String, ByVal t49 As String, ByVal t50 As String, ByVal t51 As String, ByVal t52 As String, ByVal t53 As String, ByVal t54 As String, ByVal t55 As String, ByVal t56 As String, ByVal t57 As String, ByVal t58 As String, ByVal t59 As String, ByVal t60 As String,
                         ByVal t61 As String, ByVal t62 As String, ByVal t63 As String, ByVal t64 As String, ByVal t65 As String, ByVal t66 As String, ByVal t67 As String, ByVal t68 As String, ByVal t69 As String, ByVal t70 As String, ByVal t71 As String, ByVal t72 As String, ByVal t73 As String, ByVal t74 As String, ByVal t75 As String, ByVal t76 As String, ByVal t77 As String, ByVal t78 As String, ByVal t79 As String, ByVal t80 As String,
                         ByVal t81 As String, ByVal t82 As String, ByVal t83 As String, ByVal t84 As String, ByVal t85 As String, ByVal t86 As String, ByVal t87 As String, ByVal t88 As String, ByVal t89 As String, ByVal t90 As String, ByVal t91 As String, ByVal t92 As String, ByVal t93 As String, ByVal t94 As String, ByVal t95 As String, ByVal t96 As String, ByVal t97 As String, ByVal t98 As String, ByVal t99 As String, ByVal t100 As String,
                         ByVal t101 As String, ByVal t102 As String, ByVal t103 As String, ByVal t104 As String, ByVal t105 As String, ByVal t106 As String, ByVal t107 As String, ByVal t108 As String, ByVal t109 As String, ByVal t110 As String, ByVal t111 As String, ByVal t112 As String, ByVal t113 As String, ByVal t114 As String, ByVal t115 As String, ByVal t116 As String, ByVal t117 As String, ByVal t118 As String, ByVal t119 As String, ByVal t120 As String,
                        ByVal t121 As String, ByVal t122 As String, ByVal t123 As String, ByVal t124 As String, ByVal t125 As String, ByVal t126 As String, ByVal t127 As String, ByVal t128 As String, ByVal t129 As String, ByVal t130 As String, ByVal t131 As String, ByVal t132 As String, ByVal t133 As String, ByVal t134 As String, ByVal t135 As String, ByVal t136 As String, ByVal t137 As String, ByVal t138 As String, ByVal t139 As String, ByVal t140 As String,
                       ByVal t141 As String, ByVal t142 As String, ByVal t143 As String, ByVal t144 As String, ByVal t145 As String, ByVal t146 As String, ByVal t147 As String, ByVal t148 As String, ByVal t149 As String, ByVal t150 As String, ByVal t151 As String, ByVal t152 As String, ByVal t153 As String, ByVal t154 As String, ByVal t155 As String, ByVal t156 As String, ByVal t157 As String, ByVal t158 As String, ByVal t159 As String, ByVal t160 As String,
                       ByVal t161 As String, ByVal t162 As String, ByVal t163 As String, ByVal t164 As String, ByVal t165 As String, ByVal t166 As String, ByVal t167 As String, ByVal t168 As String, ByVal t169 As String, ByVal t170 As String, ByVal t171 As String, ByVal t172 As String, ByVal t173 As String, ByVal t174 As String, ByVal t175 As String, ByVal t176 As String, ByVal t177 As String, ByVal t178 As String, ByVal t179 As String, ByVal t180 As String,
                       ByVal t181 As String, ByVal t182 As String, ByVal t183 As String, ByVal t184 As String, ByVal t185 As String, ByVal t186 As String, ByVal t187 As String, ByVal t188 As String, ByVal t189 As String, ByVal t190 As String, ByVal t191 As String, ByVal t192 As String, ByVal t193 As String, ByVal t194 As String, ByVal t195 As String, ByVal t196 As String, ByVal t197 As String, ByVal t198 As String, ByVal t199 As String, ByVal t200 As String)

        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSUD)
        ' Example: t3 = "taa05" with t4 = "x" produces taa05 = @t4, and the where part reads as
        ' the column in t1 = @t2.
        Dim dttt2 As String = "update " & table_name & " set " & t3 & " = @t4 ," & t5 & " = @t6,"
        dttt2 = dttt2 & t7 & " = @t8," & t9 & " = @t10," & t11 & " = @t12," & t13 & " = @t14," & t15 & " = @t16," & t17 & " = @t18," & t19 & " = @t20,"
        dttt2 = dttt2 & t21 & " = @t22," & t23 & " = @t24," & t25 & " = @t26," & t27 & " = @t28," & t29 & " = @t30," & t31 & " = @t32," & t33 & " = @t34,"
        dttt2 = dttt2 & t35 & " = @t36," & t37 & " = @t38," & t39 & " = @t40," & t41 & " = @t42," & t43 & " = @t44," & t45 & " = @t46," & t47 & " = @t48,"
        dttt2 = dttt2 & t49 & " = @t50," & t51 & " = @t52," & t53 & " = @t54," & t55 & " = @t56," & t57 & " = @t58," & t59 & " = @t60," & t61 & " = @t62,"
        dttt2 = dttt2 & t63 & " = @t64," & t65 & " = @t66," & t67 & " = @t68," & t69 & " = @t70," & t71 & " = @t72," & t73 & " = @t74," & t75 & " = @t76,"
        dttt2 = dttt2 & t77 & " = @t78," & t79 & " = @t80," & t81 & " = @t82," & t83 & " = @t84," & t85 & " = @t86," & t87 & " = @t88," & t89 & " = @t90,"
        dttt2 = dttt2 & t91 & " = @t92," & t93 & " = @t94," & t95 & " = @t96," & t97 & " = @t98," & t99 & " = @t100," & t101 & " = @t102," & t103 & " = @t104,"
        dttt2 = dttt2 & t105 & " = @t106," & t107 & " = @t108," & t109 & " = @t110," & t111 & " = @t112," & t113 & " = @t114," & t115 & " = @t116," & t117 & " = @t118,"
        dttt2 = dttt2 & t119 & " = @t120," & t121 & " = @t122," & t123 & " = @t124," & t125 & " = @t126," & t127 & " = @t128," & t129 & " = @t130," & t131 & " = @t132,"
        dttt2 = dttt2 & t133 & " = @t134," & t135 & " = @t136," & t137 & " = @t138," & t139 & " = @t140," & t141 & " = @t142," & t143 & " = @t144," & t145 & " = @t146,"
        dttt2 = dttt2 & t147 & " = @t148," & t149 & " = @t150," & t151 & " = @t152," & t153 & " = @t154," & t155 & " = @t156," & t157 & " = @t158," & t159 & " = @t160,"
        dttt2 = dttt2 & t161 & " = @t162," & t163 & " = @t164," & t165 & " = @t166," & t167 & " = @t168," & t169 & " = @t170," & t171 & " = @t172," & t173 & " = @t174,"
        dttt2 = dttt2 & t175 & " = @t176," & t177 & " = @t178," & t179 & " = @t180," & t181 & " = @t182," & t183 & " = @t184," & t185 & " = @t186," & t187 & " = @t188,"
        dttt2 = dttt2 & t189 & " = @t190," & t191 & " = @t192," & t193 & " = @t194," & t195 & " = @t196," & t197 & " = @t198," & t199 & " = @t200 where " & t1 & " = @t2"


        Dim cmd As New SqlCommand(dttt2, oCmd.Connection)
        ' values lists the even arguments in order, so element i binds as @t(2i+2). Element 0 is
        ' @t2 for the where clause, element 1 is @t4 for the first set clause, and element 99 is
        ' @t200.
        Dim values() As String = {t2, t4, t6, t8, t10, t12, t14, t16, t18, t20, t22, t24, t26, t28, t30, t32, t34, t36, t38, t40, t42, t44, t46, t48, t50, t52, t54, t56, t58, t60, t62, t64, t66, t68, t70, t72, t74, t76, t78, t80,
            t82, t84, t86, t88, t90, t92, t94, t96, t98, t100, t102, t104, t106, t108, t110, t112, t114, t116, t118, t120, t122, t124, t126, t128, t130, t132, t134, t136, t138, t140,
            t142, t144, t146, t148, t150, t152, t154, t156, t158, t160, t162, t164, t166, t168, t170, t172, t174, t176, t178, t180, t182, t184, t186, t188, t190, t192, t194, t196, t198, t200}
        For i As Integer = 0 To values.Length - 1
            cmd.Parameters.AddWithValue("@t" & ((i + 1) * 2), If(values(i), ""))
        Next
        Try

            ' This method always opens its own connection, whether or not sqlTrans is set, and
            ' shows errors instead of passing them to the caller.
            oCmd.Connection.Open()

            cmd.ExecuteNonQuery()

        Catch ex As Exception

            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4393")

        Finally

            oCmd.Connection.Close()

        End Try

    End Sub
    ''' <summary>
    ''' Deletes every row of table_name whose column t1 equals t2. For drarador37 and taa01, this
    ''' removes a card's header and all its contacts at once. t2 is a String, so the numbers passed
    ''' by updatee and the delete button are converted on the call.
    ''' </summary>
    Public Sub delet_record1(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String)
        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSUD)

        Dim dttt3 As String

        ' Table and column names are joined into the SQL text; only the compared value is a
        ' parameter.
        dttt3 = "delete from " & table_name & " where " & t1 & " = @t2 "
        Dim cmd As New SqlCommand(dttt3, oCmd.Connection)
        cmd.Parameters.AddWithValue("@t2", If(t2, ""))
        Try

            ' The same transaction switch as in insert_record001. updatee's delete shares one
            ' transaction with its inserts, while the delete button calls this with sqlTrans
            ' cleared.
            If sqlTrans IsNot Nothing Then
                cmd.Connection = sqlTrans.Connection
                cmd.Transaction = sqlTrans
            Else
                oCmd.Connection.Open()
            End If

            cmd.ExecuteNonQuery()

        Catch ex As Exception

            If sqlTrans IsNot Nothing Then Throw
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4210")

        Finally

            oCmd.Connection.Close()

        End Try

    End Sub

    ''' <summary>
    ''' Empties DataGridView1 and adds 30 blank rows. lod_card writes stored contacts into these
    ''' rows by index, so this count bounds how many contacts a loaded card can show.
    ''' </summary>
    Sub cler_datagrid()

        DataGridView1.Rows.Clear()
        DataGridView1.Rows.Add(30)

        ' Striping and numbering run after the rows exist, because both walk only the current
        ' rows.
        coloring_rows_DataGridView(DataGridView1)
        AutoNumberDataGridRows(DataGridView1)

    End Sub

    ''' <summary>
    ''' Stripes rows by index: even rows Lavender and odd rows Ivory, with reg holding the color the
    ''' previous row took. Rows 0 to 3 become Lavender, Ivory, Lavender, Ivory. Rows added later are
    ''' not colored until this runs again.
    ''' </summary>
    Public Sub coloring_rows_DataGridView(ByVal dgv As DataGridView)
        Try
            Dim reg As Integer
            For i As Integer = 0 To dgv.Rows.Count - 1
                If i = 0 Then

                    dgv.Rows(i).DefaultCellStyle.BackColor = Color.Lavender

                    reg = 1
                Else
                    If reg = 1 Then

                        dgv.Rows(i).DefaultCellStyle.BackColor = Color.Ivory
                        reg = 0
                    Else

                        dgv.Rows(i).DefaultCellStyle.BackColor = Color.Lavender

                        reg = 1
                    End If
                End If
            Next
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2135")
        End Try
    End Sub


    ''' <summary>
    ''' Writes 1, 2, 3 and so on into the row headers, skipping the grid's new-row placeholder, and
    ''' sets the header column width to 62.
    ''' </summary>
    Public Sub AutoNumberDataGridRows(ByVal dgv As DataGridView)
        Try
            dgv.RowHeadersWidth = 62

            Dim rowNumber As Integer = 1

            For Each row As DataGridViewRow In dgv.Rows


                If (Not row.IsNewRow) Then

                    row.HeaderCell.Value = rowNumber.ToString()
                    rowNumber = rowNumber + 1

                End If
            Next
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2137")
        End Try
    End Sub


    ''' <summary>
    ''' Shows card t1. Numbers below 1 are raised to 1, so stepping back from the first card stays
    ''' on card 1. When rows are found, the header fills the controls and the contacts fill the
    ''' grid. When none are found, the form is cleared and ToolStripLabel5 is shown, which makes the
    ''' save button refuse. Either way boi becomes "o".
    ''' </summary>
    Sub lod_card(ByVal t1 As Integer)
        Try

            If t1 <= 0 Then
                t1 = 1
            End If


            boi = "o"


            ' Ordering by taa30 puts the header row ("1") before the contact rows ("2"), so row 0
            ' feeds the controls and row i goes to grid row i - 1. t1 is an Integer, so only a
            ' number reaches the SQL text.
            strSQL3 = "select * from drarador37 where taa01 = '" & t1 & "' order by taa30"
            data_adapter3 = New SqlDataAdapter(strSQL3, CSUD)
            data_set3 = New DataSet
            data_adapter3.Fill(data_set3)
            kk3 = data_set3.Tables(0).Rows.Count - 1
            If kk3 >= 0 Then
                For i As Integer = 0 To kk3
                    data_row3 = data_set3.Tables(0).Rows(i)
                    If i = 0 Then
                        ' bba takes the stored number, which the save and delete buttons use as
                        ' the key.
                        ToolStripTextBox1.Text = Val(data_row3("taa01"))
                        bba = ToolStripTextBox1.Text
                        ToolStripLabel4.Text = data_row3("taa02")
                        ToolStripLabel5.Visible = False
                        ToolStripLabel9.Text = data_row3("taa03")
                        TextBox9.Text = data_row3("taa04")
                        ComboBox12.Text = data_row3("taa05")
                        TextBox1.Text = data_row3("taa06")
                        TextBox5.Text = data_row3("taa07")
                        TextBox14.Text = data_row3("taa08")
                        TextBox8.Text = data_row3("taa09")
                        ' The location combos are set parent first. If a text matches a list item,
                        ' that combo's selection changes and its SelectedIndexChanged handler
                        ' clears the child's list and text. Assigning the child afterwards keeps
                        ' the stored value.
                        ComboBox13.Text = data_row3("taa10")
                        ComboBox14.Text = data_row3("taa11")
                        ComboBox1.Text = data_row3("taa12")
                        ComboBox2.Text = data_row3("taa13")
                        TextBox10.Text = data_row3("taa14")
                        TextBox12.Text = data_row3("taa15")
                        TextBox21.Text = data_row3("taa16")
                        TextBox3.Text = data_row3("taa17")
                        TextBox17.Text = data_row3("taa18")
                        TextBox2.Text = data_row3("taa21")
                        ComboBox18.Text = data_row3("taa22")
                        ComboBox19.Text = data_row3("taa23")
                        TextBox37.Text = data_row3("taa24")
                        ComboBox3.Text = data_row3("taa25")
                        ComboBox4.Text = data_row3("taa26")
                        ComboBox6.Text = data_row3("taa27")
                        ComboBox5.Text = data_row3("taa28")
                        ' taa29 holds the text the save button wrote as yyyy/MM/dd. DateTime.Parse
                        ' reads it using the current culture, and Label18 shows the raw text.
                        DateTimePicker1.Value = DateTime.Parse(data_row3("taa29"))
                        Label18.Text = data_row3("taa29")

                        ' The grid is cleared while handling the header row, so the contact rows
                        ' that follow are written into fresh blank rows.
                        cler_datagrid()
                    Else
                        ' Reverses saave's contact mapping: taa06, taa07 and taa08 go back to
                        ' Column2, Column1 and Column3, and taa19 and taa20 go back to Column12
                        ' and Column13.
                        DataGridView1.Rows(i - 1).Cells("Column2").Value = data_row3("taa06")
                        DataGridView1.Rows(i - 1).Cells("Column12").Value = data_row3("taa19")
                        DataGridView1.Rows(i - 1).Cells("Column13").Value = data_row3("taa20")
                        DataGridView1.Rows(i - 1).Cells("Column1").Value = data_row3("taa07")
                        DataGridView1.Rows(i - 1).Cells("Column3").Value = data_row3("taa08")
                    End If
                Next


            Else
                ' No card has this number. The typed number stays shown and in bba, the fields are
                ' cleared, the lists are refilled, and ToolStripLabel5 is shown, so the save
                ' button exits without saving.
                ToolStripTextBox1.Text = t1
                bba = ToolStripTextBox1.Text
                ToolStripLabel4.Text = user_name
                ToolStripLabel5.Visible = True
                ToolStripLabel9.Text = ""
                TextBox9.Text = ""
                TextBox1.Text = ""
                TextBox14.Text = ""
                TextBox5.Text = ""
                TextBox8.Text = ""
                ComboBox12.Text = ""
                ComboBox13.Text = ""
                ComboBox14.Text = ""
                ComboBox1.Text = ""
                ComboBox2.Text = ""
                TextBox10.Text = ""
                TextBox12.Text = ""
                TextBox21.Text = ""
                TextBox3.Text = ""
                TextBox17.Text = ""
                TextBox2.Text = ""
                ComboBox18.Text = ""
                ComboBox19.Text = ""
                ComboBox3.Text = ""
                ComboBox4.Text = ""
                ComboBox6.Text = ""
                ComboBox5.Text = ""
                TextBox37.Text = ""

                Dim dttt3 As String = ""
                Dim dttt5 As String = ""


                ComboBox13.Items.Clear()
                strSQL2 = "select * from drarador37 order by taa10"
                data_adapter2 = New SqlDataAdapter(strSQL2, CSUD)
                data_set2 = New DataSet
                data_adapter2.Fill(data_set2)
                kk2 = data_set2.Tables(0).Rows.Count - 1
                For i As Integer = 0 To kk2
                    data_row2 = data_set2.Tables(0).Rows(i)

                    If i = 0 Then

                        dttt3 = data_row2("taa10")
                        Me.ComboBox13.Items.Add(dttt3)
                        dttt5 = dttt3
                    Else
                        dttt3 = data_row2("taa10")
                        If dttt3 <> dttt5 Then
                            Me.ComboBox13.Items.Add(dttt3)
                            dttt5 = dttt3
                        End If
                    End If

                Next

                ComboBox18.Items.Clear()

                ' As in ToolStripButton1_Click, only agent 1 employees are listed, with uc47
                ' preset.
                strSQL4 = "select * from employee where agent = 1 "
                data_adapter4 = New SqlDataAdapter(strSQL4, CSUD)
                data_set4 = New DataSet
                data_adapter4.Fill(data_set4)
                kk4 = data_set4.Tables(0).Rows.Count - 1
                For i As Integer = 0 To kk4
                    data_row4 = data_set4.Tables(0).Rows(i)
                    ComboBox18.Items.Add((data_row4("ename")))
                Next
                ComboBox18.Text = uc47

                ComboBox19.Items.Clear()
                strSQL2 = "select * from drarador37 order by taa23"
                data_adapter2 = New SqlDataAdapter(strSQL2, CSUD)
                data_set2 = New DataSet
                data_adapter2.Fill(data_set2)
                kk2 = data_set2.Tables(0).Rows.Count - 1
                For i As Integer = 0 To kk2
                    data_row2 = data_set2.Tables(0).Rows(i)

                    If i = 0 Then

                        dttt3 = data_row2("taa23")
                        Me.ComboBox19.Items.Add(dttt3)
                        dttt5 = dttt3
                    Else
                        dttt3 = data_row2("taa23")
                        If dttt3 <> dttt5 Then
                            Me.ComboBox19.Items.Add(dttt3)
                            dttt5 = dttt3
                        End If
                    End If

                Next

                ComboBox12.Items.Clear()
                strSQL2 = "select * from drarador37 order by taa05"
                data_adapter2 = New SqlDataAdapter(strSQL2, CSUD)
                data_set2 = New DataSet
                data_adapter2.Fill(data_set2)
                kk2 = data_set2.Tables(0).Rows.Count - 1
                For i As Integer = 0 To kk2
                    data_row2 = data_set2.Tables(0).Rows(i)

                    If i = 0 Then

                        dttt3 = data_row2("taa05")
                        Me.ComboBox12.Items.Add(dttt3)
                        dttt5 = dttt3
                    Else
                        dttt3 = data_row2("taa05")
                        If dttt3 <> dttt5 Then
                            Me.ComboBox12.Items.Add(dttt3)
                            dttt5 = dttt3
                        End If
                    End If

                Next

                ComboBox12.Text = ""
                ' ComboBox4 keeps the list it already had. The date is set to now, but Label18 is
                ' left empty.
                cler_datagrid()

                DateTimePicker1.Value = Now
                Label18.Text = ""

            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4212")
        End Try

    End Sub

    ''' <summary>
    ''' Goes to the lowest card number: all rows are read in taa01 order and row 0's number is
    ''' loaded. An empty table starts a new card instead.
    ''' </summary>
    Private Sub ToolStripButton6_Click(sender As Object, e As EventArgs) Handles ToolStripButton6.Click
        Try

            strSQL4 = "select * from drarador37 order by taa01"
            data_adapter4 = New SqlDataAdapter(strSQL4, CSUD)
            data_set4 = New DataSet

            data_adapter4.Fill(data_set4)

            kk4 = data_set4.Tables(0).Rows.Count - 1

            If kk4 >= 0 Then

                data_row4 = data_set4.Tables(0).Rows(0)
                Dim t1 As Integer = (data_row4("taa01"))
                lod_card(t1)
            Else

                ToolStripButton1_Click(sender, e)

            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4213")
        End Try
    End Sub


    ''' <summary>
    ''' Goes to the highest card number. The top 1 query returns at most one row, so kk4 is 0 when
    ''' found; an empty table changes nothing.
    ''' </summary>
    Private Sub ToolStripButton9_Click(sender As Object, e As EventArgs) Handles ToolStripButton9.Click
        Try
            strSQL4 = "select top 1 * from drarador37 order by taa01 DESC"
            data_adapter4 = New SqlDataAdapter(strSQL4, CSUD)
            data_set4 = New DataSet
            data_adapter4.Fill(data_set4)
            kk4 = data_set4.Tables(0).Rows.Count - 1

            If kk4 >= 0 Then

                data_row4 = data_set4.Tables(0).Rows(kk4)
                Dim t1 As Integer = (data_row4("taa01"))
                lod_card(t1)

            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4214")
        End Try
    End Sub

    ''' <summary>
    ''' Steps back one number from the box's text. A missing number in between, such as a deleted
    ''' card, shows the not-found state rather than being skipped. From 1, lod_card's clamp keeps
    ''' the form on card 1.
    ''' </summary>
    Private Sub ToolStripButton7_Click(sender As Object, e As EventArgs) Handles ToolStripButton7.Click
        lod_card(Val(ToolStripTextBox1.Text.Trim) - 1)
    End Sub

    ''' <summary>
    ''' Steps forward only while a higher number exists. With 12 the highest, moving from 11 loads
    ''' 12, and moving from 12 does nothing. trnm stays 0 on an empty table, so no step happens
    ''' then.
    ''' </summary>
    Private Sub ToolStripButton8_Click(sender As Object, e As EventArgs) Handles ToolStripButton8.Click
        Try

            Dim trnm As Integer

            strSQL4 = "select top 1 * from drarador37 order by taa01 DESC"
            data_adapter4 = New SqlDataAdapter(strSQL4, CSUD)
            data_set4 = New DataSet
            data_adapter4.Fill(data_set4)
            kk4 = data_set4.Tables(0).Rows.Count - 1
            If kk4 >= 0 Then
                data_row4 = data_set4.Tables(0).Rows(kk4)
                trnm = Val(data_row4("taa01"))

            End If


            If trnm >= Val(ToolStripTextBox1.Text.Trim) + 1 Then
                lod_card(Val(ToolStripTextBox1.Text.Trim) + 1)
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4215")
        End Try
    End Sub

    ''' <summary>
    ''' Deletes every row of card bba after confirmation. No transaction is open here, so
    ''' delet_record1 uses its own connection. The controls are not cleared or reloaded afterwards.
    ''' </summary>
    Private Sub ToolStripButton3_Click(sender As Object, e As EventArgs) Handles ToolStripButton3.Click
        Try

            If MessageBox.Show("هل تريد حذف البطاقة بالتأكيد", "تنبيه", MessageBoxButtons.OKCancel, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign) <> DialogResult.OK Then
                Exit Sub
            End If
            Call delet_record1("drarador37", "taa01", bba)

            MsgBox("تم حذف البطاقة بنجاح", MsgBoxStyle.MsgBoxRight + MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "تنبيه")

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4216")
        End Try
    End Sub

    Private Sub ToolStripTextBox1_Click(sender As Object, e As EventArgs) Handles ToolStripTextBox1.Click

    End Sub

    ''' <summary>
    ''' Enter (character 13) loads the typed number. Val turns non-numeric text into 0, which
    ''' lod_card raises to 1.
    ''' </summary>
    Private Sub ToolStripTextBox1_KeyPress(sender As Object, e As KeyPressEventArgs) Handles ToolStripTextBox1.KeyPress
        If e.KeyChar = Chr(13) Then

            lod_card(Val(ToolStripTextBox1.Text.Trim))
        End If
    End Sub

    ''' <summary>
    ''' Leaving the box loads the typed number again, so pressing Enter and then moving away loads
    ''' the card twice.
    ''' </summary>
    Private Sub ToolStripTextBox1_Leave(sender As Object, e As EventArgs) Handles ToolStripTextBox1.Leave
        lod_card(Val(ToolStripTextBox1.Text.Trim))
    End Sub

    Private Sub TabControl1_Click(sender As Object, e As EventArgs) Handles TabControl1.Click

    End Sub

    ''' <summary>
    ''' First link of the location chain: choosing a taa10 value lists in ComboBox14 the distinct
    ''' taa11 values stored with it. The ComboBox14 and ComboBox1 handlers below do the same one
    ''' level down, each filtering on every value above it.
    ''' </summary>
    Private Sub ComboBox13_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox13.SelectedIndexChanged
        Try
            Dim dttt3 As String
            Dim dttt5 As String


            ' The child list is emptied first, so an empty parent leaves it empty.
            ComboBox14.Items.Clear()

            If ComboBox13.Text.Trim = "" Then


            Else
                ' The order by keeps equal taa11 values adjacent for the distinct loop. The
                ' parent's text is passed as a parameter without trimming.
                strSQL2 = "select * from drarador37 where taa10= @taa10 order by taa11"
                data_adapter2 = New SqlDataAdapter(strSQL2, CSUD)
                data_adapter2.SelectCommand.Parameters.AddWithValue("@taa10", ComboBox13.Text)
                data_set2 = New DataSet
                data_adapter2.Fill(data_set2)
                kk2 = data_set2.Tables(0).Rows.Count - 1
                For i As Integer = 0 To kk2
                    data_row2 = data_set2.Tables(0).Rows(i)

                    If i = 0 Then

                        dttt3 = data_row2("taa11")
                        Me.ComboBox14.Items.Add(dttt3)
                        dttt5 = dttt3
                    Else
                        dttt3 = data_row2("taa11")
                        If dttt3 <> dttt5 Then
                            Me.ComboBox14.Items.Add(dttt3)
                            dttt5 = dttt3
                        End If
                    End If

                Next

                ' The child's text is cleared, so a value chosen under the previous parent does
                ' not stay shown.
                ComboBox14.Text = ""
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4391")
        End Try
    End Sub

    Private Sub ComboBox14_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox14.SelectedIndexChanged
        Try
            Dim dttt3 As String
            Dim dttt5 As String


            ComboBox1.Items.Clear()

            If ComboBox14.Text.Trim = "" Then


            Else
                ' Filters on both taa10 and taa11, so the same taa11 under two different taa10
                ' values gives separate lists.
                strSQL2 = "select * from drarador37 where taa10= @taa10 and taa11= @taa11 order by taa12"
                data_adapter2 = New SqlDataAdapter(strSQL2, CSUD)
                data_adapter2.SelectCommand.Parameters.AddWithValue("@taa10", ComboBox13.Text)
                data_adapter2.SelectCommand.Parameters.AddWithValue("@taa11", ComboBox14.Text)
                data_set2 = New DataSet
                data_adapter2.Fill(data_set2)
                kk2 = data_set2.Tables(0).Rows.Count - 1
                For i As Integer = 0 To kk2
                    data_row2 = data_set2.Tables(0).Rows(i)

                    If i = 0 Then

                        dttt3 = data_row2("taa12")
                        Me.ComboBox1.Items.Add(dttt3)
                        dttt5 = dttt3
                    Else
                        dttt3 = data_row2("taa12")
                        If dttt3 <> dttt5 Then
                            Me.ComboBox1.Items.Add(dttt3)
                            dttt5 = dttt3
                        End If
                    End If

                Next

                ComboBox1.Text = ""
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4392")
        End Try
    End Sub

    Private Sub ComboBox1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox1.SelectedIndexChanged
        Try
            Dim dttt3 As String
            Dim dttt5 As String


            ComboBox2.Items.Clear()

            If ComboBox1.Text.Trim = "" Then


            Else
                ' Last link of the chain: the taa13 values stored under the chosen taa10, taa11
                ' and taa12.
                strSQL2 = "select * from drarador37 where taa10= @taa10 and taa11= @taa11 and taa12= @taa12 order by taa13"
                data_adapter2 = New SqlDataAdapter(strSQL2, CSUD)
                data_adapter2.SelectCommand.Parameters.AddWithValue("@taa10", ComboBox13.Text)
                data_adapter2.SelectCommand.Parameters.AddWithValue("@taa11", ComboBox14.Text)
                data_adapter2.SelectCommand.Parameters.AddWithValue("@taa12", ComboBox1.Text)
                data_set2 = New DataSet
                data_adapter2.Fill(data_set2)
                kk2 = data_set2.Tables(0).Rows.Count - 1
                For i As Integer = 0 To kk2
                    data_row2 = data_set2.Tables(0).Rows(i)

                    If i = 0 Then

                        dttt3 = data_row2("taa13")
                        Me.ComboBox2.Items.Add(dttt3)
                        dttt5 = dttt3
                    Else
                        dttt3 = data_row2("taa13")
                        If dttt3 <> dttt5 Then
                            Me.ComboBox2.Items.Add(dttt3)
                            dttt5 = dttt3
                        End If
                    End If

                Next

                ComboBox2.Text = ""
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4393")
        End Try
    End Sub

    ''' <summary>
    ''' WithEvents lets Label39_Click attach to this label through its Handles clause.
    ''' </summary>
    Friend WithEvents Label39 As System.Windows.Forms.Label

    ''' <summary>
    ''' Opens a new Form190 without waiting for it to close.
    ''' </summary>
    Private Sub Label39_Click(sender As Object, e As EventArgs) Handles Label39.Click
        Dim xx As New Form190
        xx.Show()
    End Sub

    ''' <summary>
    ''' For a new card only, leaving TextBox9 checks whether the trimmed text is already stored in
    ''' taa04. On a match, the user may open that card: number is set and a second Form11 is shown,
    ''' whose Load reads number, loads the card and empties number again. This form stays open with
    ''' what was typed.
    ''' </summary>
    Private Sub TextBox9_Leave(sender As Object, e As EventArgs) Handles TextBox9.Leave
        Try
            Dim tt1 As Integer
            If TextBox9.Text.Trim <> "" Then
                If boi = "n" Then
                    strSQL2 = "select * from drarador37 where taa04 = @taa04"
                    data_adapter2 = New SqlDataAdapter(strSQL2, CSUD)
                    data_adapter2.SelectCommand.Parameters.AddWithValue("@taa04", TextBox9.Text.Trim)
                    data_set2 = New DataSet
                    data_adapter2.Fill(data_set2)
                    kk2 = data_set2.Tables(0).Rows.Count - 1
                    If kk2 >= 0 Then
                        ' The last matching row is used. Every row of a card repeats taa04, so
                        ' when only one card matches, any of its rows carries the same taa01.
                        data_row2 = data_set2.Tables(0).Rows(kk2)
                        tt1 = data_row2("taa01")

                        If MessageBox.Show(" اسم الشركة مضاف مسبقا بالبطاقة رقم " & data_row2("taa01") & " " & " هل تريد فتح هذه البطاقة ", "تنبيه", MessageBoxButtons.OKCancel, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign) = DialogResult.OK Then
                            number = tt1
                            Dim xx As New Form11
                            xx.Show()
                        End If
                    Else
                        tt1 = 0
                    End If
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4401")
        End Try
    End Sub

    Private Sub Label14_Click(sender As Object, e As EventArgs) Handles Label14.Click

    End Sub

    Private Sub TextBox9_TextChanged(sender As Object, e As EventArgs) Handles TextBox9.TextChanged

    End Sub


End Class
