' Creates, alters and renames SQL Server tables and a database, and runs data repair passes that
' relabel rows in bond1, per-account tables, history, daily and mklfa. Most methods first replace
' the module-level oCmd with a fresh SqlConnection, on CSUD in most cases and on CSMD in
' rename_database. The two rename_table methods instead reuse whatever connection oCmd already
' holds, so some other method must have set oCmd first. The repair passes fill a DataSet through
' SqlDataAdapter, walk it by row index and pass each row's serial key to the update_record
' helpers. Depending on the method, a failure is shown in a message box, silently swallowed, or
' shown only when tahdith_new is False.
Imports System.Data.SqlClient
Module Module3

    Dim name1 As String
    ''' <summary>
    ''' The adapters, rows and kk counters are module-level and shared, so a repair pass overwrites
    ''' whatever an earlier pass left in them.
    ''' </summary>
    Dim data_adapter2 As SqlDataAdapter
    Dim data_adapter1 As SqlDataAdapter
    Dim data_row2 As DataRow
    Dim data_row1 As DataRow
    ''' <summary>
    ''' Each kk holds Rows.Count - 1, the last valid row index. It is -1 for an empty result, so a
    ''' loop of the form "For r = 0 To kk" does not run at all.
    ''' </summary>
    Dim kk2, kk1 As Integer
    Dim strSQL2 As String
    ''' <summary>
    ''' Shared command whose Connection is replaced by most methods here. rename_table and
    ''' rename_table1 use the connection left behind by the last such call, which may be a CSMD
    ''' connection if rename_database ran last.
    ''' </summary>
    Dim oCmd As SqlCommand

    ''' <summary>
    ''' Creates a table with an identity primary key named serial, followed by taa01 to taa50. taa01
    ''' and taa02 are int and the rest are varchar(1200), with taa03, taa23 to taa33 and taa36 to
    ''' taa40 declared not null. Errors are shown in a message box rather than rethrown.
    ''' </summary>
    Sub insert_table2331(ByVal table_name As String) '' create table ---32

        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSUD)
        ' The DDL runs on oCmd5, which shares oCmd's connection, so opening and closing
        ' oCmd.Connection controls both commands.
        Dim oCmd5 = New SqlCommand("", oCmd.Connection)
        Try
            oCmd.Connection.Open()
            oCmd5.CommandText = "create table " & table_name & "(serial int not null Identity (1,1) primary key, taa01 int,taa02 int,taa03 varchar (1200) not null,taa04 varchar (1200),taa05 varchar (1200),taa06 varchar (1200),taa07 varchar (1200),taa08 varchar (1200),taa09 varchar (1200),taa10 varchar (1200),taa11 varchar (1200),taa12 varchar (1200),taa13 varchar (1200),taa14 varchar (1200),taa15 varchar (1200),taa16 varchar (1200),taa17 varchar (1200),taa18 varchar (1200),taa19 varchar (1200),taa20 varchar (1200),taa21 varchar (1200),taa22 varchar (1200),taa23 varchar (1200) not null,taa24 varchar (1200) not null,taa25 varchar (1200) not null ,taa26 varchar (1200) not null,taa27 varchar (1200) not null ,taa28 varchar (1200) not null,taa29 varchar (1200) not null,taa30 varchar (1200) not null,taa31 varchar (1200) not null,taa32 varchar (1200) not null ,taa33 varchar (1200) not null ,taa34 varchar (1200),taa35 varchar (1200),taa36 varchar (1200) not null ,taa37 varchar (1200) not null,taa38 varchar (1200) not null ,taa39 varchar (1200) not null ,taa40 varchar (1200) not null ,taa41 varchar (1200),taa42 varchar (1200) , taa43 varchar (1200),taa44 varchar (1200),taa45 varchar (1200),taa46 varchar (1200),taa47 varchar (1200),taa48 varchar (1200),taa49 varchar (1200),taa50 varchar (1200))"
            oCmd5.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "DorroRio - R1250")
        Finally
            ' Closing in Finally releases the connection even when the CREATE fails, for example
            ' because the table already exists.
            oCmd.Connection.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Same pattern as insert_table2331, but all columns taa01 to taa15 are varchar(1200), and only
    ''' the first three are not null.
    ''' </summary>
    Sub insert_table026(ByVal table_name As String) '' create table ---R2

        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSUD)
        Dim oCmd5 = New SqlCommand("", oCmd.Connection)
        Try
            oCmd.Connection.Open()
            oCmd5.CommandText = "create table " & table_name & "(serial int not null Identity (1,1) primary key, taa01 varchar (1200) not null,taa02 varchar (1200) not null,taa03 varchar (1200) not null,taa04 varchar (1200),taa05 varchar (1200),taa06 varchar (1200),taa07 varchar (1200),taa08 varchar (1200),taa09 varchar (1200),taa10 varchar (1200),taa11 varchar (1200),taa12 varchar (1200),taa13 varchar (1200),taa14 varchar (1200),taa15 varchar (1200))"
            oCmd5.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "DorroRio - A2948")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Closes oCmd's connection first so that the following Open starts from a closed state.
    ''' Because Open sits outside the Try, an open failure propagates to the caller instead of
    ''' reaching the message box.
    ''' </summary>
    Sub rename_table(ByVal old_table_name As String, ByVal new_table_name As String)

        oCmd.Connection.Close()
        Dim p As New SqlCommand("", oCmd.Connection)
        oCmd.Connection.Open()
        Try
            ' The old and new names are passed to sp_rename as parameters rather than concatenated
            ' into the command text.
            p.CommandText = "exec sp_rename @old_name, @new_name"
            p.Parameters.AddWithValue("@old_name", CStr(old_table_name))
            p.Parameters.AddWithValue("@new_name", CStr(new_table_name))
            p.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "DorroRio - A1674")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Does not open or close any connection, so the caller must already have oCmd.Connection open.
    ''' It reports errors with the same message box code as rename_table.
    ''' </summary>
    Sub rename_table1(ByVal old_table_name As String, ByVal new_table_name As String)

        Dim oconat As New SqlCommand("", oCmd.Connection)
        Try
            oconat.CommandText = "exec sp_rename @old_name, @new_name"
            oconat.Parameters.AddWithValue("@old_name", CStr(old_table_name))
            oconat.Parameters.AddWithValue("@new_name", CStr(new_table_name))
            oconat.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "DorroRio - A1674")
        End Try
    End Sub

    ''' <summary>
    ''' Changes the type of one column with ALTER COLUMN. The statement text is built by plain
    ''' concatenation, so table_name, colm_name and col_type must already be valid T-SQL fragments.
    ''' Any error while executing is swallowed without notice.
    ''' </summary>
    Public Sub ra_table(ByVal table_name As String, ByVal colm_name As String, ByVal col_type As String)

        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSUD)
        Dim com As SqlCommand = New SqlCommand("", oCmd.Connection)

        ' Opening the connection happens outside the Try, so a connection failure reaches the
        ' caller and is not swallowed.
        oCmd.Connection.Open()

        Try
            Dim sqll As String
            sqll = "ALTER TABLE " & table_name & " ALTER COLUMN " & colm_name & " " & col_type & ""
            com.CommandText = sqll
            com.ExecuteNonQuery()
        Catch ex As Exception

        Finally
            oCmd.Connection.Close()

        End Try

    End Sub

    Public Sub rename_database(ByVal Old_name As String, ByVal New_name As String)

        oCmd = New SqlCommand
        ' Connects with CSMD rather than CSUD, and leaves oCmd pointing at that connection
        ' afterwards.
        oCmd.Connection = New SqlConnection(CSMD)
        Dim com As SqlCommand = New SqlCommand("", oCmd.Connection)

        oCmd.Connection.Open()

        Try
            Dim sqll As String

            ' Each name is wrapped in brackets, with any "]" inside it doubled. For example,
            ' Old_name "a]b" becomes [a]]b], so the bracket inside the name cannot end the
            ' identifier early.
            sqll = "ALTER DATABASE [" & Replace(Old_name, "]", "]]") & "] MODIFY NAME = [" & Replace(New_name, "]", "]]") & "]"
            com.CommandText = sqll
            com.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "DorroRio - A4110")
        Finally

            oCmd.Connection.Close()

        End Try

    End Sub

    ''' <summary>
    ''' Three-step relabel, all inside one Try. It labels bond1 rows of the bkind literal and their
    ''' matching rows in account tables, then the history rows with the literal name, then the daily
    ''' rows whose bkind starts with the literal. An exception in any step skips all later steps.
    ''' </summary>
    Sub fixe_table19()   '' sendoq qyd eftetah

        Try
            oCmd = New SqlCommand
            oCmd.Connection = New SqlConnection(CSUD)
            Dim d1, d1b, aa As Integer
            Dim kind1, kind2, kind2a, kind2b, kind2c, bon As String
            strSQL1 = "select * from bond1 where bkind = '" & "افتتاحي" & "' order by bnumber"
            data_adapter1 = New SqlDataAdapter(strSQL1, CSUD)
            data_set1 = New DataSet
            data_adapter1.Fill(data_set1)
            ' Count - 1 gives the last index, so an empty bond1 result leaves the loop with no
            ' iterations.
            kk1 = data_set1.Tables(0).Rows.Count - 1

            For r As Integer = 0 To kk1
                data_row1 = data_set1.Tables(0).Rows(r)
                bon = data_row1.Item("bon2")
                d1 = data_row1.Item("serial")
                kind2 = data_row1.Item("acount")
                Dim sql = d1
                ' Val turns the leading numeric part of bnumber into a number, for example "12"
                ' gives 12. The result is later quoted back into the per-account query.
                aa = Val(data_row1.Item("bnumber"))

                ' Sets bon2 to 0, bon3 to "Bond opening" and bon4 to "k2" on the bond1 row with
                ' this serial.
                update_record21("bond1", "bon2", (0), "bon3", "Bond opening", "bon4", "k2", "serial", sql)


                ' The acount value goes through Modify_table three times in a row, and only the
                ' third result is used as the table name in the next query.
                kind2a = Modify_table(kind2)
                kind2b = Modify_table(kind2a)
                kind2c = Modify_table(kind2b)
                ' Looks for rows in that account table that have the same bkind literal and the
                ' same bnumber as the bond1 row.
                strSQL2 = "select * from " & kind2c & " where bkind = " & "'" & "افتتاحي" & "'" & " and bnumber = " & "'" & aa & "' "
                data_adapter2 = New SqlDataAdapter(strSQL2, CSUD)
                data_set2 = New DataSet
                data_adapter2.Fill(data_set2)
                kk2 = data_set2.Tables(0).Rows.Count - 1
                ' When matches exist, only the last row of the result is updated, at index kk2.
                ' When kk2 is -1, the account table is left untouched.
                If kk2 >= 0 Then
                    data_row2 = data_set2.Tables(0).Rows(kk2)
                    d1b = data_row2.Item("serial")
                    update_record23(kind2c, "acunt6", "Bond opening", "acunt7", "k2", "serial", d1b)
                End If

            Next

            '' histoy
            strSQL1 = "select * from history where name = '" & "سند قيد افتتاحي" & "' order by bar"
            data_adapter1 = New SqlDataAdapter(strSQL1, CSUD)
            data_set1 = New DataSet
            data_adapter1.Fill(data_set1)
            kk1 = data_set1.Tables(0).Rows.Count - 1
            For r As Integer = 0 To kk1
                data_row1 = data_set1.Tables(0).Rows(r)
                d1 = data_row1.Item("serial")
                ' Sets name1 and kind_m, and clears hist01 and hist02, on every history row with
                ' the literal name.
                update_record22("history", "name1", "Bond opening", "kind_m", "k2", "hist01", "", "hist02", "", "serial", d1)
            Next
            '' daily


            kind1 = "افتتاحي"
            ' Uses LIKE with a trailing % so that daily rows whose bkind only starts with kind1
            ' are also matched.
            strSQL1 = "select * from daily where bkind like" & "'" & kind1 & "%" & "'" & " order by orderz"
            data_adapter1 = New SqlDataAdapter(strSQL1, CSUD)
            data_set1 = New DataSet
            data_adapter1.Fill(data_set1)
            kk1 = data_set1.Tables(0).Rows.Count - 1

            For r As Integer = 0 To kk1
                data_row1 = data_set1.Tables(0).Rows(r)
                d1 = data_row1.Item("serial")
                ' Sets daily6 and daily7, and sets daily8 to 0, for each matched daily row.
                update_record21("daily", "daily6", "Bond opening", "daily7", "k2", "daily8", 0, "serial", d1)
            Next
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "DorroRio - A2852")
        End Try
    End Sub

    ''' <summary>
    ''' Renumbers every mklfa row in mklfa2 order. It writes a running counter o into mklfa1, a text
    ''' code into mklfa4, and fixed values into the other listed columns, keyed by serial.
    ''' </summary>
    Sub fixe_mklfa()

        Try
            Dim d1, o As Integer
            Dim v As String
            o = 0
            strSQL1 = "select * from mklfa order by mklfa2"
            data_adapter1 = New SqlDataAdapter(strSQL1, CSUD)
            data_set1 = New DataSet
            data_adapter1.Fill(data_set1)
            kk1 = data_set1.Tables(0).Rows.Count - 1
            For r As Integer = 0 To kk1
                data_row1 = data_set1.Tables(0).Rows(r)
                d1 = data_row1.Item("serial")
                o = o + 1
                ' The code is "00" prepended to o with no fixed width. So o = 1 gives "001", o =
                ' 10 gives "0010" and o = 100 gives "00100".
                v = "00" & o

                update_record24("mklfa", "mklfa1", (o), "mklfa3", (1), "mklfa4", v, "mklfa5", 0, "mklfa7", 1, "mklfa8", 1, "mklfa9", "", "mklfa10", "", "serial", (d1))
            Next

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "DorroRio - A2891")
        End Try
    End Sub

    ''' <summary>
    ''' Same three-step pass as fixe_table19, for a different bkind literal. It writes the "Journal"
    ''' and "k1" labels, keeps a non-empty bon2, and fills daily8 from the bkind text.
    ''' </summary>
    Sub fixe_table18()   '' sendoq qyd

        Try
            oCmd = New SqlCommand
            oCmd.Connection = New SqlConnection(CSUD)
            Dim d1, d1b, aa As Integer
            Dim kind, kind1, kind2, kind2a, kind2b, kind2c, bon As String
            strSQL1 = "select * from bond1 where bkind = '" & "قيد" & "' order by bnumber"
            data_adapter1 = New SqlDataAdapter(strSQL1, CSUD)
            data_set1 = New DataSet
            data_adapter1.Fill(data_set1)
            kk1 = data_set1.Tables(0).Rows.Count - 1

            For r As Integer = 0 To kk1
                data_row1 = data_set1.Tables(0).Rows(r)
                bon = data_row1.Item("bon2")
                d1 = data_row1.Item("serial")
                kind2 = data_row1.Item("acount")
                Dim sql = d1
                aa = Val(data_row1.Item("bnumber"))
                ' An empty bon2 is written as 0, and otherwise the existing bon2 value is written
                ' back unchanged.
                If bon = "" Then
                    update_record21("bond1", "bon2", (0), "bon3", "Journal", "bon4", "k1", "serial", sql)
                Else
                    update_record21("bond1", "bon2", (bon), "bon3", "Journal", "bon4", "k1", "serial", sql)
                End If


                kind2a = Modify_table(kind2)
                kind2b = Modify_table(kind2a)
                kind2c = Modify_table(kind2b)
                strSQL2 = "select * from " & kind2c & " where bkind = " & "'" & "قيد" & "'" & " and bnumber = " & "'" & aa & "' "
                data_adapter2 = New SqlDataAdapter(strSQL2, CSUD)
                data_set2 = New DataSet
                data_adapter2.Fill(data_set2)
                kk2 = data_set2.Tables(0).Rows.Count - 1
                If kk2 >= 0 Then
                    data_row2 = data_set2.Tables(0).Rows(kk2)
                    d1b = data_row2.Item("serial")
                    update_record23(kind2c, "acunt6", "Journal", "acunt7", "k1", "serial", d1b)
                End If

            Next

            'histoy
            strSQL1 = "select * from history where name = '" & "سند قيد" & "' order by bar"
            data_adapter1 = New SqlDataAdapter(strSQL1, CSUD)
            data_set1 = New DataSet
            data_adapter1.Fill(data_set1)
            kk1 = data_set1.Tables(0).Rows.Count - 1
            For r As Integer = 0 To kk1
                data_row1 = data_set1.Tables(0).Rows(r)
                d1 = data_row1.Item("serial")
                update_record22("history", "name1", "Journal", "kind_m", "k1", "hist01", "", "hist02", "", "serial", d1)
            Next
            ''daily
            Dim aa1 As Integer
            kind1 = "قيد"
            strSQL1 = "select * from daily where bkind like" & "'" & kind1 & "%" & "'" & " order by orderz"
            data_adapter1 = New SqlDataAdapter(strSQL1, CSUD)
            data_set1 = New DataSet
            data_adapter1.Fill(data_set1)
            kk1 = data_set1.Tables(0).Rows.Count - 1

            For r As Integer = 0 To kk1
                data_row1 = data_set1.Tables(0).Rows(r)
                d1 = data_row1.Item("serial")
                kind = data_row1.Item("bkind")
                aa1 = kind.Length
                ' The LIKE filter guarantees that each bkind starts with kind1, which is three
                ' characters, so Substring(3, length - 3) drops exactly that prefix. For example,
                ' kind1 & " 7" gives " 7", which is trimmed to "7" before being stored in daily8.
                kind1 = kind.Substring(3, (aa1 - 3))
                update_record21("daily", "daily6", "Journal", "daily7", "k1", "daily8", kind1.Trim, "serial", d1)
            Next

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "DorroRio - A2848")
        End Try
    End Sub

    ''' <summary>
    ''' Adds three varchar(1200) columns in a single ALTER TABLE statement. If any one of them
    ''' cannot be added, for example because it already exists, the whole statement fails and none
    ''' of the three are added.
    ''' </summary>
    Public Sub fixe_table24(ByVal table_name As String, ByVal colm_name1 As String, ByVal colm_name2 As String, ByVal colm_name3 As String)

        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSUD)
        Dim com As SqlCommand = New SqlCommand("", oCmd.Connection)
        ' Here the Open is outside the Try, so a connection failure propagates. In fixe_table25
        ' and fixe_table26 the same failure is caught by the handler instead.
        oCmd.Connection.Open()
        Try
            Dim sqll As String
            sqll = "ALTER TABLE " & table_name & " ADD " & colm_name1 & " varchar (1200)," & colm_name2 & " varchar (1200)," & colm_name3 & " varchar (1200)"
            com.CommandText = sqll
            com.ExecuteNonQuery()
        Catch ex As Exception
            ' The error is shown only when tahdith_new is False. Otherwise the failure is ignored
            ' and the caller carries on.
            If Not tahdith_new Then MsgBox(ex.Message, MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "DorroRio - A3029")

        Finally
            oCmd.Connection.Close()

        End Try

    End Sub

    ''' <summary>
    ''' Adds five varchar(1200) columns in one statement, with the same all-or-nothing behavior and
    ''' tahdith_new-gated reporting as fixe_table24.
    ''' </summary>
    Public Sub fixe_table25(ByVal table_name As String, ByVal colm_name1 As String, ByVal colm_name2 As String, ByVal colm_name3 As String, ByVal colm_name4 As String, ByVal colm_name5 As String)

        Try
            oCmd = New SqlCommand
            oCmd.Connection = New SqlConnection(CSUD)
            Dim com As SqlCommand = New SqlCommand("", oCmd.Connection)
            ' Unlike fixe_table24, the Open here is inside the Try, so a connection failure goes
            ' to the tahdith_new-gated message box.
            oCmd.Connection.Open()

            Dim sqll As String
            sqll = "ALTER TABLE " & table_name & " ADD " & colm_name1 & " varchar (1200)," & colm_name2 & " varchar (1200)," & colm_name3 & " varchar (1200)," & colm_name4 & " varchar (1200)," & colm_name5 & " varchar (1200)"
            com.CommandText = sqll
            com.ExecuteNonQuery()
        Catch ex As Exception
            If Not tahdith_new Then MsgBox(ex.Message, MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "DorroRio - A3030")

        Finally
            oCmd.Connection.Close()

        End Try

    End Sub

    ''' <summary>
    ''' Adds forty varchar(1200) columns in one ALTER TABLE statement. The names are concatenated
    ''' into the statement as they are, so each name must be a valid column identifier.
    ''' </summary>
    Public Sub fixe_table26(ByVal table_name As String, ByVal colm_name1 As String, ByVal colm_name2 As String, ByVal colm_name3 As String, ByVal colm_name4 As String, ByVal colm_name5 As String, ByVal colm_name6 As String, ByVal colm_name7 As String, ByVal colm_name8 As String, ByVal colm_name9 As String, ByVal colm_name10 As String, ByVal colm_name11 As String, ByVal colm_name12 As String, ByVal colm_name13 As String, ByVal colm_name14 As String, ByVal colm_name15 As String, ByVal colm_name16 As String, ByVal colm_name17 As String, ByVal colm_name18 As String, ByVal colm_name19 As String, ByVal colm_name20 As String, ByVal colm_name21 As String, ByVal colm_name22 As String, ByVal colm_name23 As String, ByVal colm_name24 As String, ByVal colm_name25 As String, ByVal colm_name26 As String, ByVal colm_name27 As String, ByVal colm_name28 As String, ByVal colm_name29 As String, ByVal colm_name30 As String, ByVal colm_name31 As String, ByVal colm_name32 As String, ByVal colm_name33 As String, ByVal colm_name34 As String, ByVal colm_name35 As String, ByVal colm_name36 As String, ByVal colm_name37 As String, ByVal colm_name38 As String, ByVal colm_name39 As String, ByVal colm_name40 As String)

        Try
            oCmd = New SqlCommand
            oCmd.Connection = New SqlConnection(CSUD)
            Dim com As SqlCommand = New SqlCommand("", oCmd.Connection)
            oCmd.Connection.Open()
            Dim sqll As String
            ' Every name is followed by " varchar (1200)", and all but the last are followed by a
            ' comma. The statement ends after colm_name40 with no trailing comma.
            sqll = "ALTER TABLE " & table_name & " ADD " & colm_name1 & " varchar (1200)," & colm_name2 & " varchar (1200)," & colm_name3 & " varchar (1200)," & colm_name4 & " varchar (1200)," & colm_name5 & " varchar (1200)," & colm_name6 & " varchar (1200)," & colm_name7 & " varchar (1200)," & colm_name8 & " varchar (1200)," & colm_name9 & " varchar (1200)," & colm_name10 & " varchar (1200)," & colm_name11 & " varchar (1200)," & colm_name12 & " varchar (1200)," & colm_name13 & " varchar (1200)," & colm_name14 & " varchar (1200)," & colm_name15 & " varchar (1200)," & colm_name16 & " varchar (1200)," & colm_name17 & " varchar (1200)," & colm_name18 & " varchar (1200)," & colm_name19 & " varchar (1200)," & colm_name20 & " varchar (1200)," & colm_name21 & " varchar (1200)," & colm_name22 & " varchar (1200)," & colm_name23 & " varchar (1200)," & colm_name24 & " varchar (1200)," & colm_name25 & " varchar (1200)," & colm_name26 & " varchar (1200)," & colm_name27 & " varchar (1200)," & colm_name28 & " varchar (1200)," & colm_name29 & " varchar (1200)," & colm_name30 & " varchar (1200)," & colm_name31 & " varchar (1200)," & colm_name32 & " varchar (1200)," & colm_name33 & " varchar (1200)," & colm_name34 & " varchar (1200)," & colm_name35 & " varchar (1200)," & colm_name36 & " varchar (1200)," & colm_name37 & " varchar (1200)," & colm_name38 & " varchar (1200)," & colm_name39 & " varchar (1200)," & colm_name40 & " varchar (1200)"
            com.CommandText = sqll
            com.ExecuteNonQuery()
        Catch ex As Exception
            If Not tahdith_new Then MsgBox(ex.Message, MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "DorroRio - A3042")

        Finally
            oCmd.Connection.Close()

        End Try

    End Sub

End Module
