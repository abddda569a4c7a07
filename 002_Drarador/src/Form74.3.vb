' Runs an entry screen that loads store names and lookup lists into its combos and assigns the
' next document number from bill9. It saves the checked ListView2 rows into libraa07 one row at a
' time and matches account codes typed into TextBox1 against treetable. Many methods reuse the
' same outer fields, such as data_set1, kk1, data_adapter1 and oCmd, so each query overwrites the
' previous one's results. On load the form fills ToolStripComboBox2 and the store combos first. It
' then either starts a new number through ToolStripButton1_Click or shows an existing one through
' ToolStripTextBox1_Leave. Every insert helper builds its SQL through CreateInsertCommand.
Imports System
Imports System.Data.Sql
Imports System.Data.SqlClient
Imports System.Drawing.Printing
Imports System.Net.Mail
Imports System.Windows.Forms

Imports DevComponents.DotNetBar.Charts.Style
Imports System.Drawing.Drawing2D
Imports System.Math

Imports DevComponents.Editors
Imports DevComponents.Editors.DateTimeAdv
Imports DevComponents.DotNetBar.Charts
Imports DevComponents.DotNetBar
Imports System.Drawing.Text
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared


Partial Public Class Form74
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Stores the box state in chh3 as 1 or 0 before refdata runs, so refdata reads the new value.
    ''' </summary>
    Private Sub CheckBox3_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox3.CheckedChanged
        '===============عرض تاريخ=============
        If CheckBox3.Checked = True Then
            '------------------
            chh3 = 1
        ElseIf CheckBox3.Checked = False Then
            '----------------
            chh3 = 0
        End If
        refdata()
    End Sub

    Private Sub ComboBox1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox1.SelectedIndexChanged
        ' lap_datagridveiw1 runs first. The loop then writes the chosen store name into Column9 of
        ' rows 0 through cr11 inclusive, so the grid must already hold at least cr11 + 1 rows.
        Call lap_datagridveiw1()
        Dim Product_namej1 = ComboBox1.Text
        For I As Integer = 0 To cr11
            DataGridView1.Rows(I).Cells("Column9").Value = Product_namej1
        Next
    End Sub

    Private Sub ComboBox2_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox2.SelectedIndexChanged
        ' Same pattern as ComboBox1 for DataGridView4: the chosen text fills Column47 of rows 0
        ' through cr14 inclusive.
        Call lap_datagridveiw4()
        Dim Product_namej14 = ComboBox2.Text
        For I As Integer = 0 To cr14
            DataGridView4.Rows(I).Cells("Column47").Value = Product_namej14
        Next
    End Sub

    Private Sub DataGridView1_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellContentClick
    End Sub

    Private Sub Form74_Activated(sender As Object, e As EventArgs) Handles Me.Activated
        ' mt_fa is reset to 0 only when it is 1 and shr1 is not 1. In every other case both flags
        ' stay as they are.
        If mt_fa = 1 AndAlso shr1 <> 1 Then
            mt_fa = 0
        End If
    End Sub

    Private Sub Button11_Click(sender As Object, e As EventArgs) Handles Button11.Click
        ' Empties the pending list and hides its group box, so nothing is left checked for
        ' Button12_Click to save.
        ListView2.Items.Clear()
        GroupBox22.Visible = False
    End Sub

    ''' <summary>
    ''' Button12_Click sets this to False before saving, and only Insert_record30 sets it to True. A
    ''' failure inside the other insert helpers leaves it unchanged.
    ''' </summary>
    Private insert30_failed As Boolean

    Private Sub Button12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button12.Click
        '--------------ارقام فواتير المبيعات المؤقتة ---17--
        invoice_id = ToolStripTextBox1.Text.Trim
        ' invoice_id is set first because Process2_Exited reads it for every row. The success
        ' message below appears only if no insert failed inside Insert_record30.
        insert30_failed = False
        Process2_Exited(sender, e)
        ' Each row is inserted on its own connection with no shared transaction. Rows saved before
        ' a failed one stay in the table even though this path stops here.
        If insert30_failed Then
            Exit Sub
        End If

        MsgBox("لقد تم حفظ طلب الشراء الحال بنجاح", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
        '-----------------------
        Button9_Click(sender, e)

    End Sub

    ''' <summary>
    ''' Also handles Process2.Exited, so it runs then too, using whatever invoice_id holds at that
    ''' moment. Only checked ListView2 items are saved, each as one 30-value row.
    ''' </summary>
    Private Sub Process2_Exited(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Process2.Exited
        Try
            ' Each checked item overwrites this with its own column-1 text before the insert, so
            ' today's date never reaches the table.
            Dim date_ly = Format(Now, "yyyy/MM/dd")

            For i29 As Integer = "0" To ListView2.Items.Count - 1
                If ListView2.Items(i29).Checked Then
                    '--------------------------------
                    date_ly = ListView2.Items(i29).SubItems(1).Text.Trim
                    Dim s03 = ListView2.Items(i29).SubItems(2).Text.Trim '*

                    ' s42 fills the fifth value of the row and s44 the twelfth.
                    Dim s42 = ListView2.Items(i29).SubItems(3).Text.Trim '2-
                    Dim s43 = ListView2.Items(i29).SubItems(4).Text.Trim '3-
                    Dim s44 = ListView2.Items(i29).SubItems(5).Text.Trim '3-
                    Dim s01 = ListView2.Items(i29).SubItems(6).Text.Trim '2-
                    Dim s011 = ListView2.Items(i29).SubItems(7).Text.Trim '7-
                    Dim s04 = ListView2.Items(i29).SubItems(8).Text.Trim '8-

                    ' By position the values are: 1 is "1", 2 the row date, 3 invoice_id, 4 s03, 5
                    ' s42, 6 the ToolStripComboBox2 text, 7 the ComboBox1 store, 8 user_name, 9
                    ' s01, 10 s43, 11 s44, 12 s04 and 17 "1". Every other position is an empty
                    ' string. The insert names no columns, so libraa07 must take exactly 30 values
                    ' in this order.
                    Insert_record30("libraa07", "1", date_ly, invoice_id, s03, s42, ToolStripComboBox2.Text, ComboBox1.Text, user_name, s01, s43, s44, s04, "", "", "", "", "1", "", "", "", "", "", "", "", "", "", "", "", "", "")
                End If
            Next

        Catch ex As Exception
            ' An exception here ends the loop at the current item. Earlier inserts remain, and
            ' insert30_failed is not changed on this path.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A5482")
        End Try
    End Sub

    Private Function CreateInsertCommand(ByVal table_name As String, ByVal connection As SqlConnection, ByVal ParamArray values() As String) As SqlCommand
        Dim names(values.Length - 1) As String
        For p As Integer = 0 To values.Length - 1
            names(p) = "@t" & (p + 1)
        Next
        Dim command As SqlCommand = New SqlCommand("insert into " & table_name & " values ( " & String.Join(",", names) & ")", connection)
        For p As Integer = 0 To values.Length - 1
            ' Nothing becomes an empty string so every parameter carries a value. AddWithValue
            ' sends each one as a string, leaving the server to convert it to the column's type.
            command.Parameters.AddWithValue(names(p), If(values(p), ""))
        Next
        Return command
    End Function

    ''' <summary>
    ''' Opens a fresh connection for this one row. Any error is shown in a message box and
    ''' recorded in insert30_failed.
    ''' </summary>
    Public Sub Insert_record30(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String, ByVal t5 As String, ByVal t6 As String, ByVal t7 As String, ByVal t8 As String, ByVal t9 As String, ByVal t10 As String, ByVal t11 As String, ByVal t12 As String, ByVal t13 As String, ByVal t14 As String, ByVal t15 As String, ByVal t16 As String, ByVal t17 As String, ByVal t18 As String, ByVal t19 As String, ByVal t20 As String, ByVal t21 As String, ByVal t22 As String, ByVal t23 As String, ByVal t24 As String, ByVal t25 As String, ByVal t26 As String, ByVal t27 As String, ByVal t28 As String, ByVal t29 As String, ByVal t30 As String)
        ' oCmd is a shared field, and only its Connection is used here; the statement itself is
        ' Command1, built on that connection. Finally closes the connection whether the insert
        ' succeeds or not.
        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSUD)

        Dim Command1 As SqlCommand = CreateInsertCommand(table_name, oCmd.Connection, t1, t2, t3, t4, t5, t6, t7, t8, t9, t10, t11, t12, t13, t14, t15, t16, t17, t18, t19, t20, t21, t22, t23, t24, t25, t26, t27, t28, t29, t30)
        Try
            oCmd.Connection.Open()
            Command1.ExecuteNonQuery()
        Catch ex As Exception
            insert30_failed = True
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A5484")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub

    Private Sub Form74_Click(sender As Object, e As EventArgs) Handles Me.Click
        ' Clicking the form body hides both suggestion lists.
        ListBox11.Visible = False
        ListBox2.Visible = False
    End Sub

    Private Sub ToolStripMenuItem17_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem17.Click

        ' CurrentRow is Nothing when the grid has no current row, and nothing is removed then.
        If DataGridView1.CurrentRow Is Nothing Then
            Exit Sub
        End If
        ' uu keeps the index of the removed row. Afterwards the coloring and numbering helpers run
        ' again over the rows that remain.
        uu = DataGridView1.CurrentRow.Index
        DataGridView1.Rows.RemoveAt(uu)
        coloring_rows_DataGridView(DataGridView1)
        AutoNumberDataGridRows(DataGridView1)
    End Sub

    Private Sub Form74_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        '===============السحب=============
        Try
            ' Form_Load74 is 1 while loading and returns to 0 only at the end of the Try. An
            ' exception before that point leaves it at 1.
            Form_Load74 = 1
            '=======لون المرمات
            ToolStrip1.Renderer = New ToolStripProfessionalRenderer(mnuColoring)
            ToolStrip2.Renderer = New ToolStripProfessionalRenderer(mnuColoring)

            Me.Cursor = System.Windows.Forms.Cursors.WaitCursor

            ''-----------------
            serch_name1 = GetSetting("Drarador", "ranom", "flat55", "")
            ' The search mode is read from the VB application settings. Any value other than "1",
            ' "2" or "3", including the empty first-run default, is saved back as 1, so exactly
            ' one of the three radio buttons ends up checked.
            If Not (serch_name1 = "1" Or serch_name1 = "2" Or serch_name1 = "3") Then
                ''-----------------
                SaveSetting("Drarador", "ranom", "flat55", 1)
                '   ''-----------------
                serch_name1 = "1"
            End If
            If serch_name1 = "1" Then
                RadioButton6.Checked = True
            ElseIf serch_name1 = "2" Then
                RadioButton7.Checked = True
            ElseIf serch_name1 = "3" Then
                RadioButton8.Checked = True
            End If

            cler_datagrid()
            Call ToolStripCombo2()
            strSQL2 = "select * from mklfa where mklfa8 =1 order by mklfa2 asc"
            data_adapter2 = New SqlDataAdapter(strSQL2, CSUD)
            data_set2 = New DataSet
            data_adapter2.Fill(data_set2)
            kk2 = data_set2.Tables(0).Rows.Count - 1
            ComboBox19.Items.Clear()

            ' A blank entry is added just before the first name so the combo can be cleared. An
            ' empty mklfa result skips the loop and adds no blank entry.
            For i = 0 To kk2
                data_row2 = data_set2.Tables(0).Rows(i)
                If i = 0 Then
                    ComboBox19.Items.Add("")
                End If
                ComboBox19.Items.Add(data_row2("mklfa2"))
            Next
            ComboBox1.Items.Clear()
            ComboBox2.Items.Clear()
            strSQL2 = "select * from stores1 order by sdef asc"
            data_adapter2 = New SqlDataAdapter(strSQL2, CSUD)
            data_set2 = New DataSet
            data_adapter2.Fill(data_set2)
            kk2 = data_set2.Tables(0).Rows.Count - 1
            ' With no stores, the form shows the message, closes itself, sets stor to 1, opens
            ' Form62 and exits. The Finally block still restores the cursor.
            If kk2 < 0 Then
                MsgBox("عذراً يجب تعريف مستودعات قبل البدء بعملية التصنيع", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
                Dim c56 As New Form62
                '--------------
                Me.Close()
                stor = 1
                c56.Show()
                Exit Sub
            End If
            '-----------------
            For i = 0 To kk2
                data_row2 = data_set2.Tables(0).Rows(i)
                ComboBox1.Items.Add(data_row2("sname"))
                ComboBox2.Items.Add(data_row2("sname"))
            Next
            '-----------------
            data_row2 = data_set2.Tables(0).Rows(kk2)
            str22 = data_row2("sname")
            If bas35 = "0" Or bas35 = "" Then
                ComboBox1.Text = str22

            Else
                ComboBox1.Text = bas35
            End If
            If bas36 = "0" Or bas36 = "" Then
                ComboBox2.Text = str22

            Else
                ComboBox2.Text = bas36
            End If

            '----------------
            If number = "" Then
                number = 0

            End If
            now_number_bill = number

            number = ""
            If now_number_bill = 0 Then
                ToolStripButton1_Click(sender, e)
            ElseIf now_number_bill > 0 Then

                ToolStripTextBox1.Text = now_number_bill

                ToolStripTextBox1_Leave(sender, e)
            End If

            Form_Load74 = 0

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2010")
        Finally

            Me.Cursor = System.Windows.Forms.Cursors.Default
        End Try

    End Sub
    ''' <summary>
    ''' Fills the combo from taa01 in drarador026. bas778 is preferred as the shown value; reselw is
    ''' used only when bas778 is empty.
    ''' </summary>
    Sub ToolStripCombo2()
        Try
            ToolStripComboBox2.Items.Clear()

            query13 = "select * from drarador026 "
            data_adapter13 = New SqlDataAdapter(query13, CSUD)
            data_set13 = New DataSet
            data_adapter13.Fill(data_set13)
            kk13 = data_set13.Tables(0).Rows.Count - 1
            '--------------
            For i As Integer = "0" To kk13
                data_row13 = data_set13.Tables(0).Rows(i)
                ToolStripComboBox2.Items.Add(data_row13("taa01"))

            Next
            If bas778 <> "" Then
                ToolStripComboBox2.Text = bas778

            Else
                ToolStripComboBox2.Text = reselw
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A5480")
        End Try
    End Sub
    ''' <summary>
    ''' Adds the ComboBox19 text as a new mklfa entry when no row with mklfa8 = 1 already has that
    ''' name, then reloads the combo. Blank text does nothing.
    ''' </summary>
    Public Sub mklfa()


        Try
            Dim mklfa1 As String
            Dim mklfa0 As String
            Dim mklfa22 As String = Nothing
            mklfa0 = ComboBox19.Text.Trim
            If mklfa0 = "" Then
                Exit Sub
            End If
            strSQL20 = "select * from mklfa where mklfa2 = @mklfa2 and mklfa8 =1"
            data_adapter20 = New SqlDataAdapter(strSQL20, CSUD)
            data_adapter20.SelectCommand.Parameters.AddWithValue("@mklfa2", mklfa0)
            data_set20 = New DataSet
            data_adapter20.Fill(data_set20)
            kk20 = data_set20.Tables(0).Rows.Count - 1

            If kk20 < 0 Then
                ' Ordering by length and then by value puts the longest, highest mklfa4 code last.
                ' That row's mklfa1 plus one becomes the new id; for example, 41 gives 42 and the
                ' code "042", and an empty result gives 1 and "001".
                strSQL1 = "select * from mklfa where mklfa3 ='1' order by len(mklfa4), mklfa4"
                data_adapter1 = New SqlDataAdapter(strSQL1, CSUD)
                data_set1 = New DataSet
                data_adapter1.Fill(data_set1)
                kk1 = data_set1.Tables(0).Rows.Count - 1
                If kk1 >= 0 Then
                    data_row1 = data_set1.Tables(0).Rows(kk1)
                    mklfa1 = data_row1("mklfa1") + 1
                Else
                    mklfa1 = 1

                End If

                ' Pads the id to three digits: 7 gives "007", 42 gives "042", 512 stays "512"
                ' and 1000 stays "1000".
                If mklfa1 <= 9 Then
                    mklfa22 = "00" & mklfa1
                ElseIf mklfa1 <= 99 Then
                    mklfa22 = "0" & mklfa1
                Else
                    mklfa22 = mklfa1
                End If
                ' The eighth value is 1, matching the mklfa8 = 1 filter used by the reload below
                ' and by Form74_Load, so the new name appears in the list right away.
                Call insert_record101("mklfa", mklfa1, mklfa0, 1, mklfa22, 0, "", 1, 1, "", "")
                strSQL20 = "select * from mklfa where mklfa8 =1 order by mklfa2 asc"
                data_adapter20 = New SqlDataAdapter(strSQL20, CSUD)
                data_set20 = New DataSet
                data_adapter20.Fill(data_set20)
                kk20 = data_set20.Tables(0).Rows.Count - 1
                ComboBox19.Items.Clear()
                For i = 0 To kk20
                    data_row20 = data_set20.Tables(0).Rows(i)
                    If i = 0 Then
                        ComboBox19.Items.Add("")
                    End If
                    ComboBox19.Items.Add(data_row20("mklfa2"))
                Next
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2929")
        End Try
    End Sub
    ''' <summary>
    ''' Same single-row pattern as Insert_record30 with ten values. A failure is only shown in a
    ''' message box and is not recorded in insert30_failed.
    ''' </summary>
    Public Sub insert_record101(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String, ByVal t5 As String, ByVal t6 As String, ByVal t7 As String, ByVal t8 As String, ByVal t9 As String, ByVal t10 As String)

        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSUD)

        Dim Command1 As SqlCommand = CreateInsertCommand(table_name, oCmd.Connection, t1, t2, t3, t4, t5, t6, t7, t8, t9, t10)
        Try
            oCmd.Connection.Open()
            Command1.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2930")

        Finally
            oCmd.Connection.Close()
        End Try

    End Sub
    ''' <summary>
    ''' Removes every row of the named table because the statement has no condition.
    ''' </summary>
    Sub delet_record100(ByVal table_name As String)
        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSUD)
        Dim Str1 As String = "delete from " & table_name

        Dim Command1 As SqlCommand = New SqlCommand(Str1, oCmd.Connection)
        Try
            oCmd.Connection.Open()
            Command1.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2001")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Twelve-value version of the same insert pattern. Errors are shown in a message box and
    ''' nothing else is recorded.
    ''' </summary>
    Public Sub insert_record100(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String, ByVal t5 As String, ByVal t6 As String, ByVal t7 As String, ByVal t8 As String, ByVal t9 As String, ByVal t10 As String, ByVal t11 As String, ByVal t12 As String)
        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSUD)
        Dim Command1 As SqlCommand = CreateInsertCommand(table_name, oCmd.Connection, t1, t2, t3, t4, t5, t6, t7, t8, t9, t10, t11, t12)
        Try
            oCmd.Connection.Open()
            Command1.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2003")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Sets new_number to the highest bill901 in the table, or 0 when the table is empty. If the
    ''' query throws, new_number keeps its previous value.
    ''' </summary>
    Private Sub get_number(ByVal table_name As String)
        Try
            strSQL1 = "select top 1 * from " & table_name & " order by bill901 DESC"
            data_adapter1 = New SqlDataAdapter(strSQL1, CSUD)
            data_set1 = New DataSet
            data_adapter1.Fill(data_set1)
            kk1 = data_set1.Tables(0).Rows.Count - 1
            If kk1 < 0 Then
                new_number = 0
                Exit Sub
            End If
            data_row1 = data_set1.Tables(0).Rows(kk1)
            new_number = data_row1("bill901")
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2004")
        End Try
    End Sub
    Private Sub ToolStripButton1_Click(sender As Object, e As EventArgs) Handles ToolStripButton1.Click
        '------------------
        Try

            ToolStripLabel3.Text = user_name
            ToolStripLabel9.Text = ""

            cler_datagrid()
            get_number("bill9")
            '------------------------------------
            now_number_bill = new_number + 1
            ToolStripTextBox1.Text = now_number_bill

            ' Each bas33 to bas36 default is applied unless it is "0", which blanks the field
            ' instead. An empty bas35 or bas36 also leaves its combo blank.
            If bas33 = "0" Then
                TextBox1.Text = ""
            Else
                TextBox1.Text = bas33
            End If
            If bas34 = "0" Then
                TextBox2.Text = ""
            Else
                TextBox2.Text = bas34
            End If
            If bas35 = "0" Then
                ComboBox1.Text = ""
            Else
                ComboBox1.Text = bas35
            End If
            If bas36 = "0" Then
                ComboBox2.Text = ""
            Else
                ComboBox2.Text = bas36
            End If
            TabControl1.SelectedTab = TabPage1
            TextBox3.Text = ""
            TextBox8.Text = ""
            TextBox9.Text = ""
            TextBox11.Text = ""
            TextBox12.Text = ""
            DateTimePicker1.Value = Now
            ComboBox19.Text = ""
            ' Resets the total labels to 0 and the DomainUpDown to 1. It then enables
            ' ToolStripButton6 and 7 and disables 8 and 9 for the new document.
            Label15.Text = 0
            Label22.Text = 0
            Label14.Text = 0
            Label7.Text = 0
            Label13.Text = 0
            Label46.Text = 0
            Label12.Text = 0
            Label10.Text = 0
            Label16.Text = 0
            Label17.Text = 0
            DomainUpDown1.Text = 1
            ToolStripButton6.Enabled = True
            ToolStripButton7.Enabled = True

            ToolStripButton8.Enabled = False

            ToolStripButton9.Enabled = False
            GroupBox3.Visible = False
            ToolStripLabel5.Visible = False

            old_unit_74 = ""
            new_unit_74 = ""

            DataGridView1.Enabled = True

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1999")
        Finally
            Me.Cursor = System.Windows.Forms.Cursors.Default
        End Try


    End Sub

    Private Sub ToolStripButton5_Click(sender As Object, e As EventArgs) Handles ToolStripButton5.Click
        Close()
    End Sub

    Private Sub TextBox1_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox1.KeyPress
        ' Enter runs the same lookup as leaving the box. Escape hides ListBox11 and clears the
        ' text.
        If e.KeyChar = ChrW(Keys.Enter) Then
            TextBox1_Leave(sender, e)
        End If
        If e.KeyChar = (ChrW(Keys.Escape)) Then
            If ListBox11.Visible = True Then
                ListBox11.Visible = False
            ElseIf ListBox11.Visible = True Then
                ListBox11.Visible = False
            End If
            TextBox1.Text = ""
        End If
    End Sub

    Private Sub TextBox1_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox1.Leave
        Try

            dd = TextBox1.Text.Trim
            ListBox11.Items.Clear()

            ' The lookup is skipped only when the text is empty and the list is hidden. Empty text
            ' with the list visible searches "%%", which matches every row with aend '3' and cchek
            ' 0.
            If dd = "" And ListBox11.Visible = False Then
                Exit Sub
            End If
            strSQL1 = "select * from treetable where acom like @acom AND aend = '3' AND cchek = 0 order by aname asc"
            data_adapter1 = New SqlDataAdapter(strSQL1, CSUD)
            data_adapter1.SelectCommand.Parameters.AddWithValue("@acom", "%" & dd & "%")
            data_set1 = New DataSet
            data_adapter1.Fill(data_set1)
            kk1 = data_set1.Tables(0).Rows.Count - 1

            ' No match keeps focus in the box with its text selected. One match replaces the text
            ' with the full acom. Several matches fill ListBox11 and move focus to it.
            If kk1 < 0 Then
                ListBox11.Visible = False
                TextBox1.Select()
                TextBox1.Focus()
                TextBox1.SelectAll()
            ElseIf kk1 = 0 Then
                data_row1 = data_set1.Tables(0).Rows(kk1)
                TextBox1.Text = data_row1("acom")

                ListBox11.Visible = False
            ElseIf kk1 > 0 Then
                For i = 0 To kk1
                    data_row1 = data_set1.Tables(0).Rows(i)

                    ListBox11.Items.Add(data_row1("acom"))
                Next
                ListBox11.Visible = True
                ListBox11.BringToFront()
                ListBox11.Select()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2006")
        End Try

    End Sub

End Class
