' Database helpers and button handlers for a form that edits SQL Server rows keyed by serial or
' acom, and creates or drops tables whose names come from record values. Every value is bound as a
' named parameter, with Nothing sent as an empty string and integers sent as text. Table names are
' spliced into the SQL text. insert_record2, update_record1 and the two create-table methods put a
' new SqlConnection from CSUD on the shared oCmd; the other update methods only use
' oCmd.Connection, so oCmd must already hold one. Button6 lists children of an aprim whose derived
' tables are empty, Button4 deletes those tables and rows, and Button7 proposes a next anumber.
Imports System.Data.SqlClient
Partial Public Class Form113
    Inherits System.Windows.Forms.Form

    Friend WithEvents TextBox3 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox

    ''' <summary>
    ''' Adapter, current row and SQL text for Button6's treetable search; strSQL3 holds the select
    ''' run on each derived table.
    ''' </summary>
    Dim data_adapter2 As SqlDataAdapter
    Dim data_row2 As DataRow
    Dim strSQL2 As String
    Dim strSQL3 As String

    ''' <summary>
    ''' Last row index of Button6's treetable search, so row count minus one; Label36 displays it.
    ''' </summary>
    Dim kk2 As Integer

    ''' <summary>
    ''' Most recent ListView row added by Button6.
    ''' </summary>
    Dim item As ListViewItem

    ''' <summary>
    ''' Inserts one row of 30 values into table_name with no column list, so the values fill the
    ''' table's columns in declared order. A Nothing argument is stored as an empty string. Errors
    ''' show code A1371 and are not rethrown, so callers can't tell whether the insert happened.
    ''' </summary>
    Public Sub insert_record2(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String, ByVal t5 As String, ByVal t6 As String, ByVal t7 As String, ByVal t8 As String, ByVal t9 As String, ByVal t10 As String, ByVal t11 As String, ByVal t12 As String, ByVal t13 As String, ByVal t14 As String, ByVal t15 As String, ByVal t16 As String, ByVal t17 As String, ByVal t18 As String, ByVal t19 As String, ByVal t20 As String, ByVal t21 As String, ByVal t22 As String, ByVal t23 As String, ByVal t24 As String, ByVal t25 As String, ByVal t26 As String, ByVal t27 As String, ByVal t28 As String, ByVal t29 As String, ByVal t30 As String)
        Try

            ' Gives the shared oCmd a fresh connection; update methods below that only use
            ' oCmd.Connection rely on one being set like this.
            oCmd = New SqlCommand
            oCmd.Connection = New SqlConnection(CSUD)

            ' myCmd shares oCmd's connection, so opening and closing oCmd.Connection governs it.
            Dim myCmd As New SqlCommand("", oCmd.Connection)
            oCmd.Connection.Open()
            myCmd.CommandText = ("insert into " + table_name + " values ( @t1,@t2,@t3,@t4,@t5,@t6,@t7,@t8,@t9,@t10,@t11,@t12,@t13,@t14,@t15,@t16,@t17,@t18,@t19,@t20,@t21,@t22,@t23,@t24,@t25,@t26,@t27,@t28,@t29,@t30)")
            Dim values() As String = {t1, t2, t3, t4, t5, t6, t7, t8, t9, t10, t11, t12, t13, t14, t15, t16, t17, t18, t19, t20, t21, t22, t23, t24, t25, t26, t27, t28, t29, t30}
            ' Example: i = 0 adds @t1 with t1, and i = 29 adds @t30 with t30, matching the
            ' placeholders in the command text.
            For i = 0 To values.Length - 1
                myCmd.Parameters.AddWithValue("@t" & (i + 1), If(values(i), ""))
            Next
            myCmd.ExecuteNonQuery()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1371")
        Finally
            ' Runs after success or error, so the connection isn't left open either way.
            oCmd.Connection.Close()

        End Try

    End Sub
    ''' <summary>
    ''' Sets cchek to t1 on every row whose acom equals t2. Like insert_record2, it first installs a
    ''' new connection on oCmd.
    ''' </summary>
    Public Sub update_record1(ByVal table_name As String, ByVal t1 As Integer, ByVal t2 As String)
        Try
            oCmd = New SqlCommand
            oCmd.Connection = New SqlConnection(CSUD)

            Dim strSQL As String

            strSQL = "update " & table_name & " set cchek = @t1 where acom = @t2"

            Dim myCmd As New SqlCommand(strSQL, oCmd.Connection)
            ' The integer goes as text, e.g. 1 becomes "1".
            myCmd.Parameters.AddWithValue("@t1", CStr(t1))
            myCmd.Parameters.AddWithValue("@t2", If(t2, ""))
            oCmd.Connection.Open()
            myCmd.ExecuteNonQuery()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1601")
        Finally
            oCmd.Connection.Close()

        End Try

    End Sub

    ''' <summary>
    ''' Overwrites 24 columns of the row whose serial equals t1, which is the last argument even
    ''' though it is the key. Uses the connection already on oCmd without creating one.
    ''' </summary>
    Public Sub update_record2(ByVal table_name As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String, ByVal t5 As String, ByVal t6 As String, ByVal t7 As Integer, ByVal t8 As String, ByVal t9 As String, ByVal t10 As String, ByVal t11 As String, ByVal t12 As String, ByVal t13 As String, ByVal t14 As String, ByVal t15 As String, ByVal t16 As String, ByVal t17 As String, ByVal t18 As String, ByVal t19 As String, ByVal t20 As String, ByVal t21 As String, ByVal t22 As String, ByVal t23 As String, ByVal t24 As String, ByVal t25 As String, ByVal t1 As Integer)

        Dim strSQL As String

        strSQL = "update " & table_name & " set anumber = @t2,aname = @t3, aprim = @t4, acom = @t5, fraction = @t6, chek = @t7, comp = @t8, head = @t9, emp1 = @t10, emp2 = @t11, phon1 = @t12, phon2 = @t13, phon3 = @t14, phon4 = @t15, fax1 = @t16, fax2 = @t17, mob1 = @t18, mob2 = @t19, mob3 = @t20, webs = @t21, email1 = @t22, addr = @t23, box = @t24, note = @t25 where serial = @t1"

        ' The command is built before the Try, so an exception while building it reaches the
        ' caller instead of the A1600 message.
        Dim myCmd As New SqlCommand(strSQL, oCmd.Connection)
        myCmd.Parameters.AddWithValue("@t2", If(t2, ""))
        myCmd.Parameters.AddWithValue("@t3", If(t3, ""))
        myCmd.Parameters.AddWithValue("@t4", If(t4, ""))
        myCmd.Parameters.AddWithValue("@t5", If(t5, ""))
        myCmd.Parameters.AddWithValue("@t6", If(t6, ""))
        myCmd.Parameters.AddWithValue("@t7", CStr(t7))
        myCmd.Parameters.AddWithValue("@t8", If(t8, ""))
        myCmd.Parameters.AddWithValue("@t9", If(t9, ""))
        myCmd.Parameters.AddWithValue("@t10", If(t10, ""))
        myCmd.Parameters.AddWithValue("@t11", If(t11, ""))
        myCmd.Parameters.AddWithValue("@t12", If(t12, ""))
        myCmd.Parameters.AddWithValue("@t13", If(t13, ""))
        myCmd.Parameters.AddWithValue("@t14", If(t14, ""))
        myCmd.Parameters.AddWithValue("@t15", If(t15, ""))
        myCmd.Parameters.AddWithValue("@t16", If(t16, ""))
        ' Parameters bind by name, so adding @t1 among the others doesn't change which value
        ' reaches the where clause.
        myCmd.Parameters.AddWithValue("@t1", CStr(t1))
        myCmd.Parameters.AddWithValue("@t17", If(t17, ""))
        myCmd.Parameters.AddWithValue("@t18", If(t18, ""))
        myCmd.Parameters.AddWithValue("@t19", If(t19, ""))
        myCmd.Parameters.AddWithValue("@t20", If(t20, ""))
        myCmd.Parameters.AddWithValue("@t21", If(t21, ""))
        myCmd.Parameters.AddWithValue("@t22", If(t22, ""))
        myCmd.Parameters.AddWithValue("@t23", If(t23, ""))
        myCmd.Parameters.AddWithValue("@t24", If(t24, ""))
        myCmd.Parameters.AddWithValue("@t25", If(t25, ""))

        Try
            oCmd.Connection.Open()
            myCmd.ExecuteNonQuery()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1600")

        Finally
            oCmd.Connection.Close()

        End Try

    End Sub

    ''' <summary>
    ''' Sets acount for the row with serial t1, using the connection on oCmd. update_record5 sends
    ''' the same statement but builds its command inside the Try.
    ''' </summary>
    Public Sub update_record3(ByVal table_name As String, ByVal t2 As String, ByVal t1 As Integer)

        Dim strSQL As String

        strSQL = "update " & table_name & " set acount = @t2 where serial = @t1"

        Dim myCmd As New SqlCommand(strSQL, oCmd.Connection)
        myCmd.Parameters.AddWithValue("@t2", If(t2, ""))
        myCmd.Parameters.AddWithValue("@t1", CStr(t1))

        Try
            oCmd.Connection.Open()
            myCmd.ExecuteNonQuery()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1599")
        Finally
            oCmd.Connection.Close()

        End Try


    End Sub


    ''' <summary>
    ''' Sets gacount for the row whose serial is t1, using the connection already on oCmd; failures
    ''' show code A2531.
    ''' </summary>
    Public Sub update_record8(ByVal table_name As String, ByVal t2 As String, ByVal t1 As Integer)
        Try
            Dim strSQL As String

            strSQL = "update " & table_name & " set gacount = @t2 where serial = @t1"

            Dim myCmd As New SqlCommand(strSQL, oCmd.Connection)
            myCmd.Parameters.AddWithValue("@t2", If(t2, ""))
            myCmd.Parameters.AddWithValue("@t1", CStr(t1))
            oCmd.Connection.Open()
            myCmd.ExecuteNonQuery()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2531")
        Finally
            oCmd.Connection.Close()

        End Try


    End Sub

    ''' <summary>
    ''' Same acount update as update_record3, but every step, including command creation, is inside
    ''' the Try; reports A1598.
    ''' </summary>
    Public Sub update_record5(ByVal table_name As String, ByVal t2 As String, ByVal t1 As Integer)
        Try
        Dim strSQL As String

        strSQL = "update " & table_name & " set acount = @t2 where serial = @t1"

            Dim myCmd As New SqlCommand(strSQL, oCmd.Connection)
            myCmd.Parameters.AddWithValue("@t2", If(t2, ""))
            myCmd.Parameters.AddWithValue("@t1", CStr(t1))
            oCmd.Connection.Open()
            myCmd.ExecuteNonQuery()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1598")

        Finally
            oCmd.Connection.Close()

        End Try

    End Sub

    ''' <summary>
    ''' Lists treetable rows whose aprim equals the trimmed TextBox31 text, in fraction order, but
    ''' only those whose own derived table has no rows. Each listed row keeps its acom in sub-item
    ''' 4, which Button4 reads back to delete.
    ''' </summary>
    Private Sub Button6_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button6.Click
        Try

            If TextBox31.Text <> "" Then

                Me.Cursor = Cursors.WaitCursor
                ListView1.Items.Clear()

                Dim t_acom As String
                Dim t_acom1 As String
                t_acom = TextBox31.Text.Trim
                ' The trimmed text must be at least two characters. The list is already cleared by
                ' this point. Exiting here still runs Finally, which resets the cursor and
                ' progress bar, but it skips Label36.
                If t_acom = "" Or t_acom.Length < 2 Then
                    Exit Sub

                Else
                    strSQL2 = "select * from treetable where aprim = @aprim order by fraction asc"

                    ' The adapter opens and closes its own connection from CSUD during Fill,
                    ' independent of oCmd.
                    data_adapter2 = New SqlDataAdapter(strSQL2, CSUD)
                    data_adapter2.SelectCommand.Parameters.AddWithValue("@aprim", t_acom)
                    data_set2 = New DataSet()
                    data_adapter2.Fill(data_set2)

                    ' kk2 is row count minus one, so -1 means no match; with 5 rows the loop runs
                    ' w = 0 to 4.
                    kk2 = data_set2.Tables(0).Rows.Count - 1
                    If kk2 < 0 Then
                        Exit Sub
                    End If
                    If kk2 >= 0 Then
                        For w = 0 To kk2
                            data_row2 = data_set2.Tables(0).Rows(w)

                            ' acom goes through Modify_table three times to give the table name.
                            ' Button4 repeats the same three calls, so it reaches the same table.
                            t_acom1 = Modify_table(data_row2("acom"))
                            t_acom1 = Modify_table(t_acom1)
                            t_acom1 = Modify_table(t_acom1)

                            strSQL3 = "select * from " & t_acom1 & " "

                            data_adapter3 = New SqlDataAdapter(strSQL3, CSUD)
                            data_set3 = New DataSet()
                            data_adapter3.Fill(data_set3)
                            kk1 = data_set3.Tables(0).Rows.Count - 1
                            ' Only rows whose derived table is empty are listed. The columns are
                            ' kk2 + 1, anumber, aname, the literal "0" and acom.
                            If kk1 < 0 Then

                                item = ListView1.Items.Add(kk2 + 1)
                                item.SubItems.Add(data_row2("anumber"))
                                item.SubItems.Add(data_row2("aname"))
                                item.SubItems.Add("0")
                                item.SubItems.Add(data_row2("acom"))


                            End If
                            ' Sppr gets the current and last index, then ppr goes into the
                            ' progress bar. DoEvents lets the bar repaint and other UI events run
                            ' during the loop.
                            Sppr(w, kk2)


                            ProgressBar2.Value = ppr

                            Application.DoEvents()


                        Next

                    End If

                    ' Alternates row colours: ss flips between 1 and 2, so items 0, 2, 4 get
                    ' LemonChiffon and 1, 3, 5 get white. Errors here are swallowed, so colouring
                    ' can't abort the search.
                    Dim ss As Integer
                    ss = 1
                    Try
                        For y = 0 To ListView1.Items.Count - 1
                            If ss = 1 Then
                                ListView1.Items.Item(y).BackColor = System.Drawing.Color.LemonChiffon
                                ss = 2
                            ElseIf ss = 2 Then
                                ListView1.Items.Item(y).BackColor = System.Drawing.Color.White
                                ss = 1
                            End If
                        Next
                        ss = 1
                    Catch ex As Exception

                    End Try

                End If
            End If
            ' Shows kk2, the last index, so 5 matches show 4. When TextBox31 is empty, nothing is
            ' queried and the previous search's value is shown again.
            Label36.Text = kk2

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A5523")
        Finally
            Me.Cursor = Cursors.Default
            ProgressBar2.Value = 0
        End Try


    End Sub

    ''' <summary>
    ''' Clears the results and hides Panel4 without touching the database.
    ''' </summary>
    Private Sub Button5_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button5.Click
        Try
            ListView1.Items.Clear()
            Panel4.Visible = False
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A5524")
        End Try


    End Sub

    ''' <summary>
    ''' For each listed item, removes its derived table and its treetable row, then closes the form.
    ''' </summary>
    Private Sub Button4_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button4.Click
        Try
            Me.Cursor = Cursors.WaitCursor
            Dim t_acom As String
            Dim t_acom1 As String
            For k = 0 To ListView1.Items.Count - 1
                ' SubItems(4) is the acom that Button6 added.
                t_acom = (ListView1.Items.Item(k).SubItems(4).Text)


                t_acom1 = Modify_table(t_acom)
                t_acom1 = Modify_table(t_acom1)
                t_acom1 = Modify_table(t_acom1)

                ' The table goes first, then the treetable row whose acom column matches. The
                ' table name is derived exactly as in Button6.
                delet_table(t_acom1)
                delet_record1("treetable", "acom", t_acom)


                Sppr(k, ListView1.Items.Count - 1)


                ProgressBar2.Value = ppr

                Application.DoEvents()

            Next
            ' Reached only if every item was processed. An exception jumps to the message and
            ' leaves the form open with all items still listed.
            Me.Close()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A5525")
        Finally
            Me.Cursor = Cursors.Default
            ProgressBar2.Value = 0
        End Try


    End Sub
    ''' <summary>
    ''' Proposes a new anumber for a child of the treetable row whose acom is the TextBox3 text, and
    ''' writes new_id2's result to TextBox1.
    ''' </summary>
    Private Sub Button7_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button7.Click
        Try

            If TextBox3.Text.Trim <> "" Then

                strSQL1 = "select * from treetable where acom=@acom"

                data_adapter1 = New SqlDataAdapter(strSQL1, CSUD)
                data_adapter1.SelectCommand.Parameters.AddWithValue("@acom", TextBox3.Text.Trim)
                data_set1 = New DataSet()
                data_adapter1.Fill(data_set1)

                kk1 = data_set1.Tables(0).Rows.Count - 1
                If kk1 < 0 Then

                    Exit Sub

                End If

                ' If several rows share this acom, the last one returned supplies anumber.
                data_row1 = data_set1.Tables(0).Rows(kk1)
                Dim t_anumber As String = data_row1("anumber")
                Dim t_aprim As String = data_row1("aprim")

                ' Fetches the two rows with the highest anumber among rows whose aprim is this
                ' acom, highest first; only row 0 is read.
                strSQL13 = "select top " & "2" & " * from treetable where aprim=@aprim order by anumber DESC"

                data_adapter13 = New SqlDataAdapter(strSQL13, CSUD)
                data_adapter13.SelectCommand.Parameters.AddWithValue("@aprim", TextBox3.Text.Trim)
                data_set13 = New DataSet()
                data_adapter13.Fill(data_set13)

                kk13 = data_set13.Tables(0).Rows.Count - 1
                If kk13 >= 0 Then

                    ' With children, new_id2 gets the largest child anumber and the parent's
                    ' anumber.
                    data_row13 = data_set13.Tables(0).Rows(0)
                    Dim t_anumber1 As String = data_row13("anumber")

                    TextBox1.Text = (new_id2(t_anumber1, t_anumber))
                Else
                    ' With no children, the parent anumber plus "000" is passed as the largest,
                    ' e.g. "12" gives "12000".
                    Dim t_anumber1 As String = t_anumber + "000"

                    TextBox1.Text = (new_id2(t_anumber1, t_anumber))
                End If

            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A5607")
        End Try


    End Sub

    ''' <summary>
    ''' Sets opp_aco for the row with serial t1 on the connection already held by oCmd; reports
    ''' A2532 on error.
    ''' </summary>
    Public Sub update_record9(ByVal table_name As String, ByVal t2 As String, ByVal t1 As Integer)
        Try
            Dim strSQL As String

            strSQL = "update " & table_name & " set opp_aco = @t2 where serial = @t1"

            Dim myCmd As New SqlCommand(strSQL, oCmd.Connection)
            myCmd.Parameters.AddWithValue("@t2", If(t2, ""))
            myCmd.Parameters.AddWithValue("@t1", CStr(t1))
            oCmd.Connection.Open()
            myCmd.ExecuteNonQuery()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2532")
        Finally
            oCmd.Connection.Close()

        End Try


    End Sub

    ''' <summary>
    ''' Sets taa02, a column of the layout that insert_tableeeee creates, for the row with serial
    ''' t1; reports A2530.
    ''' </summary>
    Public Sub update_record_l004(ByVal table_name As String, ByVal t3 As String, ByVal t1 As Integer)
        Try
            Dim strSQL As String

            strSQL = "update " & table_name & " set taa02 = @t3 where serial = @t1"

            Dim myCmd As New SqlCommand(strSQL, oCmd.Connection)
            myCmd.Parameters.AddWithValue("@t3", If(t3, ""))
            myCmd.Parameters.AddWithValue("@t1", CStr(t1))
            oCmd.Connection.Open()
            myCmd.ExecuteNonQuery()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2530")
        Finally
            oCmd.Connection.Close()

        End Try


    End Sub

    ''' <summary>
    ''' Sets aprim, fraction and flength for rows whose acom equals t4, with flength sent as text.
    ''' Like update_record2, the command is built outside the Try on oCmd's existing connection.
    ''' </summary>
    Public Sub update_record4(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As Integer, ByVal t4 As String)


        Dim strSQL As String

        strSQL = "update " & table_name & " set aprim = @t1, fraction = @t2, flength = @t3 where acom = @t4"

        Dim myCmd As New SqlCommand(strSQL, oCmd.Connection)
        myCmd.Parameters.AddWithValue("@t1", If(t1, ""))
        myCmd.Parameters.AddWithValue("@t2", If(t2, ""))
        myCmd.Parameters.AddWithValue("@t3", CStr(t3))
        myCmd.Parameters.AddWithValue("@t4", If(t4, ""))
        Try
            oCmd.Connection.Open()
            myCmd.ExecuteNonQuery()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1597")
        Finally
            oCmd.Connection.Close()

        End Try


    End Sub
    ''' <summary>
    ''' Creates table_name with an identity serial key starting at 1 and fifty varchar(1200)
    ''' columns, taa01 to taa50. taa01-taa03, taa23-taa33 and taa36-taa40 reject NULL, so inserts
    ''' must supply them. If the table already exists, SQL Server raises an error, which shows as
    ''' A2320.
    ''' </summary>
    Public Sub insert_tableeeee(ByVal table_name As String)

        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSUD)

        Dim myCmd As New SqlCommand("", oCmd.Connection)
        Try

            oCmd.Connection.Open()
            myCmd.CommandText = ("create table " & table_name & "(serial int not null Identity (1,1) primary key, taa01 varchar (1200) not null,taa02 varchar (1200) not null,taa03 varchar (1200) not null,taa04 varchar (1200),taa05 varchar (1200),taa06 varchar (1200),taa07 varchar (1200),taa08 varchar (1200),taa09 varchar (1200),taa10 varchar (1200),taa11 varchar (1200),taa12 varchar (1200),taa13 varchar (1200),taa14 varchar (1200),taa15 varchar (1200),taa16 varchar (1200),taa17 varchar (1200),taa18 varchar (1200),taa19 varchar (1200),taa20 varchar (1200),taa21 varchar (1200),taa22 varchar (1200),taa23 varchar (1200) not null,taa24 varchar (1200) not null,taa25 varchar (1200) not null ,taa26 varchar (1200) not null,taa27 varchar (1200) not null ,taa28 varchar (1200) not null,taa29 varchar (1200) not null,taa30 varchar (1200) not null,taa31 varchar (1200) not null,taa32 varchar (1200) not null ,taa33 varchar (1200) not null ,taa34 varchar (1200),taa35 varchar (1200),taa36 varchar (1200) not null ,taa37 varchar (1200) not null,taa38 varchar (1200) not null ,taa39 varchar (1200) not null ,taa40 varchar (1200) not null ,taa41 varchar (1200),taa42 varchar (1200) , taa43 varchar (1200),taa44 varchar (1200),taa45 varchar (1200),taa46 varchar (1200),taa47 varchar (1200),taa48 varchar (1200),taa49 varchar (1200),taa50 varchar (1200))")
            myCmd.ExecuteNonQuery()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2320")

        Finally
            oCmd.Connection.Close()

        End Try

    End Sub
    ''' <summary>
    ''' Creates table_name with an identity serial key and varchar(MAX) columns from debt to bon20.
    ''' acount, declaration, dedate and bkind reject NULL. acount and gacount match the columns set
    ''' by update_record3, 5 and 8.
    ''' </summary>
    Public Sub insert_tableeeee1(ByVal table_name As String)

        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSUD)

        Dim myCmd As New SqlCommand("", oCmd.Connection)
        Try

            oCmd.Connection.Open()
            myCmd.CommandText = ("create table " & table_name & "(serial int not null Identity (1,1) primary key,debt varchar(MAX),credit varchar(MAX),acount varchar(MAX) not null,declaration varchar(MAX) not null,dedate varchar(MAX) not null,bnumber varchar(MAX),bkind varchar(MAX) not null,bnote varchar(MAX),gacount varchar(MAX),bal1 varchar(MAX),bal2 varchar(MAX),bname varchar(MAX),brank varchar(MAX),carde varchar(MAX),orderz varchar(MAX), bon1 varchar(MAX), bon2 varchar(MAX), bon3 varchar(MAX), bon4 varchar(MAX), bon5 varchar(MAX), bon6 varchar(MAX), bon7 varchar(MAX), bon8 varchar(MAX), bon9 varchar(MAX), bon10 varchar(MAX), bon11 varchar(MAX), bon12 varchar(MAX), bon13 varchar(MAX), bon14 varchar(MAX), bon15 varchar(MAX), bon16 varchar(MAX), bon17 varchar(MAX), bon18 varchar(MAX), bon19 varchar(MAX), bon20 varchar(MAX) )")
            myCmd.ExecuteNonQuery()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1188")

        Finally
            oCmd.Connection.Close()

        End Try

    End Sub
    ''' <summary>
    ''' Finds rows whose taa05 equals old in the table derived from acount by four Modify_table
    ''' calls. It then calls update_record6 once per row with neu and that row's serial. Any
    ''' exception, including one from Fill, calls insert_tableeeee with acount as given and then
    ''' reports A2537.
    ''' </summary>
    Public Sub update_acount6(ByVal acount As String, ByVal old As String, ByVal neu As String)
        Try
            Dim strSQL As String
            Dim data_set As New DataSet
            Dim t_acount1 As String
            Dim t_serial As Integer
            t_acount1 = Modify_table(acount)
            t_acount1 = Modify_table(t_acount1)
            t_acount1 = Modify_table(t_acount1)
            t_acount1 = Modify_table(t_acount1)
            strSQL = "select * from " & t_acount1 & " where taa05 = @old"
            Dim data_adapter = New SqlDataAdapter(strSQL, CSUD)
            data_adapter.SelectCommand.Parameters.AddWithValue("@old", If(old, ""))
            data_set = New DataSet()
            data_adapter.Fill(data_set)

            ' kk3 is a shared field; an empty result gives -1, so the loop doesn't run.
            kk3 = data_set.Tables(0).Rows.Count - 1
            For j = 0 To kk3
                data_row = data_set.Tables(0).Rows(j)
                t_serial = data_row("serial")
                update_record6(t_acount1, "taa05", neu, serial, t_serial)
            Next


        Catch ex As Exception
            insert_tableeeee(acount)
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2537")
        End Try
    End Sub

    ''' <summary>
    ''' Same as update_acount6 but matches and rewrites taa02, passing the column name "serial" as
    ''' the key. It shares code A2537 and the insert_tableeeee call on failure.
    ''' </summary>
    Public Sub update_acount5(ByVal acount As String, ByVal old As String, ByVal neu As String)
        Try
            Dim strSQL As String
            Dim data_set As New DataSet
            Dim t_acount1 As String
            Dim t_serial As Integer
            t_acount1 = Modify_table(acount)
            t_acount1 = Modify_table(t_acount1)
            t_acount1 = Modify_table(t_acount1)
            t_acount1 = Modify_table(t_acount1)
            strSQL = "select * from " & t_acount1 & " where taa02 = @old"
            Dim data_adapter = New SqlDataAdapter(strSQL, CSUD)
            data_adapter.SelectCommand.Parameters.AddWithValue("@old", If(old, ""))
            data_set = New DataSet()
            data_adapter.Fill(data_set)

            kk3 = data_set.Tables(0).Rows.Count - 1
            For j = 0 To kk3
                data_row3 = data_set.Tables(0).Rows(j)
                t_serial = data_row3("serial")
                update_record6(t_acount1, "taa02", neu, "serial", t_serial)
            Next

        Catch ex As Exception
            insert_tableeeee(acount)
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2537")
        End Try
    End Sub
    ''' <summary>
    ''' Replaces old with neu in two columns of the derived table, first acount and then opp_aco,
    ''' with one update_record6 call per matching row. A row matching in both columns is updated
    ''' twice, once per column. A failure only shows A2538 and creates no table.
    ''' </summary>
    Public Sub update_acount7(ByVal acount As String, ByVal old As String, ByVal neu As String)
        Try
            Dim strSQL As String
            Dim data_set As New DataSet
            Dim t_acount1 As String
            Dim t_serial As Integer
            t_acount1 = Modify_table(acount)
            t_acount1 = Modify_table(t_acount1)
            t_acount1 = Modify_table(t_acount1)
            t_acount1 = Modify_table(t_acount1)
            strSQL = "select * from " & t_acount1 & " where acount = @old"
            Dim data_adapter = New SqlDataAdapter(strSQL, CSUD)
            data_adapter.SelectCommand.Parameters.AddWithValue("@old", If(old, ""))
            data_set = New DataSet()
            data_adapter.Fill(data_set)

            kk3 = data_set.Tables(0).Rows.Count - 1
            For j = 0 To kk3
                data_row3 = data_set.Tables(0).Rows(j)
                t_serial = data_row3("serial")
                update_record6(t_acount1, "acount", neu, "serial", t_serial)
            Next

            ' The second pass assigns a new DataSet to data_set. If this query fails, the acount
            ' updates from the first pass have already been issued.
            strSQL = "select * from " & t_acount1 & " where opp_aco = @old"
            Dim data_adapter1 = New SqlDataAdapter(strSQL, CSUD)
            data_adapter1.SelectCommand.Parameters.AddWithValue("@old", If(old, ""))
            data_set = New DataSet()
            data_adapter1.Fill(data_set)

            kk3 = data_set.Tables(0).Rows.Count - 1
            For j = 0 To kk3
                data_row3 = data_set.Tables(0).Rows(j)
                t_serial = data_row3("serial")
                update_record6(t_acount1, "opp_aco", neu, "serial", t_serial)
            Next

        Catch ex As Exception

            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2538")
        End Try
    End Sub
End Class
