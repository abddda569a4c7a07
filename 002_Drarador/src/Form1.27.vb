' Deletes a saved database after checking a user name and password against that database's own
' user_gaid table, then reloads the grid that lists the databases the current account may see. The
' other routines are shared helpers: two delete rows by a name or by a chosen column, and three
' create tables with an identity key and many wide text columns. Button22_Click builds CSUD for
' the selected catalog, checks the credentials, then calls delet_data3 and delet_record_D, and
' finally queries CSDD for the listing. CSUD, CSDD, the reused oCmd field and data_base_name are
' form-level state, and CSUD must already be built before delet_record_G or any insert_table
' routine runs.
Imports System.Data.SqlClient

Partial Public Class Form1
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Two independent Try blocks run in order. The first verifies the credentials in TextBox10 and
    ''' TextBox9 and deletes the selected database. The second rebuilds DataGridView1 from the
    ''' data_base table. If the first block throws, its message is shown and execution still falls
    ''' through to the reload. A failed credential check returns early instead, so the grid is left
    ''' unchanged.
    ''' </summary>
    Private Sub Button22_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button22.Click
        Try
            ' Each path back to the user resets the cursor: the refusal branch before Exit Sub and
            ' the end of the reload. If an exception is caught in the reload block, the wait
            ' cursor stays.
            Me.Cursor = Cursors.WaitCursor
            GroupBox14.Visible = False
            gvisible = "0"
            ' The current database is both the deletion target and the catalog the credentials are
            ' read from.
            data_base_name = current_databasename
            ' Integrated Security means the Windows account of the process logs on, not the typed
            ' user. Connect timeout is 60 seconds.
            CSUD = "Data Source=" & server_name & ";Integrated Security=SSPI;Initial Catalog=" & data_base_name & ";;connect timeout = 60"
            ' Every row of user_gaid is loaded, and matching happens client-side in the loop
            ' below.
            strSQL20 = "select * from user_gaid "
            data_adapter20 = New SqlDataAdapter(strSQL20, CSUD)
            data_set20 = New DataSet
            data_adapter20.Fill(data_set20)
            ' kk20 is the last row index. An empty user_gaid gives -1, so the loop body never runs
            ' and user_found stays False, which leads to the refusal branch.
            kk20 = data_set20.Tables(0).Rows.Count - 1
            Dim uname, upass As String
            Dim user_found As Boolean = False
            ' The string "0" is implicitly converted to the integer start value 0.
            For i = "0" To kk20
                data_row20 = data_set20.Tables(0).Rows(i)
                ' Assigning a DBNull column value to a String throws InvalidCastException, which
                ' lands in the Catch below with no deletion.
                uname = data_row20.Item("uname")
                upass = data_row20.Item("upass")
                ' Only the typed values are trimmed, so " ali " matches a stored "ali", but a
                ' stored "ali " never matches anything typed.
                If uname = TextBox10.Text.Trim And upass = TextBox9.Text.Trim Then
                    ' Releases idle pooled connections, including the one just used to read
                    ' user_gaid from this catalog, before delet_data3 works on the database.
                    SqlConnection.ClearAllPools()
                    delet_data3(data_base_name)
                    ' Removes the matching entry from the data_base list table through CSDD, so
                    ' the database disappears from the grid rebuilt below.
                    delet_record_D("data_base", data_base_name)
                    ' Clearing the name keeps later code from targeting the database that was just
                    ' deleted.
                    data_base_name = ""
                    user_found = True
                    ' The first matching user is enough, so duplicate user rows cause no second
                    ' deletion.
                    Exit For
                End If
            Next
            ' On refusal, GroupBox5 shows a message saying the user lacks permission to delete
            ' this file. Focus moves to Button6, and the method returns before the reload, so the
            ' typed credentials are not cleared.
            If Not user_found Then
                Label120.Text = "عذراً أنت لا تملك صلاحية لحذف هذا الملف"
                GroupBox5.Visible = True
                GroupBox5.BringToFront()
                GroupBox5.Select()
                Button6.Select()
                Me.Cursor = Cursors.Default
                Exit Sub
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1027")
        End Try
        Try
            ' The grid is emptied first so the row counts added below start from zero.
            DataGridView1.Rows.Clear()

            ' Either of the two fixed tarkhname values sees every database, newest first by ldate
            ' then itime. Any other value is filtered on dba10 against as many account codes as
            ' c_code says. For example, c_code = 3 matches acc_code, acc_code1 and acc_code2. Only
            ' c_code 1 keeps the date order; c_code 2 to 15 sort by dname.
            If tarkhname = "Master" Or tarkhname = "سامي خليل" Then
                strsql249 = "select * from data_base order by ldate DESC,itime DESC"
            ElseIf c_code = 1 Then
                strsql249 = "Select * from data_base where dba10 =@acc_code order by ldate DESC,itime DESC"
            ElseIf c_code = 2 Then
                strsql249 = "Select * from data_base where dba10 =@acc_code or dba10 =@acc_code1 order by dname"
            ElseIf c_code = 3 Then
                strsql249 = "Select * from data_base where dba10 =@acc_code or dba10 =@acc_code1 or dba10 =@acc_code2 order by dname"
            ElseIf c_code = 4 Then
                strsql249 = "Select * from data_base where dba10 =@acc_code or dba10 =@acc_code1 or dba10 =@acc_code2 or dba10 =@acc_code3 order by dname"
            ElseIf c_code = 5 Then
                strsql249 = "Select * from data_base where dba10 =@acc_code or dba10 =@acc_code1 or dba10 =@acc_code2 or dba10 =@acc_code3 or dba10 =@acc_code4 order by dname"
            ElseIf c_code = 6 Then
                strsql249 = "Select * from data_base where dba10 =@acc_code or dba10 =@acc_code1 or dba10 =@acc_code2 or dba10 =@acc_code3 or dba10 =@acc_code4 or dba10 =@acc_code5 order by dname"
            ElseIf c_code = 7 Then
                strsql249 = "Select * from data_base where dba10 =@acc_code or dba10 =@acc_code1 or dba10 =@acc_code2 or dba10 =@acc_code3 or dba10 =@acc_code4 or dba10 =@acc_code5 or dba10 =@acc_code6 order by dname"
            ElseIf c_code = 8 Then
                strsql249 = "Select * from data_base where dba10 =@acc_code or dba10 =@acc_code1 or dba10 =@acc_code2 or dba10 =@acc_code3 or dba10 =@acc_code4 or dba10 =@acc_code5 or dba10 =@acc_code6 or dba10 =@acc_code7 order by dname"
            ElseIf c_code = 9 Then
                strsql249 = "Select * from data_base where dba10 =@acc_code or dba10 =@acc_code1 or dba10 =@acc_code2 or dba10 =@acc_code3 or dba10 =@acc_code4 or dba10 =@acc_code5 or dba10 =@acc_code6 or dba10 =@acc_code7 or dba10 =@acc_code8 order by dname"
            ElseIf c_code = 10 Then
                strsql249 = "Select * from data_base where dba10 =@acc_code or dba10 =@acc_code1 or dba10 =@acc_code2 or dba10 =@acc_code3 or dba10 =@acc_code4 or dba10 =@acc_code5 or dba10 =@acc_code6 or dba10 =@acc_code7 or dba10 =@acc_code8 or dba10 =@acc_code9 order by dname"
            ElseIf c_code = 11 Then
                strsql249 = "Select * from data_base where dba10 =@acc_code or dba10 =@acc_code1 or dba10 =@acc_code2 or dba10 =@acc_code3 or dba10 =@acc_code4 or dba10 =@acc_code5 or dba10 =@acc_code6 or dba10 =@acc_code7 or dba10 =@acc_code8 or dba10 =@acc_code9 or dba10 =@acc_code10 order by dname"
            ElseIf c_code = 12 Then
                strsql249 = "Select * from data_base where dba10 =@acc_code or dba10 =@acc_code1 or dba10 =@acc_code2 or dba10 =@acc_code3 or dba10 =@acc_code4 or dba10 =@acc_code5 or dba10 =@acc_code6 or dba10 =@acc_code7 or dba10 =@acc_code8 or dba10 =@acc_code9 or dba10 =@acc_code10 or dba10 =@acc_code11 order by dname"
            ElseIf c_code = 13 Then
                strsql249 = "Select * from data_base where dba10 =@acc_code or dba10 =@acc_code1 or dba10 =@acc_code2 or dba10 =@acc_code3 or dba10 =@acc_code4 or dba10 =@acc_code5 or dba10 =@acc_code6 or dba10 =@acc_code7 or dba10 =@acc_code8 or dba10 =@acc_code9 or dba10 =@acc_code10 or dba10 =@acc_code11 or dba10 =@acc_code12 order by dname"
            ElseIf c_code = 14 Then
                strsql249 = "Select * from data_base where dba10 =@acc_code or dba10 =@acc_code1 or dba10 =@acc_code2 or dba10 =@acc_code3 or dba10 =@acc_code4 or dba10 =@acc_code5 or dba10 =@acc_code6 or dba10 =@acc_code7 or dba10 =@acc_code8 or dba10 =@acc_code9 or dba10 =@acc_code10 or dba10 =@acc_code11 or dba10 =@acc_code12 or dba10 =@acc_code13 order by dname"
            ElseIf c_code = 15 Then
                strsql249 = "Select * from data_base where dba10 =@acc_code or dba10 =@acc_code1 or dba10 =@acc_code2 or dba10 =@acc_code3 or dba10 =@acc_code4 or dba10 =@acc_code5 or dba10 =@acc_code6 or dba10 =@acc_code7 or dba10 =@acc_code8 or dba10 =@acc_code9 or dba10 =@acc_code10 or dba10 =@acc_code11 or dba10 =@acc_code12 or dba10 =@acc_code13 or dba10 =@acc_code14 order by dname"
            Else
                ' Any c_code outside 1 to 15, such as 0, falls back to the single code acc_code,
                ' sorted by name.
                strsql249 = "Select * from data_base where dba10 =@acc_code order by dname"
            End If
            data_adapter249 = New SqlDataAdapter(strsql249, CSDD)
            ' All fifteen parameters are added whatever branch was chosen. Those not named in the
            ' query text are sent but do not affect the filter. Concatenating with "" turns a
            ' Nothing code into an empty string, so every parameter has a value.
            data_adapter249.SelectCommand.Parameters.AddWithValue("@acc_code", "" & acc_code)
            data_adapter249.SelectCommand.Parameters.AddWithValue("@acc_code1", "" & acc_code1)
            data_adapter249.SelectCommand.Parameters.AddWithValue("@acc_code2", "" & acc_code2)
            data_adapter249.SelectCommand.Parameters.AddWithValue("@acc_code3", "" & acc_code3)
            data_adapter249.SelectCommand.Parameters.AddWithValue("@acc_code4", "" & acc_code4)
            data_adapter249.SelectCommand.Parameters.AddWithValue("@acc_code5", "" & acc_code5)
            data_adapter249.SelectCommand.Parameters.AddWithValue("@acc_code6", "" & acc_code6)
            data_adapter249.SelectCommand.Parameters.AddWithValue("@acc_code7", "" & acc_code7)
            data_adapter249.SelectCommand.Parameters.AddWithValue("@acc_code8", "" & acc_code8)
            data_adapter249.SelectCommand.Parameters.AddWithValue("@acc_code9", "" & acc_code9)
            data_adapter249.SelectCommand.Parameters.AddWithValue("@acc_code10", "" & acc_code10)
            data_adapter249.SelectCommand.Parameters.AddWithValue("@acc_code11", "" & acc_code11)
            data_adapter249.SelectCommand.Parameters.AddWithValue("@acc_code12", "" & acc_code12)
            data_adapter249.SelectCommand.Parameters.AddWithValue("@acc_code13", "" & acc_code13)
            data_adapter249.SelectCommand.Parameters.AddWithValue("@acc_code14", "" & acc_code14)
            data_set249 = New DataSet
            data_adapter249.Fill(data_set249)
            ' kk249 is the last row index, or -1 when nothing matched.
            kk249 = data_set249.Tables(0).Rows.Count - 1
            If kk249 >= 0 Then
                ' Rows.Add(n) adds n blank rows: one per result, plus padding when there are fewer
                ' than eleven results. For 3 results, kk249 = 2, so 3 rows are added and then 10 -
                ' 2 = 8 more, giving 11. For 11 or more results, no padding is added.
                DataGridView1.Rows.Add(kk249 + 1)
                If kk249 < 10 Then
                    DataGridView1.Rows.Add(10 - kk249)
                End If
                ' The rows were already added above, so index t addresses an existing blank row.
                ' The string "0" converts to the start value 0.
                For t As Integer = "0" To kk249
                    data_row249 = data_set249.Tables(0).Rows(t)
                    ' The mapping is by name, not by column order: dba01 goes to Column6 and otime
                    ' to Column5.
                    DataGridView1.Rows(t).Cells("Column1").Value = data_row249("dname")
                    DataGridView1.Rows(t).Cells("Column2").Value = data_row249("comp")
                    DataGridView1.Rows(t).Cells("Column3").Value = data_row249("ldate")
                    DataGridView1.Rows(t).Cells("Column4").Value = data_row249("itime")
                    DataGridView1.Rows(t).Cells("Column6").Value = data_row249("dba01")
                    DataGridView1.Rows(t).Cells("Column5").Value = data_row249("otime")
                Next
            Else
                ' With no results the grid still shows ten blank rows.
                DataGridView1.Rows.Add(10)
            End If

            ' Colouring and numbering run after the grid is filled, so they cover the blank filler
            ' rows as well as the data rows.
            coloring_rows_DataGridView1(DataGridView1)
            AutoNumberDataGridRows(DataGridView1)

            ' With no databases listed, Label1 and Label2 are disabled while Label17 and
            ' ButtonItem0102 are enabled. In demo mode (demo1 = 1), three or more databases (kk249
            ' >= 2) disable Label17.
            If kk249 < 0 Then
                Label1.Enabled = False
                Label2.Enabled = False
                Label17.Enabled = True
                ButtonItem0102.Enabled = True
            ElseIf demo1 = 1 And kk249 >= 2 Then
                Label17.Enabled = False
            End If
            Me.Cursor = Cursors.Default
            ' The credential boxes are cleared only after a reload that finished without an
            ' exception.
            TextBox10.Text = ""
            TextBox9.Text = ""
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1288")
        End Try
    End Sub

    ''' <summary>
    ''' Deletes every row of table_name whose dname equals t1, through the CSDD connection. Only the
    ''' value is a parameter; the table name is concatenated into the statement text. Errors are
    ''' shown in a message box and not rethrown, so a caller such as Button22_Click carries on as if
    ''' the delete had succeeded.
    ''' </summary>
    Public Sub delet_record_D(ByVal table_name As String, ByVal t1 As String)

        ' oCmd is a form-level field that each helper replaces. Only its Connection is used; the
        ' work is done by cmd4 on that connection.
        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSDD)
        Dim str As String

        Try
            oCmd.Connection.Open()
            str = "delete from " & table_name & " where dname = @dname "
            Dim cmd4 As SqlCommand = New SqlCommand(str, oCmd.Connection)
            ' A Nothing name becomes an empty string, so the parameter always carries a value and
            ' the delete matches rows with an empty dname.
            cmd4.Parameters.AddWithValue("@dname", If(t1, ""))
            cmd4.ExecuteNonQuery()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1285")
        Finally
            ' The Finally block closes the connection on both success and error. Closing a
            ' connection that never opened does nothing.
            oCmd.Connection.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Same pattern as delet_record_D, but against CSUD, and the caller chooses the column. For
    ''' example, t1 = "uname" and t2 = "x" deletes the rows whose uname is "x". Both table_name and
    ''' t1 go into the text unchanged, so they must be valid identifiers for that catalog.
    ''' </summary>
    Public Sub delet_record_G(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String)

        oCmd = New SqlCommand
        ' CSUD must already hold a connection string, for example one built in Button22_Click, or
        ' Open fails and the error is shown in a message box.
        oCmd.Connection = New SqlConnection(CSUD)
        Dim str As String
        Try
            oCmd.Connection.Open()
            str = "delete from " & table_name & " where " & t1 & " = @value"
            Dim cmd4 As SqlCommand = New SqlCommand(str, oCmd.Connection)
            ' A Nothing t2 becomes an empty string, so the parameter always carries a value.
            cmd4.Parameters.AddWithValue("@value", If(t2, ""))
            cmd4.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4138")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Creates table_name in the CSUD catalog. Its serial column is an int identity that starts at
    ''' 1, steps by 1 and is the primary key. After it come taa01 as int and taa02 through taa210 as
    ''' varchar(1200), which is 209 text columns.
    ''' </summary>
    Public Sub insert_table_u(ByVal table_name As String)
        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSUD)
        ' cmd4 is built before the Try and shares oCmd's connection, so it runs only after the
        ' Open inside the Try succeeds.
        Dim cmd4 As SqlCommand = New SqlCommand("", oCmd.Connection)
        Try
            oCmd.Connection.Open()
            cmd4.CommandText = "create table " & table_name & "(serial int not null Identity (1,1) primary key, taa01 int,taa02 varchar (1200) ,taa03 varchar (1200) ,taa04 varchar (1200),taa05 varchar (1200),taa06 varchar (1200),taa07 varchar (1200),taa08 varchar (1200),taa09 varchar (1200),taa10 varchar (1200),taa11 varchar (1200),taa12 varchar (1200),taa13 varchar (1200),taa14 varchar (1200),taa15 varchar (1200),taa16 varchar (1200),taa17 varchar (1200),taa18 varchar (1200),taa19 varchar (1200),taa20 varchar (1200),taa21 varchar (1200),taa22 varchar (1200),taa23 varchar (1200) ,taa24 varchar (1200) ,taa25 varchar (1200)  ,taa26 varchar (1200) ,taa27 varchar (1200)  ,taa28 varchar (1200) ,taa29 varchar (1200) ,taa30 varchar (1200) ,taa31 varchar (1200) ,taa32 varchar (1200)  ,taa33 varchar (1200)  ,taa34 varchar (1200),taa35 varchar (1200),taa36 varchar (1200)  ,taa37 varchar (1200) ,taa38 varchar (1200)  ,taa39 varchar (1200)  ,taa40 varchar (1200)  ,taa41 varchar (1200),taa42 varchar (1200) , taa43 varchar (1200),taa44 varchar (1200),taa45 varchar (1200),taa46 varchar (1200),taa47 varchar (1200),taa48 varchar (1200),taa49 varchar (1200),taa50 varchar (1200), taa51 varchar (1200) ,taa52 varchar (1200) ,taa53 varchar (1200) ,taa54 varchar (1200),taa55 varchar (1200),taa56 varchar (1200),taa57 varchar (1200),taa58 varchar (1200),taa59 varchar (1200),taa60 varchar (1200),taa61 varchar (1200),taa62 varchar (1200),taa63 varchar (1200),taa64 varchar (1200),taa65 varchar (1200),taa66 varchar (1200),taa67 varchar (1200),taa68 varchar (1200),taa69 varchar (1200),taa70 varchar (1200),taa71 varchar (1200),taa72 varchar (1200),taa73 varchar (1200) ,taa74 varchar (1200) ,taa75 varchar (1200)  ,taa76 varchar (1200) ,taa77 varchar (1200)  ,taa78 varchar (1200) ,taa79 varchar (1200) ,taa80 varchar (1200) ,taa81 varchar (1200) ,taa82 varchar (1200)  ,taa83 varchar (1200)  ,taa84 varchar (1200),taa85 varchar (1200),taa86 varchar (1200)  ,taa87 varchar (1200) ,taa88 varchar (1200)  ,taa89 varchar (1200)  ,taa90 varchar (1200)  ,taa91 varchar (1200),taa92 varchar (1200) , taa93 varchar (1200),taa94 varchar (1200),taa95 varchar (1200),taa96 varchar (1200),taa97 varchar (1200),taa98 varchar (1200),taa99 varchar (1200),taa100 varchar (1200), taa101 varchar (1200) ,taa102 varchar (1200) ,taa103 varchar (1200) ,taa104 varchar (1200),taa105 varchar (1200),taa106 varchar (1200),taa107 varchar (1200),taa108 varchar (1200),taa109 varchar (1200),taa110 varchar (1200),taa111 varchar (1200),taa112 varchar (1200),taa113 varchar (1200),taa114 varchar (1200),taa115 varchar (1200),taa116 varchar (1200),taa117 varchar (1200),taa118 varchar (1200),taa119 varchar (1200),taa120 varchar (1200),taa121 varchar (1200),taa122 varchar (1200),taa123 varchar (1200) ,taa124 varchar (1200) ,taa125 varchar (1200)  ,taa126 varchar (1200) ,taa127 varchar (1200)  ,taa128 varchar (1200) ,taa129 varchar (1200) ,taa130 varchar (1200) ,taa131 varchar (1200) ,taa132 varchar (1200)  ,taa133 varchar (1200)  ,taa134 varchar (1200),taa135 varchar (1200),taa136 varchar (1200)  ,taa137 varchar (1200) ,taa138 varchar (1200)  ,taa139 varchar (1200)  ,taa140 varchar (1200)  ,taa141 varchar (1200),taa142 varchar (1200) , taa143 varchar (1200),taa144 varchar (1200),taa145 varchar (1200),taa146 varchar (1200),taa147 varchar (1200),taa148 varchar (1200),taa149 varchar (1200),taa150 varchar (1200), taa151 varchar (1200) ,taa152 varchar (1200) ,taa153 varchar (1200) ,taa154 varchar (1200),taa155 varchar (1200),taa156 varchar (1200),taa157 varchar (1200),taa158 varchar (1200),taa159 varchar (1200),taa160 varchar (1200),taa161 varchar (1200),taa162 varchar (1200),taa163 varchar (1200),taa164 varchar (1200),taa165 varchar (1200),taa166 varchar (1200),taa167 varchar (1200),taa168 varchar (1200),taa169 varchar (1200),taa170 varchar (1200),taa171 varchar (1200),taa172 varchar (1200),taa173 varchar (1200) ,taa174 varchar (1200) ,taa175 varchar (1200)  ,taa176 varchar (1200) ,taa177 varchar (1200)  ,taa178 varchar (1200) ,taa179 varchar (1200) ,taa180 varchar (1200) ,taa181 varchar (1200) ,taa182 varchar (1200)  ,taa183 varchar (1200)  ,taa184 varchar (1200),taa185 varchar (1200),taa186 varchar (1200)  ,taa187 varchar (1200) ,taa188 varchar (1200)  ,taa189 varchar (1200)  ,taa190 varchar (1200)  ,taa191 varchar (1200),taa192 varchar (1200) , taa193 varchar (1200),taa194 varchar (1200),taa195 varchar (1200),taa196 varchar (1200),taa197 varchar (1200),taa198 varchar (1200),taa199 varchar (1200),taa200 varchar (1200),taa201 varchar (1200),taa202 varchar (1200),taa203 varchar (1200),taa204 varchar (1200),taa205 varchar (1200),taa206 varchar (1200),taa207 varchar (1200),taa208 varchar (1200),taa209 varchar (1200),taa210 varchar (1200))"
            ' If the table already exists, CREATE TABLE throws and the error is only shown in a
            ' message box, so callers cannot tell that creation failed.
            cmd4.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A3177")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Same layout as insert_table_u, but the text columns stop at taa150, giving 149 varchar(1200)
    ''' columns after the int taa01.
    ''' </summary>
    Public Sub insert_table_w1(ByVal table_name As String)
        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSUD)
        Dim cmd4 As SqlCommand = New SqlCommand("", oCmd.Connection)
        Try
            oCmd.Connection.Open()
            cmd4.CommandText = "create table " & table_name & "(serial int not null Identity (1,1) primary key, taa01 int,taa02 varchar (1200) ,taa03 varchar (1200) ,taa04 varchar (1200),taa05 varchar (1200),taa06 varchar (1200),taa07 varchar (1200),taa08 varchar (1200),taa09 varchar (1200),taa10 varchar (1200),taa11 varchar (1200),taa12 varchar (1200),taa13 varchar (1200),taa14 varchar (1200),taa15 varchar (1200),taa16 varchar (1200),taa17 varchar (1200),taa18 varchar (1200),taa19 varchar (1200),taa20 varchar (1200),taa21 varchar (1200),taa22 varchar (1200),taa23 varchar (1200) ,taa24 varchar (1200) ,taa25 varchar (1200)  ,taa26 varchar (1200) ,taa27 varchar (1200)  ,taa28 varchar (1200) ,taa29 varchar (1200) ,taa30 varchar (1200) ,taa31 varchar (1200) ,taa32 varchar (1200)  ,taa33 varchar (1200)  ,taa34 varchar (1200),taa35 varchar (1200),taa36 varchar (1200)  ,taa37 varchar (1200) ,taa38 varchar (1200)  ,taa39 varchar (1200)  ,taa40 varchar (1200)  ,taa41 varchar (1200),taa42 varchar (1200) , taa43 varchar (1200),taa44 varchar (1200),taa45 varchar (1200),taa46 varchar (1200),taa47 varchar (1200),taa48 varchar (1200),taa49 varchar (1200),taa50 varchar (1200), taa51 varchar (1200) ,taa52 varchar (1200) ,taa53 varchar (1200) ,taa54 varchar (1200),taa55 varchar (1200),taa56 varchar (1200),taa57 varchar (1200),taa58 varchar (1200),taa59 varchar (1200),taa60 varchar (1200),taa61 varchar (1200),taa62 varchar (1200),taa63 varchar (1200),taa64 varchar (1200),taa65 varchar (1200),taa66 varchar (1200),taa67 varchar (1200),taa68 varchar (1200),taa69 varchar (1200),taa70 varchar (1200),taa71 varchar (1200),taa72 varchar (1200),taa73 varchar (1200) ,taa74 varchar (1200) ,taa75 varchar (1200)  ,taa76 varchar (1200) ,taa77 varchar (1200)  ,taa78 varchar (1200) ,taa79 varchar (1200) ,taa80 varchar (1200) ,taa81 varchar (1200) ,taa82 varchar (1200)  ,taa83 varchar (1200)  ,taa84 varchar (1200),taa85 varchar (1200),taa86 varchar (1200)  ,taa87 varchar (1200) ,taa88 varchar (1200)  ,taa89 varchar (1200)  ,taa90 varchar (1200)  ,taa91 varchar (1200),taa92 varchar (1200) , taa93 varchar (1200),taa94 varchar (1200),taa95 varchar (1200),taa96 varchar (1200),taa97 varchar (1200),taa98 varchar (1200),taa99 varchar (1200),taa100 varchar (1200), taa101 varchar (1200) ,taa102 varchar (1200) ,taa103 varchar (1200) ,taa104 varchar (1200),taa105 varchar (1200),taa106 varchar (1200),taa107 varchar (1200),taa108 varchar (1200),taa109 varchar (1200),taa110 varchar (1200),taa111 varchar (1200),taa112 varchar (1200),taa113 varchar (1200),taa114 varchar (1200),taa115 varchar (1200),taa116 varchar (1200),taa117 varchar (1200),taa118 varchar (1200),taa119 varchar (1200),taa120 varchar (1200),taa121 varchar (1200),taa122 varchar (1200),taa123 varchar (1200) ,taa124 varchar (1200) ,taa125 varchar (1200)  ,taa126 varchar (1200) ,taa127 varchar (1200)  ,taa128 varchar (1200) ,taa129 varchar (1200) ,taa130 varchar (1200) ,taa131 varchar (1200) ,taa132 varchar (1200)  ,taa133 varchar (1200)  ,taa134 varchar (1200),taa135 varchar (1200),taa136 varchar (1200)  ,taa137 varchar (1200) ,taa138 varchar (1200)  ,taa139 varchar (1200)  ,taa140 varchar (1200)  ,taa141 varchar (1200),taa142 varchar (1200) , taa143 varchar (1200),taa144 varchar (1200),taa145 varchar (1200),taa146 varchar (1200),taa147 varchar (1200),taa148 varchar (1200),taa149 varchar (1200),taa150 varchar (1200))"
            ' An existing table name makes this throw, and the error is reported in a message box.
            cmd4.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4344")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Same layout again, with text columns taa02 through taa100, giving 99 varchar(1200) columns.
    ''' </summary>
    Public Sub insert_table231_2(ByVal table_name As String)
        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSUD)
        Dim cmd4 As SqlCommand = New SqlCommand("", oCmd.Connection)
        Try
            oCmd.Connection.Open()
            cmd4.CommandText = "create table " & table_name & "(serial int not null Identity (1,1) primary key, taa01 int,taa02 varchar (1200) ,taa03 varchar (1200) ,taa04 varchar (1200),taa05 varchar (1200),taa06 varchar (1200),taa07 varchar (1200),taa08 varchar (1200),taa09 varchar (1200),taa10 varchar (1200),taa11 varchar (1200),taa12 varchar (1200),taa13 varchar (1200),taa14 varchar (1200),taa15 varchar (1200),taa16 varchar (1200),taa17 varchar (1200),taa18 varchar (1200),taa19 varchar (1200),taa20 varchar (1200),taa21 varchar (1200),taa22 varchar (1200),taa23 varchar (1200) ,taa24 varchar (1200) ,taa25 varchar (1200)  ,taa26 varchar (1200) ,taa27 varchar (1200)  ,taa28 varchar (1200) ,taa29 varchar (1200) ,taa30 varchar (1200) ,taa31 varchar (1200) ,taa32 varchar (1200)  ,taa33 varchar (1200)  ,taa34 varchar (1200),taa35 varchar (1200),taa36 varchar (1200)  ,taa37 varchar (1200) ,taa38 varchar (1200)  ,taa39 varchar (1200)  ,taa40 varchar (1200)  ,taa41 varchar (1200),taa42 varchar (1200) , taa43 varchar (1200),taa44 varchar (1200),taa45 varchar (1200),taa46 varchar (1200),taa47 varchar (1200),taa48 varchar (1200),taa49 varchar (1200),taa50 varchar (1200), taa51 varchar (1200) ,taa52 varchar (1200) ,taa53 varchar (1200) ,taa54 varchar (1200),taa55 varchar (1200),taa56 varchar (1200),taa57 varchar (1200),taa58 varchar (1200),taa59 varchar (1200),taa60 varchar (1200),taa61 varchar (1200),taa62 varchar (1200),taa63 varchar (1200),taa64 varchar (1200),taa65 varchar (1200),taa66 varchar (1200),taa67 varchar (1200),taa68 varchar (1200),taa69 varchar (1200),taa70 varchar (1200),taa71 varchar (1200),taa72 varchar (1200),taa73 varchar (1200) ,taa74 varchar (1200) ,taa75 varchar (1200)  ,taa76 varchar (1200) ,taa77 varchar (1200)  ,taa78 varchar (1200) ,taa79 varchar (1200) ,taa80 varchar (1200) ,taa81 varchar (1200) ,taa82 varchar (1200)  ,taa83 varchar (1200)  ,taa84 varchar (1200),taa85 varchar (1200),taa86 varchar (1200)  ,taa87 varchar (1200) ,taa88 varchar (1200)  ,taa89 varchar (1200)  ,taa90 varchar (1200)  ,taa91 varchar (1200),taa92 varchar (1200) , taa93 varchar (1200),taa94 varchar (1200),taa95 varchar (1200),taa96 varchar (1200),taa97 varchar (1200),taa98 varchar (1200),taa99 varchar (1200),taa100 varchar (1200))"
            ' As with the other creators, a failure here is only reported in a message box and the
            ' connection is closed in Finally.
            cmd4.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A3176")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub

End Class
