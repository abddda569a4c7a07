' Backs a form that fills its filter combo boxes from several lookup tables on load, choosing
' Arabic or English labels from close_lan and setting grid column visibility from shared settings
' flags and a checklist. Afterwards the checklist, a checkbox and the currency combo keep column
' visibility and the currency box in step with the user's choices. A find button walks the grid
' forward from the last match. new_bills reads one bill or discount table and, through
' insert_record, appends one acoshow row per matching record, numbering each with the shared
' counter rb. Lookups read through CSUD, while deletes and inserts write through CSQD.
Imports JbsaPrintDataGridView
Imports System.Management
Imports DesktopSerialIO
Imports System.IO.Ports
Imports System.Drawing.Printing
Imports Microsoft.Reporting.WinForms
Imports CrystalDecisions.Shared
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.CrystalReports.Engine
Imports System.Data.SqlClient
Imports CrystalDecisions
Imports System.Windows.Forms.DataVisualization.Charting
Partial Public Class Form116
    Inherits Form

    ''' <summary>
    ''' The checklist is read after each selection change, not on ItemCheck, and items 0 to 6 go to
    ''' the shared flags clmm1 to clmm7 as 1 or 0. With fewer than seven items GetItemChecked throws
    ''' into the message box, leaving the later flags and both columns unchanged.
    ''' </summary>
    Private Sub CheckedListBox1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CheckedListBox1.SelectedIndexChanged
        Try
            If CheckedListBox1.GetItemChecked(0) = True Then
                clmm1 = 1
            Else
                clmm1 = 0
            End If
            If CheckedListBox1.GetItemChecked(1) = True Then
                clmm2 = 1
            Else
                clmm2 = 0
            End If
            If CheckedListBox1.GetItemChecked(2) = True Then
                clmm3 = 1
            Else
                clmm3 = 0
            End If
            If CheckedListBox1.GetItemChecked(3) = True Then
                clmm4 = 1
            Else
                clmm4 = 0
            End If

            If CheckedListBox1.GetItemChecked(4) = True Then
                clmm5 = 1
            Else
                clmm5 = 0
            End If

            If CheckedListBox1.GetItemChecked(5) = True Then
                clmm6 = 1
            Else
                clmm6 = 0
            End If
            If CheckedListBox1.GetItemChecked(6) = True Then
                clmm7 = 1
            Else
                clmm7 = 0
            End If
            ' Only clmm5 and clmm6 drive columns here. Item 4 shows Column21 in this handler,
            ' while the form load uses the same item for Column8 and Column15 through chlist6.
            If clmm5 = 1 Then
                Column21.Visible = True
            Else
                Column21.Visible = False
            End If
            If clmm6 = 1 Then
                Column22.Visible = True
            Else
                Column22.Visible = False
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A5652")
        End Try
    End Sub

    Private Sub CheckBox1_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox1.CheckedChanged
        If CheckBox1.Checked = True Then
            Column17.Visible = True
        Else
            Column17.Visible = False
        End If
    End Sub
    ''' <summary>
    ''' Find-next: each click resumes after mtgg, the row of the previous hit. Example with cr11 = 4
    ''' and mtgg = -1: a hit in row 2 selects it, scrolls to it and sets mtgg to 2. The next click
    ''' skips rows 0 to 2 and tests rows 3 and 4; if neither matches, the last pass scrolls to the
    ''' top and resets mtgg to -1, so the following click starts again at row 0.
    ''' </summary>
    Private Sub Button5_Click(sender As Object, e As EventArgs) Handles Button5.Click

        Try

            Dim v As String = TextBox5.Text.Trim
            Dim new_aa1, new_aa2, new_aa3, new_aa4, new_aa5 As String
            lap_datagridveiw1()
            For zz1 = 0 To cr11
                ' sww1 keeps the current row index so the error message can show where the loop
                ' stopped.
                sww1 = zz1
                DataGridView1.Rows(zz1).Selected = False
                ' Rows at or before the last hit are only deselected, which also clears the
                ' previous highlight.
                If zz1 > mtgg Then
                    new_aa1 = DataGridView1.Rows(zz1).Cells("Column2").Value
                    new_aa2 = DataGridView1.Rows(zz1).Cells("Column12").Value
                    new_aa3 = DataGridView1.Rows(zz1).Cells("Column18").Value
                    new_aa4 = DataGridView1.Rows(zz1).Cells("Column13").Value
                    new_aa5 = DataGridView1.Rows(zz1).Cells("Column14").Value
                    ' RadioButton8 means whole-value equality against any of the five columns, and
                    ' RadioButton7 means substring search with empty cells read as "". An empty
                    ' search text matches the first row tested under RadioButton7, since every
                    ' string contains "". With neither button checked nothing matches, and the
                    ' pass ends in the reset below.
                    If RadioButton8.Checked = True Then
                        If new_aa1 = v Or new_aa2 = v Or new_aa3 = v Or new_aa4 = v Or new_aa5 = v Then
                            DataGridView1.Rows(zz1).Selected = True
                            DataGridView1.FirstDisplayedScrollingRowIndex = zz1
                            mtgg = zz1
                            Exit For
                        Else
                            DataGridView1.Rows(zz1).Selected = False
                        End If
                    ElseIf RadioButton7.Checked = True Then
                        If If(new_aa1, "").Contains(v) Or If(new_aa2, "").Contains(v) Or If(new_aa3, "").Contains(v) Or If(new_aa4, "").Contains(v) Or If(new_aa5, "").Contains(v) Then
                            DataGridView1.Rows(zz1).Selected = True
                            DataGridView1.FirstDisplayedScrollingRowIndex = zz1
                            mtgg = zz1
                            Exit For
                        Else
                            DataGridView1.Rows(zz1).Selected = False
                        End If
                    End If
                Else
                    DataGridView1.Rows(zz1).Selected = False
                End If
                ' Reached only when the last row is tested without an Exit For, so it marks a full
                ' pass with no further hit. If the hit itself is row cr11, mtgg stays cr11, and
                ' the next click deselects every row before resetting.
                If zz1 = cr11 Then
                    DataGridView1.FirstDisplayedScrollingRowIndex = 0
                    mtgg = -1
                End If
            Next
        Catch ex As Exception
            MsgBox(ex.Message + " " + sww1, MsgBoxStyle.Exclamation, "DorroRio - A4829")
        End Try
    End Sub

    ''' <summary>
    ''' Looks up the chosen currency by name and puts its cnumber into TextBox2. With duplicate
    ''' names the last returned row wins, and an unknown name gives 1.
    ''' </summary>
    Private Sub ComboBox5_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox5.SelectedIndexChanged
        Try
            strSQL3 = "select * from currency where cname = @cname"
            data_adapter3 = New SqlClient.SqlDataAdapter(strSQL3, CSUD)
            data_adapter3.SelectCommand.Parameters.AddWithValue("@cname", ComboBox5.Text)
            data_set3 = New DataSet
            data_adapter3.Fill(data_set3)
            kk3 = data_set3.Tables(0).Rows.Count - 1
            If kk3 >= 0 Then
                data_row3 = data_set3.Tables(0).Rows(kk3)
                TextBox2.Text = data_row3.Item("cnumber")
            Else
                TextBox2.Text = 1
            End If
            ' For bas42 the box is held at 1 and locked, whatever the table holds for that name.
            If ComboBox5.Text = bas42 Then
                TextBox2.Text = 1
                TextBox2.Enabled = False
            Else
                TextBox2.Enabled = True
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - R1192")
        End Try
    End Sub

    Private Sub Form116_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            ComboBox6.Text = "عرض الكل"
            ToolStrip1.Renderer = New ToolStripProfessionalRenderer(mnuColoring)
            ToolStripLabel1.Text = comp_name
            ComboBox1.Items.Clear()
            strSQL21 = "select * from drarador026 "
            data_adapter21 = New SqlClient.SqlDataAdapter(strSQL21, CSUD)
            data_set21 = New DataSet
            data_adapter21.Fill(data_set21)
            kk21 = data_set21.Tables(0).Rows.Count - 1
            ' The "view all" entry is added only on the first row, so if drarador026 is empty the
            ' list stays empty even though its text is still set.
            For i As Integer = 0 To kk21
                data_row21 = data_set21.Tables(0).Rows(i)
                If i = 0 Then
                    ' close_lan "1" or "3" uses the Arabic label and taa01, and "2" uses the
                    ' English label and taa02. Any other value adds nothing.
                    If close_lan = "1" Or close_lan = "3" Then
                        ComboBox1.Items.Add("عرض الكل")
                    ElseIf close_lan = "2" Then
                        ComboBox1.Items.Add("View all")
                    End If
                End If
                If close_lan = "1" Or close_lan = "3" Then
                    ComboBox1.Items.Add(data_row21.Item("taa01"))
                ElseIf close_lan = "2" Then
                    ComboBox1.Items.Add(data_row21.Item("taa02"))
                End If
            Next
            If close_lan = "1" Or close_lan = "3" Then
                ComboBox1.Text = "عرض الكل"
            ElseIf close_lan = "2" Then
                ComboBox1.Text = "View all"
            End If
            ComboBox5.Items.Clear()
            strSQL2 = "select * from currency "
            data_adapter2 = New SqlClient.SqlDataAdapter(strSQL2, CSUD)
            data_set2 = New DataSet
            data_adapter2.Fill(data_set2)
            kk2 = data_set2.Tables(0).Rows.Count - 1
            For zz = 0 To kk2
                data_row2 = data_set2.Tables(0).Rows(zz)
                ComboBox5.Items.Add(data_row2.Item("cname"))
            Next
            ' TextBox2 is set to 1 and locked directly, giving the same state the currency handler
            ' sets for bas42.
            ComboBox5.Text = bas42
            TextBox2.Text = 1
            TextBox2.Enabled = False
            '=================For Form==========================
            query20 = "select * from mklfa order by mklfa2 asc"
            data_adapter20 = New SqlClient.SqlDataAdapter(query20, CSUD)
            data_set20 = New DataSet
            data_adapter20.Fill(data_set20)
            kk20 = data_set20.Tables(0).Rows.Count - 1
            ComboBox2.Items.Clear()
            ComboBox3.Items.Clear()
            ComboBox4.Items.Clear()
            For i = 0 To kk20
                data_row20 = data_set20.Tables(0).Rows(i)
                ' All three combos get the same mklfa2 list, headed by a blank entry; if mklfa has
                ' no rows they stay empty.
                If i = 0 Then
                    ComboBox2.Items.Add("")
                    ComboBox3.Items.Add("")
                    ComboBox4.Items.Add("")
                End If
                ComboBox2.Items.Add(data_row20.Item("mklfa2"))
                ComboBox3.Items.Add(data_row20.Item("mklfa2"))
                ComboBox4.Items.Add(data_row20.Item("mklfa2"))
            Next
            DateTimePicker1.Value = new_date
            DateTimePicker2.Value = new_date
            ComboBox7.Items.Clear()
            strSQL4 = "select * from user_gaid order by uname"
            data_adapter4 = New SqlClient.SqlDataAdapter(strSQL4, CSUD)
            data_set4 = New DataSet
            data_adapter4.Fill(data_set4)
            kk4 = data_set4.Tables(0).Rows.Count - 1
            For zz = 0 To kk4
                data_row4 = data_set4.Tables(0).Rows(zz)
                If zz = 0 Then
                    ComboBox7.Items.Add("عرض الكل")
                End If
                ComboBox7.Items.Add(data_row4.Item("uname"))
            Next
            ' Items(0) is the "view all" entry. If user_gaid has no rows the list is empty, so
            ' this throws, and the catch skips the button and column setup that follow.
            ComboBox7.Text = ComboBox7.Items(0)
            ' ToolStripButton2 is only ever disabled here, never re-enabled, so its designer state
            ' holds when uashowp is not 0.
            If uashowp = 0 Then
                ToolStripButton2.Enabled = False
            End If

            ' Sets the checklist defaults: item 0 off, item 1 from bas1 = "1", item 2 from bas17 =
            ' 1, item 3 always on, and item 4 from aml = 1. Items past 4 keep their state.
            ' SetItemChecked does not change the selection, so the checklist handler does not run,
            ' and visibility is set below instead.
            For i As Integer = 0 To CheckedListBox1.Items.Count - 1
                If i = 0 Then
                    CheckedListBox1.SetItemChecked(i, False)
                End If
                If i = 1 Then
                    If bas1 = "1" Then
                        CheckedListBox1.SetItemChecked(i, True)
                    Else
                        CheckedListBox1.SetItemChecked(i, False)
                    End If
                End If
                If i = 2 Then
                    If bas17 = 1 Then
                        CheckedListBox1.SetItemChecked(i, True)
                    Else
                        CheckedListBox1.SetItemChecked(i, False)
                    End If
                End If
                If i = 3 Then
                    CheckedListBox1.SetItemChecked(i, True)
                End If
                If i = 4 Then
                    If aml = 1 Then
                        CheckedListBox1.SetItemChecked(i, True)
                    Else
                        CheckedListBox1.SetItemChecked(i, False)
                    End If
                End If
            Next
            ' Copies items 0 to 4 into chlist2 to chlist6. These flags are separate from the clmm
            ' flags the checklist handler updates. The list needs at least five items, or this
            ' throws into the catch.
            For i As Integer = 0 To CheckedListBox1.Items.Count - 1
                If CheckedListBox1.GetItemChecked(0) = True Then
                    chlist2 = 1
                Else
                    chlist2 = 0
                End If
                If CheckedListBox1.GetItemChecked(1) = True Then
                    chlist3 = 1
                Else
                    chlist3 = 0
                End If
                If CheckedListBox1.GetItemChecked(2) = True Then
                    chlist4 = 1
                Else
                    chlist4 = 0
                End If
                If CheckedListBox1.GetItemChecked(3) = True Then
                    chlist5 = 1
                Else
                    chlist5 = 0
                End If
                If CheckedListBox1.GetItemChecked(4) = True Then
                    chlist6 = 1
                Else
                    chlist6 = 0
                End If
            Next
            ' Mapping: item 1 controls Column16, item 2 controls Column4 and Column5, item 3
            ' controls Column9, and item 4 controls Column8 and Column15. chlist2 drives nothing
            ' here.
            If chlist3 = 1 Then
                Column16.Visible = True
            Else
                Column16.Visible = False
            End If
            If chlist4 = 1 Then
                Column4.Visible = True
                Column5.Visible = True
            Else
                Column4.Visible = False
                Column5.Visible = False
            End If
            If chlist5 = 1 Then
                Column9.Visible = True
            Else
                Column9.Visible = False
            End If
            If chlist6 = 1 Then
                Column8.Visible = True
                Column15.Visible = True

            Else
                Column8.Visible = False
                Column15.Visible = False

            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A5151")
        End Try
    End Sub
    ''' <summary>
    ''' Removes every row of the named table over a new CSQD connection. The name is joined into the
    ''' SQL text, so it must be an actual table name. Errors go to a message box, and the connection
    ''' is closed in every case.
    ''' </summary>
    Public Sub delet_record(ByVal table_name As String)

        oCmd = New SqlClient.SqlCommand
        oCmd.Connection = New SqlClient.SqlConnection(CSQD)

        Dim v2 As String = "delete from " & table_name
        Dim cmdToExecute As SqlClient.SqlCommand
        cmdToExecute = New SqlClient.SqlCommand(v2, oCmd.Connection)

        Try
            oCmd.Connection.Open()
            cmdToExecute.ExecuteNonQuery()
        Catch myerror As Exception
            MsgBox(myerror.Message, MsgBoxStyle.Exclamation, "DorroRio - R1193")
        Finally
            oCmd.Connection.Close()
        End Try

    End Sub

    ''' <summary>
    ''' Appends one row of exactly twelve values in table column order, because the INSERT names no
    ''' columns; a table with a different column count fails into the message box. The connection
    ''' opens before the Try, so a failed open is not caught here and reaches the caller.
    ''' </summary>
    Public Sub insert_record(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String, ByVal t5 As String, ByVal t6 As String, ByVal t7 As String, ByVal t8 As String, ByVal t9 As String, ByVal t10 As String, ByVal t11 As String, ByVal t12 As String)

        oCmd = New SqlClient.SqlCommand
        oCmd.Connection = New SqlClient.SqlConnection(CSQD)
        oCmd.Connection.Open()
        Dim sqlcomm As SqlClient.SqlCommand
        sqlcomm = New SqlClient.SqlCommand("", oCmd.Connection)

        Try
            sqlcomm.CommandText = "insert into " & table_name & " values ( @t1,@t2,@t3,@t4,@t5,@t6,@t7,@t8,@t9,@t10,@t11,@t12)"
            Dim values() As String = {t1, t2, t3, t4, t5, t6, t7, t8, t9, t10, t11, t12}
            For idx As Integer = 0 To values.Length - 1
                ' Parameters are named @t1 to @t12 in argument order, and Nothing is sent as "".
                sqlcomm.Parameters.AddWithValue("@t" & (idx + 1), If(values(idx), ""))
            Next
            sqlcomm.ExecuteNonQuery()
        Catch myerror As Exception
            MsgBox(myerror.Message, MsgBoxStyle.Exclamation, "DorroRio - R1194")
        Finally
            oCmd.Connection.Close()
        End Try

    End Sub
    ''' <summary>
    ''' Same as insert_record with nine values, so the target table must have exactly nine columns.
    ''' </summary>
    Public Sub insert_record1(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String, ByVal t5 As String, ByVal t6 As String, ByVal t7 As String, ByVal t8 As String, ByVal t9 As String)

        oCmd = New SqlClient.SqlCommand
        oCmd.Connection = New SqlClient.SqlConnection(CSQD)
        oCmd.Connection.Open()
        Dim sqlcomm As SqlClient.SqlCommand
        sqlcomm = New SqlClient.SqlCommand("", oCmd.Connection)

        Try
            sqlcomm.CommandText = "insert into " & table_name & " values ( @t1,@t2,@t3,@t4,@t5,@t6,@t7,@t8,@t9)"
            Dim values() As String = {t1, t2, t3, t4, t5, t6, t7, t8, t9}
            For idx As Integer = 0 To values.Length - 1
                sqlcomm.Parameters.AddWithValue("@t" & (idx + 1), If(values(idx), ""))
            Next
            sqlcomm.ExecuteNonQuery()
        Catch myerror As Exception
            MsgBox(myerror.Message, MsgBoxStyle.Exclamation, "DorroRio - R1195")
        Finally
            oCmd.Connection.Close()
        End Try

    End Sub
    ''' <summary>
    ''' bills names the table to read. When no record matches the number and kind, the method exits
    ''' without writing anything.
    ''' </summary>
    Public Sub new_bills(ByVal bills As String, ByRef new_number As String, ByVal new_kind As String, ByVal new_kind1 As String)

        Try

            Dim asds As New DataSet

            Dim strSQL32 As String
            Dim modified_number As String = new_number
            ' For the two discount tables the number is matched as given. For any other table,
            ' new_kind is matched against Modify_num(new_number) while new_kind1 is still matched
            ' against the raw number. AND binds before OR in SQL, so each number pairs with its
            ' own kind.
            If bills = "الحسمالمكتسب1003" Or bills = "الحسمالممنوح903" Then
                strSQL32 = "select * from " & bills & " WHERE bnumber = @num and bkind = @kind or bnumber = @num and bkind = @kind1"
            Else
                modified_number = Modify_num(new_number)
                strSQL32 = "select * from " & bills & " WHERE bnumber = @modnum and bkind = @kind" & " or bnumber = @num and bkind = @kind1"
            End If

            Dim data_adapter32 As New SqlClient.SqlDataAdapter(strSQL32, CSUD)
            ' Both number parameters are always added, even when the query text uses only @num.
            data_adapter32.SelectCommand.Parameters.AddWithValue("@num", If(new_number, ""))
            data_adapter32.SelectCommand.Parameters.AddWithValue("@modnum", If(modified_number, ""))
            data_adapter32.SelectCommand.Parameters.AddWithValue("@kind", If(new_kind, ""))
            data_adapter32.SelectCommand.Parameters.AddWithValue("@kind1", If(new_kind1, ""))
            asds = New DataSet
            data_adapter32.Fill(asds)
            Dim kk32 As Integer = asds.Tables(0).Rows.Count - 1
            If kk32 < 0 Then
                Exit Sub
            End If
            ' VB And also binds before Or, so each branch is a pair of alternatives for one table.
            ' This branch takes the 1003 table with new_kind "شراء", or with new_kind1 "حسم شراء"
            ' unless new_kind is "مرتجع شراء", and posts the credit amount.
            If bills = "الحسمالمكتسب1003" And new_kind = "شراء" Or bills = "الحسمالمكتسب1003" And new_kind <> "مرتجع شراء" And new_kind1 = "حسم شراء" Then
                For k = 0 To kk32
                    data_row = asds.Tables(0).Rows(k)
                    rb = rb + 1
                    ' The eighth value joins kind and number with a space. rb is incremented
                    ' before each insert, so rows continue the shared sequence: starting from rb =
                    ' 5, two records get 6 and 7.
                    insert_record("acoshow", " ", " ", " ", "الحسم المكتسب -1003", " ", " ", data_row.Item("credit").ToString, data_row.Item("bkind").ToString + " " + data_row.Item("bnumber").ToString, " ", rb, " ", 0)
                Next
            ElseIf bills = "الحسمالممنوح903" And new_kind = "مبيع" Or bills = "الحسمالممنوح903" And new_kind1 = "حسم مبيع" Then
                For k = 0 To kk32
                    data_row = asds.Tables(0).Rows(k)
                    rb = rb + 1
                    insert_record("acoshow", " ", " ", " ", "الحسم الممنوح -903", " ", " ", data_row.Item("debt").ToString, data_row.Item("bkind").ToString + " " + data_row.Item("bnumber").ToString, " ", rb, " ", 0)
                Next
            ElseIf bills = "الحسمالمكتسب1003" And new_kind = "مرتجع شراء" Or bills = "الحسمالمكتسب1003" And new_kind1 = "حسم شراء" Then
                For k = 0 To kk32
                    data_row = asds.Tables(0).Rows(k)
                    rb = rb + 1
                    insert_record("acoshow", " ", " ", " ", "الحسم المكتسب -1003", "", "", data_row.Item("debt").ToString, data_row.Item("bkind").ToString + " " + data_row.Item("bnumber").ToString, " ", rb, " ", 0)
                Next
            ElseIf bills = "الحسمالممنوح903" And new_kind = "مرتجع مبيع" Or bills = "الحسمالممنوح903" And new_kind1 = "حسم مبيع" Then
                For k = 0 To kk32
                    data_row = asds.Tables(0).Rows(k)
                    rb = rb + 1
                    insert_record("acoshow", " ", " ", " ", "الحسم الممنوح -903", "", "", data_row.Item("credit").ToString, data_row.Item("bkind").ToString + " " + data_row.Item("bnumber").ToString, " ", rb, " ", 0)
                Next
            ElseIf bills = "مصاريفنقلالفواتير904" And new_kind = "شراء" Or bills = "مصاريفنقلالفواتير904" And new_kind1 = "نقل شراء" Then
                For k = 0 To kk32
                    data_row = asds.Tables(0).Rows(k)
                    rb = rb + 1
                    insert_record("acoshow", " ", " ", " ", "مصاريف نقل الفواتير -904", "", "", data_row.Item("debt").ToString, data_row.Item("bkind").ToString + " " + data_row.Item("bnumber").ToString, " ", rb, " ", 0)
                Next
            Else
                ' Any other table, or one of the tables above with kinds that matched no branch,
                ' is treated as item lines.
                For k = 0 To kk32
                    data_row = asds.Tables(0).Rows(k)
                    Dim tot As Decimal
                    ' diskind 0 makes discount a flat amount; otherwise it is a percentage of
                    ' bill2. For example, discount 10 on bill2 250 gives 25.
                    If Val(data_row.Item("diskind")) = 0 Then
                        tot = Val(data_row.Item("discount"))
                    Else
                        tot = (Val(data_row.Item("discount")) * data_row("bill2")) / 100
                    End If
                    rb = rb + 1
                    ' Non-zero values are formatted with count and written back into the row. Only
                    ' the in-memory DataSet changes, and nothing here saves it back.
                    If Val(data_row.Item("amo")) <> 0 Then
                        data_row.Item("amo") = Format(Val(data_row.Item("amo")), count)
                    Else
                        data_row.Item("amo") = 0
                    End If
                    If Val(data_row.Item("msum")) <> 0 Then
                        data_row.Item("msum") = Format(Val(data_row.Item("msum")), count)
                    Else
                        data_row.Item("msum") = 0
                    End If
                    If Val(data_row.Item("ppu")) <> 0 Then
                        data_row.Item("ppu") = Format(Val(data_row.Item("ppu")), count)
                    Else
                        data_row.Item("ppu") = 0
                    End If
                    ' The formatted string is converted back to Decimal when assigned to tot.
                    If Val(tot) <> 0 Then
                        tot = Format(Val(tot), count)
                    Else
                        tot = 0
                    End If
                    ' Values go in the order material, amo, ppu, msum, a blank, tot, rb, bill2 and
                    ' 0, after four leading spaces for the first columns.
                    insert_record("acoshow", " ", " ", " ", data_row.Item("material"), data_row.Item("amo"), data_row.Item("ppu"), data_row.Item("msum"), "", tot, rb, data_row("bill2"), 0)
                Next
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1465")
        End Try

    End Sub


End Class
