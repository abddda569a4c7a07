' Edits two numbered text lists kept in drarador013 for the current mt_abd: the terms shown in
' DataGridView1 and the notes in DataGridView2. Each list item is stored as a row tagged by taa09
' with the list's name and by taa03 with mt_abd, and a header picture is kept in drarador_ph under
' the name in mat_name. Loading fills both grids and the picture; saving writes the picture
' through pr_photo1, then for each list deletes the stored rows and reinserts the grid rows
' through insert_record_drarador013 and insert_command. ToolStripButton1 copies the saved terms
' into drarador012 for each row there whose taa88 is '1'. The grid handlers share cr11 and cr12,
' which lap_datagridveiw1 and lap_datagridveiw2 must refresh before each use, and oig, which keeps
' row renumbering off until loading has finished; each helper that runs on oCmd.Connection first
' gives oCmd a new connection.
Imports System.Data.SqlClient
Public Class Form111
    ''' <summary>
    ''' The adapters, data sets and rows are shared by the form's queries, and each query replaces
    ''' them, so a value read from data_set3 or data_set4 is only valid until the next Fill on that
    ''' pair.
    ''' </summary>
    Dim data_adapter3 As SqlDataAdapter
    Dim data_adapter4 As SqlDataAdapter
    Dim data_set3 As New DataSet
    Dim data_set4 As New DataSet
    Dim data_row3 As DataRow
    Dim data_row4 As DataRow
    Dim query3 As String
    Dim query4 As String
    ''' <summary>
    ''' mat_name, mat_name1 and mat_name2 hold the keys for the picture, the terms and the notes;
    ''' Form111_Load and ToolStripButton2_Click set them to the same fixed values before use.
    ''' </summary>
    Dim mat_name As String
    Dim mat_name1 As String
    Dim mat_name2 As String
    ''' <summary>
    ''' Path of the picture file to store on the next save. It stays Nothing until
    ''' PictureBox8_DoubleClick or Label18_Click sets it, and pr_photo1 writes nothing while it is
    ''' Nothing.
    ''' </summary>
    Dim pi8 As String
    Dim strSQL3 As String
    ''' <summary>
    ''' Last row index of the latest data_set3 query (row count minus one), so an empty result gives
    ''' -1 and the loops over 0 To kk3 run zero times; kk3 &gt;= 0 therefore means at least one row.
    ''' </summary>
    Dim kk3 As Integer
    ''' <summary>
    ''' Running 1-based counters used when renumbering column 0 of DataGridView1 and DataGridView2.
    ''' </summary>
    Dim r1_mi As Integer
    Dim r1_mii As Integer
    Dim mnuColoring As New MenuColoring
    ''' <summary>
    ''' Index of the last filled row in each grid, as counted by lap_datagridveiw1 and
    ''' lap_datagridveiw2; -1 means the first row has no text. Loops over 0 To cr11 or 0 To cr12
    ''' rely on these being refreshed just before.
    ''' </summary>
    Dim cr11 As Integer
    Dim cr12 As Integer
    ''' <summary>
    ''' 0 while the form loads and 1 only after a load that finished without reaching the outer
    ''' Catch; the RowsRemoved handlers renumber only when it is 1.
    ''' </summary>
    Dim oig As Integer
    Private Sub ToolStripButton5_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ToolStripButton5.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' Fills the grids from drarador013 for the current mt_abd and the picture from drarador_ph.
    ''' The three If blocks run the same two queries and differ only in their error codes, so an
    ''' mt_abd other than 1, 2 or 3 leaves both grids empty but still loads the picture.
    ''' </summary>
    Private Sub Form111_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        Try
            ' Set before the grids are cleared so that the RowsRemoved handlers ignore the
            ' removals made during loading.
            oig = 0
            ' ToolStrip1 is drawn with the colours supplied by mnuColoring.
            ToolStrip1.Renderer = New System.Windows.Forms.ToolStripProfessionalRenderer(mnuColoring)

            DataGridView1.Rows.Clear()
            DataGridView2.Rows.Clear()

            ' These literals are the taa09 and txt keys under which the picture, the terms and the
            ' notes are stored; the save code sets the same literals again before writing.
            mat_name = "رأس"
            mat_name1 = "شروط"
            mat_name2 = "ملاحظات"

            If mt_abd = 1 Then
                Try
                    strSQL3 = "select * from drarador013 where taa09 = @taa09 and taa03 = @taa03   "
                    data_adapter3 = New SqlDataAdapter(strSQL3, CSUD)
                    data_adapter3.SelectCommand.Parameters.AddWithValue("@taa09", mat_name1)
                    data_adapter3.SelectCommand.Parameters.AddWithValue("@taa03", CStr(mt_abd))
                    data_set3 = New DataSet
                    data_adapter3.Fill(data_set3)
                    kk3 = data_set3.Tables(0).Rows.Count - 1
                    For y3 = 0 To kk3
                        data_row3 = data_set3.Tables(0).Rows(y3)
                        ' The grid was cleared above, so Rows.Add puts the new row at index y3 and
                        ' the cell writes land on it; column 0 gets the stored number taa01 and
                        ' column 1 the text taa02.
                        DataGridView1.Rows.Add()
                        DataGridView1.Item(0, y3).Value = data_row3.Item("taa01")
                        DataGridView1.Item(1, y3).Value = data_row3.Item("taa02")

                    Next
                Catch ex As Exception
                    ' The error is shown and swallowed, so a failed terms query still lets the
                    ' notes query and the picture load run.
                    MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - R1007")
                End Try

                Try
                    strSQL3 = "select * from drarador013 where taa09 = @taa09 and taa03 = @taa03   "
                    data_adapter3 = New SqlDataAdapter(strSQL3, CSUD)
                    data_adapter3.SelectCommand.Parameters.AddWithValue("@taa09", mat_name2)
                    data_adapter3.SelectCommand.Parameters.AddWithValue("@taa03", CStr(mt_abd))
                    data_set3 = New DataSet
                    data_adapter3.Fill(data_set3)
                    kk3 = data_set3.Tables(0).Rows.Count - 1
                    For y3 = 0 To kk3
                        data_row3 = data_set3.Tables(0).Rows(y3)
                        DataGridView2.Rows.Add()
                        DataGridView2.Item(0, y3).Value = data_row3.Item("taa01")
                        DataGridView2.Item(1, y3).Value = data_row3.Item("taa02")

                    Next
                Catch ex As Exception
                    MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - R1015")
                End Try
            End If

            If mt_abd = 2 Then
                Try
                    strSQL3 = "select * from drarador013 where taa09 = @taa09 and taa03 = @taa03   "
                    data_adapter3 = New SqlDataAdapter(strSQL3, CSUD)
                    data_adapter3.SelectCommand.Parameters.AddWithValue("@taa09", mat_name1)
                    data_adapter3.SelectCommand.Parameters.AddWithValue("@taa03", CStr(mt_abd))
                    data_set3 = New DataSet
                    data_adapter3.Fill(data_set3)
                    kk3 = data_set3.Tables(0).Rows.Count - 1
                    For y3 = 0 To kk3
                        data_row3 = data_set3.Tables(0).Rows(y3)
                        DataGridView1.Rows.Add()
                        DataGridView1.Item(0, y3).Value = data_row3.Item("taa01")
                        DataGridView1.Item(1, y3).Value = data_row3.Item("taa02")

                    Next
                Catch ex As Exception
                    MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A3352")
                End Try

                Try
                    strSQL3 = "select * from drarador013 where taa09 = @taa09 and taa03 = @taa03   "
                    data_adapter3 = New SqlDataAdapter(strSQL3, CSUD)
                    data_adapter3.SelectCommand.Parameters.AddWithValue("@taa09", mat_name2)
                    data_adapter3.SelectCommand.Parameters.AddWithValue("@taa03", CStr(mt_abd))
                    data_set3 = New DataSet
                    data_adapter3.Fill(data_set3)
                    kk3 = data_set3.Tables(0).Rows.Count - 1
                    For y3 = 0 To kk3
                        data_row3 = data_set3.Tables(0).Rows(y3)
                        DataGridView2.Rows.Add()
                        DataGridView2.Item(0, y3).Value = data_row3.Item("taa01")
                        DataGridView2.Item(1, y3).Value = data_row3.Item("taa02")

                    Next
                Catch ex As Exception
                    MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A3353")
                End Try
            End If
            If mt_abd = 3 Then
                Try
                    strSQL3 = "select * from drarador013 where taa09 = @taa09 and taa03 = @taa03   "
                    data_adapter3 = New SqlDataAdapter(strSQL3, CSUD)
                    data_adapter3.SelectCommand.Parameters.AddWithValue("@taa09", mat_name1)
                    data_adapter3.SelectCommand.Parameters.AddWithValue("@taa03", CStr(mt_abd))
                    data_set3 = New DataSet
                    data_adapter3.Fill(data_set3)
                    kk3 = data_set3.Tables(0).Rows.Count - 1
                    For y3 = 0 To kk3
                        data_row3 = data_set3.Tables(0).Rows(y3)
                        DataGridView1.Rows.Add()
                        DataGridView1.Item(0, y3).Value = data_row3.Item("taa01")
                        DataGridView1.Item(1, y3).Value = data_row3.Item("taa02")

                    Next
                Catch ex As Exception
                    MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A3354")
                End Try

                Try
                    strSQL3 = "select * from drarador013 where taa09 = @taa09 and taa03 = @taa03   "
                    data_adapter3 = New SqlDataAdapter(strSQL3, CSUD)
                    data_adapter3.SelectCommand.Parameters.AddWithValue("@taa09", mat_name2)
                    data_adapter3.SelectCommand.Parameters.AddWithValue("@taa03", CStr(mt_abd))
                    data_set3 = New DataSet
                    data_adapter3.Fill(data_set3)
                    kk3 = data_set3.Tables(0).Rows.Count - 1
                    For y3 = 0 To kk3
                        data_row3 = data_set3.Tables(0).Rows(y3)
                        DataGridView2.Rows.Add()
                        DataGridView2.Item(0, y3).Value = data_row3.Item("taa01")
                        DataGridView2.Item(1, y3).Value = data_row3.Item("taa02")

                    Next
                Catch ex As Exception
                    MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A3355")
                End Try
            End If

            '=================================================================================
            query4 = "select * from drarador_ph where txt = @txt "
            ' The picture row is looked up by its txt key, using mat_name. Unlike the list loads
            ' this query has no Try of its own, so a failure here goes to the outer Catch.
            data_adapter4 = New SqlDataAdapter(query4, CSUD)
            data_adapter4.SelectCommand.Parameters.AddWithValue("@txt", mat_name)
            data_set4 = New DataSet
            data_adapter4.Fill(data_set4)
            Dim index As Integer = data_set4.Tables(0).Rows.Count - 1
            ' The logo is shown only when exactly one drarador_ph row matches. Zero or several rows
            ' leave PictureBox8 empty.
            If index = 0 Then
                ' The photo column is cast straight to a byte array; bytes that Image.FromStream
                ' cannot decode raise an error that also ends in the outer Catch.
                Dim photoBytes() As Byte = CType(data_set4.Tables(0).Rows(index).Item("photo"), Byte())
                ' The MemoryStream is left open because Image.FromStream needs its stream to stay
                ' open for as long as the image is used.
                Dim streamBLOBData As New IO.MemoryStream(photoBytes)
                PictureBox8.Image = Image.FromStream(streamBLOBData)
            End If

            ' Rows were added without colour, so the alternating shading is applied once after
            ' both grids are filled.
            coloring_rows_DataGridView(DataGridView1)
            coloring_rows_DataGridView(DataGridView2)
            ' Reached only when nothing threw above, so after a failure in the picture load oig
            ' stays 0 and deleting grid rows no longer renumbers them.
            oig = 1
        Catch ex As Exception
            ' Any failure that reaches here is treated as a missing drarador013 and the table is
            ' created. If drarador013 already exists, the CREATE fails and shows R1006. Errors in the
            ' term and note loads are caught by their own Try blocks and never reach here.
            insert_table_tt("drarador013")
        End Try

    End Sub
    Private Function insert_command(ByVal table_name As String, ByVal values() As String) As SqlCommand
        ' The table name is joined into the SQL text because identifiers cannot be parameters;
        ' only the values are passed as parameters.
        Dim qu As String = "insert into " & table_name & " values ( "
        ' The command is bound to oCmd.Connection, so the caller must give oCmd its new connection
        ' before calling and open it before executing; nothing is opened here.
        Dim cmd As New SqlCommand("", oCmd.Connection)
        For p = 0 To values.Length - 1
            If p > 0 Then qu = qu & ","
            qu = qu & "@t" & (p + 1)
            cmd.Parameters.AddWithValue("@t" & (p + 1), If(values(p), ""))
        Next
        cmd.CommandText = qu & ")"
        Return cmd
    End Function
    ''' <summary>
    ''' Inserts one drarador013 row from 50 positional values matching taa01..taa50. Errors are
    ''' shown as R1010 and swallowed, so a save loop moves on to the next grid row after a failed
    ''' insert.
    ''' </summary>
    Sub insert_record_drarador013(ByVal table_name As String, t1 As String, t2 As String, t3 As String, t4 As String, t5 As String, t6 As String, t7 As String, t8 As String, t9 As String, t10 As String, t11 As String, t12 As String, t13 As String, t14 As String, t15 As String, t16 As String, t17 As String, t18 As String,
                    t19 As String, t20 As String, t21 As String, t22 As String, t23 As String, t24 As String, t25 As String, t26 As String, t27 As String, t28 As String, t29 As String, t30 As String, t31 As String, t32 As String, t33 As String, t34 As String, t35 As String, t36 As String, t37 As String, t38 As String,
                     t39 As String, t40 As String, t41 As String, t42 As String, t43 As String, t44 As String, t45 As String, t46 As String, t47 As String, t48 As String, t49 As String, t50 As String)
        ' oCmd gets its connection before insert_command runs, because that function binds the new
        ' command to oCmd.Connection.
        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSUD)
        Dim values() As String = {t1, t2, t3, t4, t5, t6, t7, t8, t9, t10,
                                  t11, t12, t13, t14, t15, t16, t17, t18, t19, t20,
                                  t21, t22, t23, t24, t25, t26, t27, t28, t29, t30,
                                  t31, t32, t33, t34, t35, t36, t37, t38, t39, t40,
                                  t41, t42, t43, t44, t45, t46, t47, t48, t49, t50}
        Dim cmd As SqlCommand = insert_command(table_name, values)
        Try
            oCmd.Connection.Open()
            cmd.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - R1010")
        Finally
            ' Each row opens and closes its own connection, and Finally closes it whether or not
            ' the insert succeeded.
            oCmd.Connection.Close()
        End Try

    End Sub
    ''' <summary>
    ''' Renumbers DataGridView1 after rows are deleted so the numbers stay 1..n. For example, with
    ''' texts A, B, C numbered 1, 2, 3, removing B leaves cr11 = 1 and the remaining rows get 1 and
    ''' 2.
    ''' </summary>
    Private Sub DataGridView1_RowsRemoved(sender As Object, e As DataGridViewRowsRemovedEventArgs) Handles DataGridView1.RowsRemoved
        If oig = 1 Then
            Try
                r1_mi = 0
                lap_datagridveiw1()
                ' Only the leading rows with text are renumbered: lap_datagridveiw1 stops at the
                ' first row whose column 1 is empty, so rows after a blank one keep their old
                ' numbers, and with cr11 = -1 the loop does nothing.
                For r1_mi_mi = 0 To cr11
                    r1_mi = r1_mi + 1
                    DataGridView1.Item(0, r1_mi_mi).Value = r1_mi
                Next
                ' Removing a row shifts the rows below it, so the shading is reapplied to keep it
                ' alternating.
                coloring_rows_DataGridView(DataGridView1)
            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - R1011")
            End Try
        End If
    End Sub
    ''' <summary>
    ''' Same renumbering for DataGridView2, using cr12 and r1_mii and reporting R1020.
    ''' </summary>
    Private Sub DataGridView2_RowsRemoved(sender As Object, e As DataGridViewRowsRemovedEventArgs) Handles DataGridView2.RowsRemoved
        If oig = 1 Then
            Try
                r1_mii = 0
                lap_datagridveiw2()
                For r1_mi_mi = 0 To cr12
                    r1_mii = r1_mii + 1
                    DataGridView2.Item(0, r1_mi_mi).Value = r1_mii
                Next
                coloring_rows_DataGridView(DataGridView2)
            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - R1020")
            End Try
        End If
    End Sub
    ''' <summary>
    ''' Suppresses the grid's exception only when the context equals Formatting combined with
    ''' PreferredSize. e.Context is a flags value compared for equality, so any other context,
    ''' including Formatting alone, still raises the error.
    ''' </summary>
    Private Sub DataGridView1_DataError(sender As Object, e As DataGridViewDataErrorEventArgs) Handles DataGridView1.DataError
        If (e.Context = (DataGridViewDataErrorContexts.Formatting Or DataGridViewDataErrorContexts.PreferredSize)) Then
            e.ThrowException = False
        End If
    End Sub
    ''' <summary>
    ''' Same rule for DataGridView2.
    ''' </summary>
    Private Sub DataGridView2_DataError(sender As Object, e As DataGridViewDataErrorEventArgs) Handles DataGridView2.DataError
        If (e.Context = (DataGridViewDataErrorContexts.Formatting Or DataGridViewDataErrorContexts.PreferredSize)) Then
            e.ThrowException = False
        End If
    End Sub
    ''' <summary>
    ''' Creates drarador013 with an identity key and taa01..taa50 as varchar(700). taa01..taa03,
    ''' taa23..taa33 and taa36..taa40 are NOT NULL, which is why insert_command replaces Nothing
    ''' with "". A value longer than 700 characters fails its insert.
    ''' </summary>
    Sub insert_table_tt(ByVal table_name As String)
        ' cmd is built on the same new connection, so opening oCmd.Connection opens the one cmd
        ' runs on, and Finally closes it.
        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSUD)
        Dim cmd As New SqlCommand("", oCmd.Connection)
        Try
            oCmd.Connection.Open()
            ' serial is an identity key, so inserts through insert_command supply only the 50 taa
            ' columns.
            cmd.CommandText = "create table " & table_name & "(serial int not null Identity (1,1) primary key, taa01 varchar (700) not null,taa02 varchar (700) not null,taa03 varchar (700) not null,taa04 varchar (700),taa05 varchar (700),taa06 varchar (700),taa07 varchar (700),taa08 varchar (700),taa09 varchar (700),taa10 varchar (700)," _
                                                  & "taa11 varchar (700),taa12 varchar (700),taa13 varchar (700),taa14 varchar (700),taa15 varchar (700),taa16 varchar (700),taa17 varchar (700),taa18 varchar (700),taa19 varchar (700),taa20 varchar (700)," _
                                                  & "taa21 varchar (700),taa22 varchar (700),taa23 varchar (700) not null,taa24 varchar (700) not null,taa25 varchar (700) not null ,taa26 varchar (700) not null,taa27 varchar (700) not null ,taa28 varchar (700) not null," _
                                                  & "taa29 varchar (700) not null,taa30 varchar (700) not null,taa31 varchar (700) not null,taa32 varchar (700) not null ,taa33 varchar (700) not null ,taa34 varchar (700),taa35 varchar (700),taa36 varchar (700) not null ," _
                                                  & "taa37 varchar (700) not null,taa38 varchar (700) not null ,taa39 varchar (700) not null ,taa40 varchar (700) not null ,taa41 varchar (700),taa42 varchar (700) , taa43 varchar (700),taa44 varchar (700)," _
                                                  & "taa45 varchar (700),taa46 varchar (700),taa47 varchar (700),taa48 varchar (700),taa49 varchar (700),taa50 varchar (700))"
            cmd.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - R1006")
        Finally
            oCmd.Connection.Close()
        End Try

    End Sub
    ''' <summary>
    ''' Saves the picture and both lists after the user confirms. Each list is replaced as a whole:
    ''' its stored rows for the current mt_abd are deleted and the grid rows are inserted again with
    ''' the numbers shown in column 0.
    ''' </summary>
    Private Sub ToolStripButton2_Click(sender As Object, e As EventArgs) Handles ToolStripButton2.Click

        If MessageBox.Show("هل تريد حفظ الشروط  بالتأكيد", "تنبيه", MessageBoxButtons.OKCancel, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign) = DialogResult.OK Then
            ' Commits any cell still being edited so its text is in the grid values read below and
            ' counted by lap_datagridveiw1 and lap_datagridveiw2.
            DataGridView1.EndEdit()
            DataGridView2.EndEdit()

            ' The picture is saved first in its own Try, so a failure there does not stop the
            ' lists from being saved.
            Try
                mat_name = "رأس"
                pr_photo1()
            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - R1007")
            End Try
            ' The select only tests whether any terms are stored for this mt_abd; when kk3 >= 0
            ' all of them are deleted by their taa09 and taa03 values.
            Try
                mat_name1 = "شروط"
                strSQL3 = "select * from drarador013 where taa09 = @taa09 and taa03 = @taa03"
                data_adapter3 = New SqlDataAdapter(strSQL3, CSUD)
                data_adapter3.SelectCommand.Parameters.AddWithValue("@taa09", mat_name1)
                data_adapter3.SelectCommand.Parameters.AddWithValue("@taa03", CStr(mt_abd))
                data_set3 = New DataSet
                data_adapter3.Fill(data_set3)
                kk3 = data_set3.Tables(0).Rows.Count - 1
                If kk3 >= 0 Then
                    ' The delete and each insert run on their own connections and commit at once,
                    ' so if an insert fails the old rows are already gone and only the rows
                    ' inserted before it remain.
                    delet_record10("drarador013", "taa09", mat_name1, "taa03", mt_abd)
                End If

                ' cr11 is refreshed here so the insert loop covers rows 0..cr11, the leading rows
                ' with text; a blank row and every row after it are not saved.
                lap_datagridveiw1()

                For r1 = 0 To cr11
                    ' t1 and t2 get the grid's number and text, t3 gets mt_abd, t9 the list's
                    ' name, and the other 46 positions get ""; grid values that are Nothing become
                    ' "" in insert_command.
                    insert_record_drarador013("drarador013", DataGridView1.Item(0, r1).Value, DataGridView1.Item(1, r1).Value, mt_abd, "", "", "", "", "", mat_name1,
                                              "", "", "", "", "", "", "", "", "", "",
                                              "", "", "", "", "", "", "", "", "", "",
                                              "", "", "", "", "", "", "", "", "", "",
                                              "", "", "", "", "", "", "", "", "", "",
                                              "")
                Next
            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - R1012")
            End Try
            ' The notes list goes through the same steps with mat_name2, DataGridView2 and cr12,
            ' reporting R1014.
            Try
                mat_name2 = "ملاحظات"
                strSQL3 = "select * from drarador013 where taa09 = @taa09 and taa03 = @taa03"
                data_adapter3 = New SqlDataAdapter(strSQL3, CSUD)
                data_adapter3.SelectCommand.Parameters.AddWithValue("@taa09", mat_name2)
                data_adapter3.SelectCommand.Parameters.AddWithValue("@taa03", CStr(mt_abd))
                data_set3 = New DataSet
                data_adapter3.Fill(data_set3)
                kk3 = data_set3.Tables(0).Rows.Count - 1
                If kk3 >= 0 Then
                    delet_record10("drarador013", "taa09", mat_name2, "taa03", mt_abd)
                End If

                lap_datagridveiw2()

                For r1 = 0 To cr12
                    insert_record_drarador013("drarador013", DataGridView2.Item(0, r1).Value, DataGridView2.Item(1, r1).Value, mt_abd, "", "", "", "", "", mat_name2,
                                              "", "", "", "", "", "", "", "", "", "",
                                              "", "", "", "", "", "", "", "", "", "",
                                              "", "", "", "", "", "", "", "", "", "",
                                              "", "", "", "", "", "", "", "", "", "",
                                              "")
                Next
            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - R1014")
            End Try

            ' Shown after both lists are processed even if a step reported an error, because each
            ' step catches and reports its own errors.
            MsgBox("تم الحفظ بنجاح", MsgBoxStyle.OkOnly, "Drarador05")
        End If

    End Sub
    Sub delet_record10(ByVal table_name As String, t1 As String, t2 As String, t3 As String, t4 As String)
        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSUD)
        Dim qu As String = "delete from " & table_name & " where " & t1 & " = @v1 and  " & t3 & " = @v2"
        Dim cmd As New SqlCommand(qu, oCmd.Connection)
        cmd.Parameters.AddWithValue("@v1", If(t2, ""))
        cmd.Parameters.AddWithValue("@v2", If(t4, ""))
        Try
            oCmd.Connection.Open()
            cmd.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - R1018")
        Finally
            oCmd.Connection.Close()
        End Try

    End Sub
    ''' <summary>
    ''' Sets cr11 to the index of the last row, counting from the top, before the first row whose
    ''' column 1 is empty. For texts "a", "b", "" it ends at 1; with an empty first row it stays -1.
    ''' </summary>
    Sub lap_datagridveiw1()
        Try
            cr11 = -1
            ' The bound only stands for no limit: once b111 passes the last row, Rows(b111)
            ' raises, and the empty Catch ends the scan with cr11 as counted so far.
            For b111 = 0 To 10000000
                Dim idCode11 As String = DataGridView1.Rows(b111).Cells(1).Value
                ' A cell with no value gives Nothing, which VB compares equal to "", so the grid's
                ' empty new row also ends the scan.
                If idCode11 = "" Then Exit For
                cr11 = cr11 + 1
            Next
        Catch ex As Exception
        End Try

    End Sub
    ''' <summary>
    ''' Same count for DataGridView2, stored in cr12.
    ''' </summary>
    Sub lap_datagridveiw2()
        Try
            cr12 = -1
            For b112 = 0 To 10000000
                Dim idCode12 As String = DataGridView2.Rows(b112).Cells(1).Value
                If idCode12 = "" Then Exit For
                cr12 = cr12 + 1
            Next
        Catch ex As Exception
        End Try

    End Sub
    ''' <summary>
    ''' With exactly one drarador_ph row for mat_name, the photo is updated. Otherwise a new row is
    ''' inserted, so several matching rows lead to yet another row. When pi8 is Nothing or "", the
    ''' If fails and nothing is written, because VB compares Nothing equal to "".
    ''' </summary>
    Sub pr_photo1()

        Try

            ' This reuses data_adapter3, data_set3 and kk3, which the list code also uses, to
            ' count the drarador_ph rows stored under mat_name.
            query3 = "select * from drarador_ph where txt = @txt"
            data_adapter3 = New SqlDataAdapter(query3, CSUD)
            data_adapter3.SelectCommand.Parameters.AddWithValue("@txt", mat_name)
            data_set3 = New DataSet
            data_adapter3.Fill(data_set3)
            kk3 = data_set3.Tables(0).Rows.Count - 1
            If kk3 = 0 Then

                If pi8 <> Nothing Then

                    Dim sql As New SqlConnection(CSUD)
                    ' The command is created before the Select; the Case Else branch adds @photo
                    ' to it, and @txt is added after the Select.
                    Dim cmd As New SqlCommand("Update drarador_ph set [photo] = @photo Where [txt]=@txt", sql)

                    Select Case pi8
                        Case ""
                            cmd = New SqlCommand("Update drarador_ph set [photo] = @photo Where [txt]=@txt", sql)
                        Case Else
                            ' The whole file is read into memory; the array is declared with upper
                            ' bound Length - 1, which gives exactly Length bytes.
                            Dim photoImage As New IO.FileStream(pi8, IO.FileMode.Open, IO.FileAccess.Read)
                            Dim photobyte(photoImage.Length - 1) As Byte
                            photoImage.Read(photobyte, 0, photobyte.Length)
                            photoImage.Close()

                            ' The parameter is typed VarBinary, sized to the file's length and
                            ' given the bytes read, so the file is stored exactly as it is on disk
                            ' rather than re-encoded.
                            Dim myParametr As New SqlParameter("@photo", SqlDbType.VarBinary, photobyte.Length, ParameterDirection.Input, False, 0, 0, Nothing, DataRowVersion.Current, photobyte)
                            cmd.Parameters.Add(myParametr)

                    End Select
                    cmd.Parameters.AddWithValue("@txt", mat_name)
                    Try
                        sql.Open()
                        cmd.ExecuteNonQuery()
                    Finally
                        sql.Close()
                    End Try
                End If
            Else
                ' With no row or several rows for mat_name, the picture is inserted as a new
                ' drarador_ph row under txt = mat_name.
                If pi8 <> Nothing Then

                    Dim sql As New SqlConnection(CSUD)
                    Dim cmd As New SqlCommand("INSERT INTO drarador_ph (photo,txt) VALUES (@photo,@txt)", sql)

                    Select Case pi8
                        Case ""
                            cmd = New SqlCommand("INSERT INTO drarador_ph (photo,txt) VALUES (@photo,@txt)", sql)
                        Case Else
                            Dim photoImage As New IO.FileStream(pi8, IO.FileMode.Open, IO.FileAccess.Read)
                            Dim photobyte(photoImage.Length - 1) As Byte
                            photoImage.Read(photobyte, 0, photobyte.Length)
                            photoImage.Close()

                            Dim myParametr As New SqlParameter("@photo", SqlDbType.VarBinary, photobyte.Length, ParameterDirection.Input, False, 0, 0, Nothing, DataRowVersion.Current, photobyte)
                            cmd.Parameters.Add(myParametr)
                    End Select
                    cmd.Parameters.AddWithValue("@txt", mat_name)
                    Try
                        sql.Open()
                        cmd.ExecuteNonQuery()
                    Finally
                        sql.Close()
                    End Try
                End If
            End If

        Catch ex As Exception
            ' Errors from reading the file or from either command are shown as R1009, and the
            ' calling save carries on.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - R1009")
        End Try

    End Sub
    ''' <summary>
    ''' Overwrites taa01..taa08 on every drarador013 row whose taa09 equals t9, whatever its taa03;
    ''' Nothing values are written as "" and errors show as R1008.
    ''' </summary>
    Sub update_record_drarador013(ByVal table_name As String, t1 As String, t2 As String, t3 As String, t4 As String, t5 As String, t6 As String, t7 As String, t8 As String, t9 As String)
        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSUD)
        Dim qu As String = "update " & table_name & " set taa01 = @t1, taa02 = @t2, taa03 = @t3,taa04 = @t4,taa05 = @t5,taa06 = @t6,taa07 = @t7,taa08 = @t8 where taa09 = @t9"
        Dim cmd As New SqlCommand(qu, oCmd.Connection)
        cmd.Parameters.AddWithValue("@t1", If(t1, ""))
        cmd.Parameters.AddWithValue("@t2", If(t2, ""))
        cmd.Parameters.AddWithValue("@t3", If(t3, ""))
        cmd.Parameters.AddWithValue("@t4", If(t4, ""))
        cmd.Parameters.AddWithValue("@t5", If(t5, ""))
        cmd.Parameters.AddWithValue("@t6", If(t6, ""))
        cmd.Parameters.AddWithValue("@t7", If(t7, ""))
        cmd.Parameters.AddWithValue("@t8", If(t8, ""))
        cmd.Parameters.AddWithValue("@t9", If(t9, ""))
        Try
            oCmd.Connection.Open()
            cmd.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - R1008")
        Finally
            oCmd.Connection.Close()
        End Try

    End Sub
    ''' <summary>
    ''' Replaces the chosen picture with a file beside the executable; the picture box is cleared at
    ''' once.
    ''' </summary>
    Private Sub Label18_Click(sender As Object, e As EventArgs) Handles Label18.Click
        PictureBox8.Image = Nothing
        pi8 = Reflection.Assembly.GetExecutingAssembly.Location
        ' Assumes the executable's file name is 9 characters. For example, "C:\App\abcde.exe"
        ' becomes "C:\App\" followed by "wph.jpg". The file is written to drarador_ph only on the
        ' next save.
        pi8 = pi8.Substring(0, pi8.Length - 9)
        pi8 = pi8 + "wph.jpg"
    End Sub
    ''' <summary>
    ''' Lets the user pick an image, shows it at once and keeps its path in pi8 for the next save.
    ''' </summary>
    Private Sub PictureBox8_DoubleClick(sender As Object, e As EventArgs) Handles PictureBox8.DoubleClick
        OpenFileDialog3.InitialDirectory = "c:"
        OpenFileDialog3.FileName = ""
        OpenFileDialog3.Filter = "Image Files (JPEG,GIF,BMP,PNG)|*.jpg;*.jpeg;*.gif;*.bmp;*.png"
        OpenFileDialog3.FilterIndex = 2
        If OpenFileDialog3.ShowDialog() = DialogResult.OK Then
            pi8 = OpenFileDialog3.FileName
            ' Image.FromFile keeps the file open while the image is in use, so the chosen file
            ' stays locked as long as it is shown.
            PictureBox8.Image = System.Drawing.Image.FromFile(OpenFileDialog3.FileName)

            ' Label18, which switches to the file beside the executable, is enabled only once a
            ' file path is set.
            If pi8 <> "" Then
                Label18.Enabled = True
            Else
                Label18.Enabled = False
            End If

        End If
    End Sub

    ''' <summary>
    ''' Shades rows alternately Lavender and Ivory from the top, counting every row in dgv.Rows
    ''' including the grid's empty new row. For four rows the colours are Lavender, Ivory, Lavender,
    ''' Ivory; xooo carries the colour state of the previous row.
    ''' </summary>
    Sub coloring_rows_DataGridView(dgv As DataGridView)

        Try
            Dim xooo As Integer
            For i = 0 To dgv.Rows.Count - 1

                If i = 0 Then
                    dgv.Rows(i).DefaultCellStyle.BackColor = Color.Lavender
                    xooo = 1
                Else
                    If xooo = 1 Then
                        dgv.Rows(i).DefaultCellStyle.BackColor = Color.Ivory
                        xooo = 0
                    Else
                        dgv.Rows(i).DefaultCellStyle.BackColor = Color.Lavender
                        xooo = 1
                    End If
                End If
            Next
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - R1017")
        End Try
    End Sub
    ''' <summary>
    ''' After any cell edit, gives the last filled row the number cr11 + 1. Only that row is
    ''' numbered, so a number typed in column 0 of another row is kept. If the first row has no
    ''' text, cr11 is -1, Item(0, -1) raises and R1011 is shown.
    ''' </summary>
    Private Sub DataGridView1_CellEndEdit(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridView1.CellEndEdit
        Try

            lap_datagridveiw1()
            r1_mi = cr11 + 1
            DataGridView1.Item(0, cr11).Value = r1_mi

            coloring_rows_DataGridView(DataGridView1)

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - R1011")
        End Try
    End Sub
    ''' <summary>
    ''' Same numbering for DataGridView2, reporting R1013.
    ''' </summary>
    Private Sub DataGridView2_CellEndEdit(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridView2.CellEndEdit
        Try

            lap_datagridveiw2()
            r1_mii = cr12 + 1
            DataGridView2.Item(0, cr12).Value = r1_mii
            coloring_rows_DataGridView(DataGridView2)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - R1013")
        End Try
    End Sub
    Sub delet_record3(ByVal table_name As String, t1 As String, t2 As String)
        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSUD)
        Try
            oCmd.Connection.Open()
            Dim qu As String = "delete from " & table_name & " where " & t1 & " = @v1"
            Dim cmd As New SqlCommand(qu, oCmd.Connection)
            cmd.Parameters.AddWithValue("@v1", If(t2, ""))
            cmd.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4592")
        Finally
            oCmd.Connection.Close()
        End Try

    End Sub

    ''' <summary>
    ''' Pushes the saved terms onto existing contracts after two confirmations. The wait cursor is
    ''' set before the prompts and restored in Finally, so it returns to normal on every path,
    ''' including cancellation and errors.
    ''' </summary>
    Private Sub ToolStripButton1_Click(sender As Object, e As EventArgs) Handles ToolStripButton1.Click
        Try
            Me.Cursor = Cursors.WaitCursor
            If MessageBox.Show("هل تريد تعديل شروط جميع العقود السابقة بالتأكيد", "تنبيه", MessageBoxButtons.OKCancel, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign) = DialogResult.OK Then

                If MessageBox.Show("انتبه تعديل شروط العقود السابقة سيقوم بحذف شروط العقود السابقة واستبدالها بالشروط الجديدة لجميع العقود المدخلة هل انت متاكد", "تنبيه", MessageBoxButtons.OKCancel, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign) = DialogResult.OK Then


                    ' Only the rent contracts' terms (mt_abd = 2, as Form144 opens this screen) are
                    ' pushed onto the contracts. For any other value, both confirmations pass and
                    ' nothing changes.
                    If mt_abd = 2 Then

                        mat_name1 = "شروط"
                        ' Removes every drarador012 row whose taa28 is "شروط", across all contracts
                        ' and whatever their taa88. The terms are then rebuilt only for rows with
                        ' taa88 = '1', the rent contracts Form144 saves.
                        delet_record3("drarador012", "taa28", mat_name1)



                        ' The delete at 838 runs first so that this select returns no term rows.
                        ' Term rows are written below with taa88 = 0, so they never match taa88 = '1'.
                        strSQL3 = "select * from drarador012 where taa88 ='1' order by taa01 "
                        ' data_set3 now holds every contract row ordered by taa01, and the loop
                        ' below inserts the terms once for each of them.
                        data_adapter3 = New SqlDataAdapter(strSQL3, CSUD)
                        data_set3 = New DataSet
                        data_adapter3.Fill(data_set3)
                        kk3 = data_set3.Tables(0).Rows.Count - 1
                        ' For N contracts and M saved terms this runs N term queries and N x M
                        ' inserts, each insert on its own connection.
                        For i = 0 To kk3
                            data_row3 = data_set3.Tables(0).Rows(i)


                            ' Copies the saved drarador013 terms, not the grid, so edits not yet
                            ' saved with ToolStripButton2 are not applied. The query returns the
                            ' same rows for every contract.
                            strSQL4 = "select * from drarador013 where taa09 = @taa09 and taa03 = @taa03   "
                            data_adapter4 = New SqlDataAdapter(strSQL4, CSUD)
                            data_adapter4.SelectCommand.Parameters.AddWithValue("@taa09", mat_name1)
                            data_adapter4.SelectCommand.Parameters.AddWithValue("@taa03", CStr(mt_abd))
                            data_set4 = New DataSet
                            data_adapter4.Fill(data_set4)
                            kk4 = data_set4.Tables(0).Rows.Count - 1
                            For j = 0 To kk4
                                data_row4 = data_set4.Tables(0).Rows(j)

                                ' Values go in by position and must follow drarador012's column
                                ' order. Here t1 is the contract's taa01, t23 and t24 are the term
                                ' number and text, t28 is "شروط" (which the delete at 838
                                ' matches), and t88 is 0.
                                insert_record_drarador012("drarador012", data_row3.Item("taa01"),
                                                       "", "", "", "", "", "", "", "", "", "",
                                                       "", "", "", "", "", "", "", "", "", "",
                                                       "",
                                                       data_row4.Item("taa01"), data_row4.Item("taa02"), "", "", "", "شروط",
                                                       "", "", "", "", "", "", "", "", "", "",
                                                       "", "", "", "", "", "", "", "", "", "",
                                                       "", "", "", "", "", "", "", "", "", "",
                                                       "", "", "", "", "", "", "", "", "", "",
                                                       "", "", "", "", "", "", "", "", "", "",
                                                       "", "", "", "", "", "", "", "", "",
                                                       0,
                                                       "", "", "", "", "", "", "", "", "", "",
                                                       "", "", "", "", "", "", "", "", "", "",
                                                       "", "", "", "", "", "", "", "", "", "",
                                                       "", "", "", "", "", "", "", "", "", "",
                                                       "", "", "", "", "", "", "", "", "", "",
                                                       "", "")
                            Next


                        Next



                    End If


                End If

            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4590")
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub
    ''' <summary>
    ''' Inserts one drarador012 row from 140 positional values. With no column list the insert
    ''' succeeds only when drarador012 has exactly 140 columns to fill, identity columns aside, in
    ''' the order the caller used. Errors show as A4591 and are swallowed, so the copy loop
    ''' continues.
    ''' </summary>
    Sub insert_record_drarador012(ByVal table_name As String, t1 As String, t2 As String, t3 As String, t4 As String, t5 As String, t6 As String, t7 As String, t8 As String, t9 As String, t10 As String,
                                  t11 As String, t12 As String, t13 As String, t14 As String, t15 As String, t16 As String, t17 As String, t18 As String, t19 As String, t20 As String, t21 As String,
                                  t22 As String, t23 As String, t24 As String, t25 As String, t26 As String, t27 As String, t28 As String, t29 As String, t30 As String, t31 As String, t32 As String,
                                  t33 As String, t34 As String, t35 As String, t36 As String, t37 As String, t38 As String, t39 As String, t40 As String, t41 As String, t42 As String, t43 As String,
                                  t44 As String, t45 As String, t46 As String, t47 As String, t48 As String, t49 As String, t50 As String, t51 As String, t52 As String, t53 As String, t54 As String,
                                  t55 As String, t56 As String, t57 As String, t58 As String, t59 As String, t60 As String, t61 As String, t62 As String, t63 As String, t64 As String, t65 As String,
                                  t66 As String, t67 As String, t68 As String, t69 As String, t70 As String, t71 As String, t72 As String, t73 As String, t74 As String, t75 As String, t76 As String,
                                  t77 As String, t78 As String, t79 As String, t80 As String, t81 As String, t82 As String, t83 As String, t84 As String, t85 As String, t86 As String, t87 As String,
                                  t88 As String, t89 As String, t90 As String, t91 As String, t92 As String, t93 As String, t94 As String, t95 As String, t96 As String, t97 As String, t98 As String,
                                  t99 As String, t100 As String, t101 As String, t102 As String, t103 As String, t104 As String, t105 As String, t106 As String, t107 As String, t108 As String, t109 As String,
                                  t110 As String, t111 As String, t112 As String, t113 As String, t114 As String, t115 As String, t116 As String, t117 As String, t118 As String, t119 As String,
                                  t120 As String, t121 As String, t122 As String, t123 As String, t124 As String, t125 As String, t126 As String, t127 As String, t128 As String, t129 As String, t130 As String,
                                  t131 As String, t132 As String, t133 As String, t134 As String, t135 As String, t136 As String, t137 As String, t138 As String, t139 As String, t140 As String)
        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSUD)
        Dim values() As String = {t1, t2, t3, t4, t5, t6, t7, t8, t9, t10,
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
                                  t131, t132, t133, t134, t135, t136, t137, t138, t139, t140}
        ' oCmd was given its new connection just above, and insert_command binds the command to
        ' it.
        Dim cmd As SqlCommand = insert_command(table_name, values)
        Try
            oCmd.Connection.Open()
            cmd.ExecuteNonQuery()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4591")
        Finally

            oCmd.Connection.Close()

        End Try
    End Sub
End Class
