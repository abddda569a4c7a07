' Saves the form's item and store records to SQL Server and resets the form for a new entry. Every
' update and insert helper works the same way. It opens its own connection from CSUD and binds
' each value as a parameter, turning Nothing into an empty string. It runs one statement, shows
' any error in a message box and closes the connection in Finally. update_stor_mat and
' update_stor_mat1 read the rows of a derived table whose place or s_house equals an old value,
' then pass each serial to update_record5 or update_record9. The toolbar button picks its reset by
' which tab page takes focus, and new_mat rebuilds the item page, overwriting shared form fields
' such as data_set1, kk1, selected_mat and picok.
Imports System.Data.SqlClient
Imports System.Management
Imports System.Security.Permissions
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports Microsoft.Reporting.WinForms

Partial Public Class Form231
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Sets mprime and mfraction on the row of table_name whose serial equals t3. Errors are shown
    ''' and swallowed, so the caller cannot tell a failed update from a successful one. A serial
    ''' that matches no row also passes silently.
    ''' </summary>
    Sub update_record26(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String)
        ' oCmd is a form-level field replaced on every call. Only its Connection is used here, and
        ' comm runs on that same connection.
        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSUD)
        Dim strSQL = "update " & table_name & " set mprime = @t1 , mfraction = @t2 where serial = @t3"

        ' Because comm shares oCmd's connection, the Close in Finally also ends comm's session.
        Dim comm As New SqlCommand(strSQL, oCmd.Connection)
        ' If(x, "") sends an empty string in place of Nothing, so no parameter is ever added with
        ' an unset value.
        comm.Parameters.AddWithValue("@t1", If(t1, ""))
        comm.Parameters.AddWithValue("@t2", If(t2, ""))
        comm.Parameters.AddWithValue("@t3", If(t3, ""))
        Try
            oCmd.Connection.Open()
            comm.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2101")
        Finally
            ' Finally runs even when Open throws, and closing a connection that never opened is
            ' allowed.
            oCmd.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Rewrites place to new_s on every row whose place currently equals old. Rows are read once,
    ''' ordered by bdate then orderz, and updated one by one. Each update uses its own connection
    ''' and commits by itself, so a failure midway leaves the earlier rows already changed.
    ''' </summary>
    Sub update_stor_mat(mat_n As String, old As String, new_s As String)

        Try
            Dim data_set3 As New DataSet
            Dim strSQL3 As String
            Dim tabl As String

            ' Three chained Modify_table calls, each taking the previous result, produce the table
            ' name used by both the select and the per-row updates.
            tabl = Modify_table(mat_n)
            tabl = Modify_table(tabl)
            tabl = Modify_table(tabl)
            strSQL3 = "select * from " & tabl & " where place = @old order by bdate ,orderz"
            Dim adops3 As SqlClient.SqlDataAdapter = New SqlClient.SqlDataAdapter(strSQL3, CSUD)
            adops3.SelectCommand.Parameters.AddWithValue("@old", If(old, ""))
            data_set3 = New DataSet
            adops3.Fill(data_set3)
            ' kk3 is the index of the last row, so an empty result gives -1 and the method returns
            ' without updating anything.
            Dim kk3 As Integer = data_set3.Tables(0).Rows.Count - 1

            If kk3 < 0 Then
                Exit Sub
            End If

            Dim mm As Integer
            Dim sr1 As Integer

            For mm = 0 To kk3
                ' serial is converted to Integer. A value that cannot convert throws, and the
                ' outer Catch then ends the loop, so later rows keep their old place.
                sr1 = data_set3.Tables(0).Rows(mm)("serial")
                ' update_record5 catches its own errors, so one failed row does not stop the loop.
                ' The rows were read before any update, so changes made here are not re-read.
                update_record5(tabl, new_s, sr1)
            Next

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1023")
        End Try

    End Sub
    ''' <summary>
    ''' Same flow as update_stor_mat, but it matches rows on s_house and rewrites that column
    ''' through update_record9.
    ''' </summary>
    Sub update_stor_mat1(mat_n As String, old As String, new_s As String)

        Try
            Dim data_set3 As New DataSet
            Dim strSQL3 As String
            Dim tabl As String

            tabl = Modify_table(mat_n)
            tabl = Modify_table(tabl)
            tabl = Modify_table(tabl)
            ' Only the filter column differs from update_stor_mat. The ordering and the three-step
            ' table name are the same.
            strSQL3 = "select * from " & tabl & " where s_house = @old order by bdate ,orderz"
            Dim adops3 As SqlClient.SqlDataAdapter = New SqlClient.SqlDataAdapter(strSQL3, CSUD)
            adops3.SelectCommand.Parameters.AddWithValue("@old", If(old, ""))
            data_set3 = New DataSet
            adops3.Fill(data_set3)
            Dim kk3 As Integer = data_set3.Tables(0).Rows.Count - 1

            If kk3 < 0 Then
                Exit Sub
            End If

            Dim mm As Integer
            Dim sr1 As Integer

            For mm = 0 To kk3
                sr1 = data_set3.Tables(0).Rows(mm)("serial")
                update_record9(tabl, new_s, sr1)
            Next

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1023")
        End Try

    End Sub
    ''' <summary>
    ''' Sets place for the single row whose serial is t1. The integer key is sent as text, for
    ''' example 42 becomes "42", and SQL Server converts it when comparing with serial.
    ''' </summary>
    Sub update_record5(ByVal table_name As String, ByVal t2 As String, ByVal t1 As Integer)
        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSUD)
        Dim strSQL = "update " & table_name & " set  place = @t2 where serial = @t1"

        Dim comm As New SqlCommand(strSQL, oCmd.Connection)
        comm.Parameters.AddWithValue("@t2", If(t2, ""))
        comm.Parameters.AddWithValue("@t1", CStr(t1))
        Try
            oCmd.Connection.Open()
            comm.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1643")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Sets s_house for the row with serial t1, binding the key as text just as update_record5
    ''' does.
    ''' </summary>
    Sub update_record9(ByVal table_name As String, ByVal t2 As String, ByVal t1 As Integer)
        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSUD)
        Dim strSQL = "update " & table_name & " set  s_house = @t2 where serial = @t1"

        Dim comm As New SqlCommand(strSQL, oCmd.Connection)
        comm.Parameters.AddWithValue("@t2", If(t2, ""))
        comm.Parameters.AddWithValue("@t1", CStr(t1))
        Try
            oCmd.Connection.Open()
            comm.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1642")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Unlike update_record5, the first argument is the new sdef value and the second is the serial
    ''' key.
    ''' </summary>
    Sub update_record8(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String)
        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSUD)
        Dim strSQL = "update " & table_name & " set sdef = @t1 where serial = @t2"

        Dim comm As New SqlCommand(strSQL, oCmd.Connection)
        comm.Parameters.AddWithValue("@t1", If(t1, ""))
        comm.Parameters.AddWithValue("@t2", If(t2, ""))
        Try
            oCmd.Connection.Open()
            comm.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1022")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Overwrites all seven columns from snumber through sname3 for the row whose serial is t8.
    ''' Callers must pass the current values of any field they mean to keep, because Nothing is
    ''' stored as an empty string rather than left unchanged.
    ''' </summary>
    Sub update_record1(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String, ByVal t5 As String, ByVal t6 As String, ByVal t7 As String, ByVal t8 As String)
        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSUD)
        Dim strSQL = "update " & table_name & " set snumber = @t1, sname = @t2, saddress = @t3, sdef = @t4, sname1 = @t5, sname2 = @t6, sname3 = @t7 where serial = @t8"

        Dim comm As New SqlCommand(strSQL, oCmd.Connection)
        comm.Parameters.AddWithValue("@t1", If(t1, ""))
        comm.Parameters.AddWithValue("@t2", If(t2, ""))
        comm.Parameters.AddWithValue("@t3", If(t3, ""))
        comm.Parameters.AddWithValue("@t4", If(t4, ""))
        comm.Parameters.AddWithValue("@t5", If(t5, ""))
        comm.Parameters.AddWithValue("@t6", If(t6, ""))
        comm.Parameters.AddWithValue("@t7", If(t7, ""))
        comm.Parameters.AddWithValue("@t8", If(t8, ""))
        Try
            oCmd.Connection.Open()
            comm.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1641")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' The insert has no column list, so t1 through t7 fill the table's columns by position. The
    ''' target table must therefore accept exactly seven values in that order.
    ''' </summary>
    Sub insert_record1(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String, ByVal t5 As String, ByVal t6 As String, ByVal t7 As String)
        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSUD)
        Dim strSQL = "insert into " & table_name & " values ( @t1,@t2,@t3,@t4,@t5,@t6,@t7)"

        Dim comm As New SqlCommand(strSQL, oCmd.Connection)
        comm.Parameters.AddWithValue("@t1", If(t1, ""))
        comm.Parameters.AddWithValue("@t2", If(t2, ""))
        comm.Parameters.AddWithValue("@t3", If(t3, ""))
        comm.Parameters.AddWithValue("@t4", If(t4, ""))
        comm.Parameters.AddWithValue("@t5", If(t5, ""))
        comm.Parameters.AddWithValue("@t6", If(t6, ""))
        comm.Parameters.AddWithValue("@t7", If(t7, ""))
        Try
            oCmd.Connection.Open()
            comm.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1640")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Overwrites 49 columns of treetable1 for the row whose serial is t100. The table is fixed in
    ''' the SQL text rather than passed in.
    ''' </summary>
    Sub update_record2(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String, ByVal t5 As String, ByVal t6 As String, ByVal t7 As String, ByVal t8 As String, ByVal t9 As String, ByVal t10 As String, ByVal t11 As String, ByVal t12 As String, ByVal t13 As String, ByVal t14 As String, ByVal t15 As String, ByVal t16 As String, ByVal t17 As String, ByVal t18 As String, ByVal t19 As String, ByVal t20 As String, ByVal t21 As String, ByVal t22 As String, ByVal t23 As String, ByVal t24 As String, ByVal t25 As String, ByVal t26 As String, ByVal t27 As String, ByVal t28 As String, ByVal t29 As String, ByVal t30 As String, ByVal t31 As String, ByVal t32 As String, ByVal t33 As String, ByVal t34 As String, ByVal t35 As String, ByVal t36 As String, ByVal t37 As String, ByVal t38 As String, ByVal t39 As String, ByVal t40 As String, ByVal t41 As String, ByVal t42 As String, ByVal t43 As String, ByVal t44 As String, ByVal t45 As String, ByVal t46 As String, ByVal t47 As String, ByVal t48 As String, ByVal t49 As String, ByVal t52 As String, ByVal t53 As String, ByVal t54 As String, ByVal t55 As String, ByVal t56 As String, ByVal t57 As String, ByVal t58 As String, ByVal t100 As String)
        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSUD)
        ' Columns map to @t1 through @t42 in order, then trem1 through trem60 take @t52 through
        ' @t58. Any new column needs both a SET entry and a matching AddWithValue.
        Dim strSQL = "update treetable1 set  mnumber = @t1, mname = @t2, mprime = @t3, mcom = @t4, mfraction = @t5, flength = @t6, mchek = @t7, unite1 = @t8, unite2 = @t9, sub1 = @t10, unite3 = @t11, sub2 = @t12, pricing = @t13, pro_kind = @t14, pro1 = @t15, pro2 = @t16, pro3 = @t17, pro4 = @t18, pro5 = @t19, pro6 = @t20, use_kind = @t21, conk1 = @t22, grok1 = @t23, sailk1 = @t24, conk2 = @t25, grok2 = @t26, sailk2 = @t27, conk3 = @t28, grok3 = @t29, sailk3 = @t30, conk4 = @t31, grok4 = @t32, sailk4 = @t33, conk5 = @t34, grok5 = @t35, sailk5 = @t36, conk6 = @t37, grok6 = @t38, sailk6 = @t39, ulimit = @t40, llimit = @t41, discount = @t42, trem1 = @t52, trem2 = @t53, trem30 = @t54, trem57 = @t55, trem58 = @t56, trem59 = @t57, trem60 = @t58  where serial = @t100"

        Dim comm As New SqlCommand(strSQL, oCmd.Connection)
        comm.Parameters.AddWithValue("@t1", If(t1, ""))
        comm.Parameters.AddWithValue("@t2", If(t2, ""))
        comm.Parameters.AddWithValue("@t3", If(t3, ""))
        comm.Parameters.AddWithValue("@t4", If(t4, ""))
        comm.Parameters.AddWithValue("@t5", If(t5, ""))
        comm.Parameters.AddWithValue("@t6", If(t6, ""))
        comm.Parameters.AddWithValue("@t7", If(t7, ""))
        comm.Parameters.AddWithValue("@t8", If(t8, ""))
        comm.Parameters.AddWithValue("@t9", If(t9, ""))
        comm.Parameters.AddWithValue("@t10", If(t10, ""))
        comm.Parameters.AddWithValue("@t11", If(t11, ""))
        comm.Parameters.AddWithValue("@t12", If(t12, ""))
        comm.Parameters.AddWithValue("@t13", If(t13, ""))
        comm.Parameters.AddWithValue("@t14", If(t14, ""))
        comm.Parameters.AddWithValue("@t15", If(t15, ""))
        comm.Parameters.AddWithValue("@t16", If(t16, ""))
        comm.Parameters.AddWithValue("@t17", If(t17, ""))
        comm.Parameters.AddWithValue("@t18", If(t18, ""))
        comm.Parameters.AddWithValue("@t19", If(t19, ""))
        comm.Parameters.AddWithValue("@t20", If(t20, ""))
        comm.Parameters.AddWithValue("@t21", If(t21, ""))
        comm.Parameters.AddWithValue("@t22", If(t22, ""))
        comm.Parameters.AddWithValue("@t23", If(t23, ""))
        comm.Parameters.AddWithValue("@t24", If(t24, ""))
        comm.Parameters.AddWithValue("@t25", If(t25, ""))
        comm.Parameters.AddWithValue("@t26", If(t26, ""))
        comm.Parameters.AddWithValue("@t27", If(t27, ""))
        comm.Parameters.AddWithValue("@t28", If(t28, ""))
        comm.Parameters.AddWithValue("@t29", If(t29, ""))
        comm.Parameters.AddWithValue("@t30", If(t30, ""))
        comm.Parameters.AddWithValue("@t31", If(t31, ""))
        comm.Parameters.AddWithValue("@t32", If(t32, ""))
        comm.Parameters.AddWithValue("@t33", If(t33, ""))
        comm.Parameters.AddWithValue("@t34", If(t34, ""))
        comm.Parameters.AddWithValue("@t35", If(t35, ""))
        comm.Parameters.AddWithValue("@t36", If(t36, ""))
        comm.Parameters.AddWithValue("@t37", If(t37, ""))
        comm.Parameters.AddWithValue("@t38", If(t38, ""))
        comm.Parameters.AddWithValue("@t39", If(t39, ""))
        comm.Parameters.AddWithValue("@t40", If(t40, ""))
        comm.Parameters.AddWithValue("@t41", If(t41, ""))
        comm.Parameters.AddWithValue("@t42", If(t42, ""))
        comm.Parameters.AddWithValue("@t52", If(t52, ""))
        comm.Parameters.AddWithValue("@t53", If(t53, ""))
        comm.Parameters.AddWithValue("@t54", If(t54, ""))
        comm.Parameters.AddWithValue("@t55", If(t55, ""))
        comm.Parameters.AddWithValue("@t56", If(t56, ""))
        comm.Parameters.AddWithValue("@t57", If(t57, ""))
        comm.Parameters.AddWithValue("@t58", If(t58, ""))
        comm.Parameters.AddWithValue("@t100", If(t100, ""))
        ' All 50 parameters are bound before Open, so a binding error surfaces outside this Try
        ' and is not caught here.
        Try
            oCmd.Connection.Open()
            comm.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1680")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Resets whichever tab page takes focus so a new record can be entered. Each condition calls
    ''' Focus on a page, and the first call that returns True chooses the branch. Or evaluates both
    ''' sides, so TabPage7 and TabPage9 both receive a Focus call. TabPage3 through TabPage9 all
    ''' lead to new_mat, and TabPage3 also clears CheckBox7.
    ''' </summary>
    Private Sub ToolStripButton1_Click(sender As Object, e As EventArgs) Handles ToolStripButton1.Click
        Try
            ' TreeView1 takes focus first, so the page tests below start from a known focus state.
            TreeView1.Focus()
            ' Both colours are set before branching because new_mat and the TabPage2 branch pass
            ' them to Color.FromArgb for label backgrounds. The strings are converted to Integer
            ' on that call.
            color1 = "16777215"
            color2 = "16777215"
            If TabPage7.Focus Or TabPage9.Focus Then
                new_mat()
            ElseIf TabPage1.Focus Then
                CheckBox2.Checked = False
                n_storid = ""
                n_storname = ""
                TextBox26.Text = ""
                TextBox22.Text = ""
                TextBox37.Text = ""
                ' If ComboBox13 has no items, Items(0) throws. The Catch then reports it and skips
                ' the rest of this branch.
                ComboBox13.Text = ComboBox13.Items(0)
                TextBox5.Text = ""
                TextBox5.Select()
                TextBox5.Focus()
                picok = "n"
            ElseIf TabPage2.Focus Then
                TextBox1.Text = ""
                TextBox2.Text = ""
                TextBox25.Text = ""
                TextBox3.Text = ""
                ListBox1.Visible = False
                ListBox1.Items.Clear()
                a_seri = 0
                CheckBox4.Checked = False
                ' Only Panel1 stays enabled here, the reverse of new_mat, which disables Panel1
                ' and enables Panel2 to Panel5.
                Panel1.Enabled = True
                Panel2.Enabled = False
                Panel3.Enabled = False
                Panel4.Enabled = False
                Panel5.Enabled = False
                Label161.BackColor = Color.FromArgb(color2)
                new_mat1()
                TextBox1.Select()
                TextBox1.Focus()

                ' Loads items whose mchek is neither 1 nor 4, and Label22 shows kk1 + 1 as the
                ' count. For example, 12 rows give kk1 = 11 and a label of 12. Rows with mchek 5,
                ' 6 or 7 are counted both here and by new_mat.
                strSQL1 = "select * from treetable1 where mchek <> 1 and mchek <> 4 order by mfraction asc"
                data_adapter1 = New SqlClient.SqlDataAdapter(strSQL1, CSUD)
                data_set1 = New DataSet
                data_adapter1.Fill(data_set1)
                kk1 = data_set1.Tables(0).Rows.Count - 1
                Label22.Text = kk1 + 1
                selected_mat = ""

                ' Both lists are cleared before refilling so repeated clicks do not pile up
                ' duplicates and the two lists stay aligned by index.
                ComboBox11.Items.Clear()
                ComboBox12.Items.Clear()
                strSQL2 = "select * from libraa13 "
                data_adapter2 = New SqlClient.SqlDataAdapter(strSQL2, CSUD)
                data_set2 = New DataSet
                data_adapter2.Fill(data_set2)
                kk2 = data_set2.Tables(0).Rows.Count - 1

                Dim tem As String
                ' A row is skipped when ComboBox11 already holds its taa02. ComboBox11 and
                ' ComboBox12 always gain an item together, so index i in one pairs with index i in
                ' the other.
                For row_index As Integer = 0 To kk2
                    data_row2 = data_set2.Tables(0).Rows(row_index)
                    tem = data_row2("taa02")
                    If Not ComboBox11.Items.Contains(tem) Then
                        ComboBox11.Items.Add(tem)
                        ComboBox12.Items.Add(data_row2("taa06"))
                    End If
                Next

                Label134.Text = ""
            ElseIf TabPage3.Focus Then
                new_mat()
                CheckBox7.Checked = False

            ElseIf TabPage5.Focus Then
                new_mat()

            ElseIf TabPage4.Focus Then
                new_mat()

            ElseIf TabPage6.Focus Then
                new_mat()

            ElseIf TabPage8.Focus Then
                new_mat()

            End If


        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1641")
        End Try
    End Sub

    ' The item page's units as New gives them (new_mat), also set when the page opens (Process1_Exited).
    Sub new_unites()
        ' An exact match on tarkhname gives one pair of unit texts and TextBox28 = 0. Any other
        ' value gives the other pair and TextBox28 = 1.
        If tarkhname = "نبيل حداد" Then
            ComboBox1.Text = "كغ"
            ComboBox8.Text = "شوال"
            TextBox28.Text = 0
        Else
            ComboBox1.Text = "قطعة"
            ComboBox8.Text = "قطعة"
            TextBox28.Text = 1
        End If
    End Sub

    ''' <summary>
    ''' Rebuilds the item page for a new item. Label5 shows the count of items with mchek 1, 4, 5, 6
    ''' or 7, the selection is cleared and every store from stores1 is listed in DataGridView3. The
    ''' method then switches to TabPage3 and restores default values. An error outside the inner
    ''' store-loading Try ends the method there, leaving later controls as they were.
    ''' </summary>
    Sub new_mat()
        Try
            ' kk1 is the last row index, so Label5 shows kk1 + 1, and an empty result shows 0.
            strSQL1 = "select * from treetable1 where mchek = 1 or mchek = 4 or mchek = 5 or mchek = 6 or mchek = 7 order by mfraction asc"
            data_adapter1 = New SqlClient.SqlDataAdapter(strSQL1, CSUD)
            data_set1 = New DataSet
            data_adapter1.Fill(data_set1)


            kk1 = data_set1.Tables(0).Rows.Count - 1

            Label5.Text = kk1 + 1

            selected_mat = ""
            Panel1.Enabled = False

            TextBox1.Text = ""
            TextBox2.Text = ""
            TextBox3.Text = ""
            ListBox1.Visible = False

            a_seri = 0
            Panel2.Enabled = True
            Panel3.Enabled = True
            Panel4.Enabled = True
            Panel5.Enabled = True

            Label27.Text = ""

            ' The inner Try means a failure while loading stores is reported but the rest of the
            ' reset still runs.
            Try
                DataGridView3.Rows.Clear()

                strSQL2 = "select * from stores1 order by sdef asc"
                Dim adops As SqlClient.SqlDataAdapter = New SqlClient.SqlDataAdapter(strSQL2, CSUD)
                data_set2 = New DataSet
                adops.Fill(data_set2)
                kk2 = data_set2.Tables(0).Rows.Count - 1

                ' The grid was cleared just before, so grid row i matches data_set2 row i, and
                ' Column23 starts empty on every store row.
                For i = 0 To kk2
                    data_row2 = data_set2.Tables(0).Rows(i)
                    DataGridView3.Rows.Add()

                    DataGridView3.Rows(i).Cells("Column20").Value = data_row2("sname")
                    DataGridView3.Rows(i).Cells("Column23").Value = ""


                Next
                coloring_rows_DataGridView(DataGridView3)
                AutoNumberDataGridRows(DataGridView3)

            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A3220")
            End Try
            TabControl1.SelectTab(TabPage3)

            TextBox19.Text = ""
            TextBox39.Text = ""
            TextBox19.Select()
            TextBox19.Focus()

            TextBox18.Text = ""
            TextBox57.Text = ""

            TextBox16.Text = ""
            TextBox29.Text = "2"
            Label142.BackColor = Color.FromArgb(color1)
            ' new_unites runs after unites_in, so its values are what remain on ComboBox1,
            ' ComboBox8 and TextBox28.
            unites_in()

            new_unites()


            TextBox33.Text = "0"
            ComboBox7.Text = "بضاعة آخر مدة  -1004"
            ComboBox7.Text = "بضاعة آخر مدة  -1005"
            RadioButton4.Checked = True
            CheckBox6.Checked = False

            TextBox11.Text = 0
            TextBox10.Text = 0
            TextBox58.Text = 0
            TextBox9.Text = 0
            TextBox8.Text = 0
            TextBox7.Text = 0
            TextBox6.Text = 0
            TextBox44.Text = 0

            TextBox46.Text = "0"
            TextBox53.Text = "0"
            TextBox45.Text = "0"
            TextBox27.Text = "0"
            TextBox24.Text = "0"
            TextBox23.Text = "0"
            TextBox64.Text = "0"
            TextBox65.Text = "0"
            TextBox63.Text = "0"
            TextBox62.Text = "0"
            TextBox61.Text = "0"
            TextBox60.Text = "0"

            TextBox21.Text = ""
            TextBox17.Text = ""
            Label47.Text = ""
            TextBox30.Text = ""
            Label125.Text = ""
            Label128.Text = ""
            Label133.Text = ""

            Label54.Text = "قطعة"
            Label99.Text = "قطعة"
            Label100.Text = "قطعة"
            Label101.Text = "قطعة"
            ComboBox3.Text = "قطعة"
            ComboBox4.Text = "قطعة"

            TextBox14.Text = 1

            TextBox15.Text = 1

            TextBox12.Text = 0
            TextBox13.Text = 0
            Label102.Text = 0
            Label97.Text = 0
            Label136.Text = 0

            RadioButton1.Enabled = True
            RadioButton2.Enabled = True
            RadioButton3.Enabled = True
            RadioButton6.Enabled = True
            RadioButton1.Checked = True
            RadioButton7.Enabled = True


            DataGridView2.Rows.Clear()
            ' ce_ent stays 0 while the blank rows are added and becomes 1 afterwards, so code
            ' reading ce_ent sees 0 during the fill. The loop from 0 to 50 adds 51 rows.
            ce_ent = 0
            For i = 0 To 50
                DataGridView2.Rows.Add()

            Next
            ce_ent = 1
            coloring_rows_DataGridView(DataGridView2)

            AutoNumberDataGridRows2(DataGridView2)

            DataGridView4.Rows.Clear()
            ' DataGridView4 also gets 51 blank rows. DataGridView5 below gets 50, because
            ' Rows.Add(50) adds exactly that many.
            For i = 0 To 50
                DataGridView4.Rows.Add()
            Next
            coloring_rows_DataGridView(DataGridView4)


            AutoNumberDataGridRows2(DataGridView4)

            TextBox47.Text = ""
            TextBox48.Text = ""
            TextBox49.Text = ""
            TextBox50.Text = ""
            TextBox51.Text = ""
            TextBox52.Text = ""
            TextBox66.Text = ""
            TextBox31.Text = ""

            TextBox32.Text = ""

            ' The placeholder image path is pp1 followed by the file name, so pp1 must end with a
            ' folder separator.
            pht = pp1 & "wph.jpg"
            ' The old image is disposed only after the new one is assigned, so the PictureBox
            ' never shows a disposed image. Image.FromFile keeps the file open until its image is
            ' disposed. A missing file throws, and the outer Catch then skips the DataGridView5
            ' and bas653 steps.
            Dim oldImg As Image = PictureBox3.Image
            PictureBox3.Image = Image.FromFile(pht)
            If oldImg IsNot Nothing Then oldImg.Dispose()
            picok = "n"

            DataGridView5.Rows.Clear()
            DataGridView5.Rows.Add(50)
            AutoNumberDataGridRows2(DataGridView5)
            coloring_rows_DataGridView(DataGridView5)
            TextBox36.Text = ""
            TextBox35.Text = ""
            ' row_bar_d5 is reset to -1 together with the cleared DataGridView5 and the hidden
            ' ListBox2.
            row_bar_d5 = -1
            ListBox2.Visible = False


            ' When bas653 is "1", the extra controls are shown and preset, with ComboBox15 on its
            ' first item and TextBox38 set to bas654. Otherwise their visibility is left as it
            ' was, not hidden.
            If bas653 = "1" Then
                Label147.Visible = True
                TextBox38.Visible = True
                ComboBox15.Visible = True
                ' An empty ComboBox15 makes Items(0) throw, which ends the method in the outer
                ' Catch after every earlier reset has already run.
                ComboBox15.Text = ComboBox15.Items(0)
                TextBox38.Text = bas654
                Label154.Visible = True
            End If



        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2403")
        End Try

    End Sub

End Class
