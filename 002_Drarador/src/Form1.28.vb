' Builds SQL Server tables with fixed column layouts, drops whole databases, and handles several
' of the form's click events. The table and drop methods share one pattern. A throwaway SqlCommand
' sits in a form field only to hold a new connection, a second command runs the statement on that
' connection, and the connection is closed in Finally. The event handlers cover four things: a
' backup wizard whose step is kept in the shared back_up field, diary entries edited through the
' ott1–ott3 fields, a permission check, and reordering tot_sho rows by swapping their tot4 values.
' The wizard's credential step rewrites the shared CSUD connection string, and the table builders
' and diary queries then use that new value.
Imports System.Data.SqlClient
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Creates a table named by table_name with an identity primary key serial, an int taa01, and
    ''' taa02–taa50 as varchar(1200). Only taa02, taa03, taa23–taa33 and taa36–taa40 are declared
    ''' not null. The name is pasted into the statement as it is, so it must already be a usable SQL
    ''' Server identifier. If the table already exists, the server error is shown in a message box
    ''' and is not rethrown.
    ''' </summary>
    Public Sub insert_table231_1(ByVal table_name As String)
        ' oCmd is a form-level field that is replaced on every call; only its Connection is used,
        ' and it is shared with oCmd88 below.
        oCmd = New SqlCommand
        ' CSUD is the shared connection string, so the table is created in whichever catalog CSUD
        ' names at call time; Label119_Click can repoint it.
        oCmd.Connection = New SqlConnection(CSUD)
        Dim oCmd88 As New SqlCommand("", oCmd.Connection)
        Try
            oCmd.Connection.Open()
            oCmd88.CommandText = "create table " + table_name + "(" + _
                "serial int not null Identity (1,1) primary key, " + _
                "taa01 int," + _
                "taa02 varchar (1200) not null," + _
                "taa03 varchar (1200) not null," + _
                "taa04 varchar (1200)," + _
                "taa05 varchar (1200)," + _
                "taa06 varchar (1200)," + _
                "taa07 varchar (1200)," + _
                "taa08 varchar (1200)," + _
                "taa09 varchar (1200)," + _
                "taa10 varchar (1200)," + _
                "taa11 varchar (1200)," + _
                "taa12 varchar (1200)," + _
                "taa13 varchar (1200)," + _
                "taa14 varchar (1200)," + _
                "taa15 varchar (1200)," + _
                "taa16 varchar (1200)," + _
                "taa17 varchar (1200)," + _
                "taa18 varchar (1200)," + _
                "taa19 varchar (1200)," + _
                "taa20 varchar (1200)," + _
                "taa21 varchar (1200)," + _
                "taa22 varchar (1200)," + _
                "taa23 varchar (1200) not null," + _
                "taa24 varchar (1200) not null," + _
                "taa25 varchar (1200) not null ," + _
                "taa26 varchar (1200) not null," + _
                "taa27 varchar (1200) not null ," + _
                "taa28 varchar (1200) not null," + _
                "taa29 varchar (1200) not null," + _
                "taa30 varchar (1200) not null," + _
                "taa31 varchar (1200) not null," + _
                "taa32 varchar (1200) not null ," + _
                "taa33 varchar (1200) not null ," + _
                "taa34 varchar (1200)," + _
                "taa35 varchar (1200)," + _
                "taa36 varchar (1200) not null ," + _
                "taa37 varchar (1200) not null," + _
                "taa38 varchar (1200) not null ," + _
                "taa39 varchar (1200) not null ," + _
                "taa40 varchar (1200) not null ," + _
                "taa41 varchar (1200)," + _
                "taa42 varchar (1200) , " + _
                "taa43 varchar (1200)," + _
                "taa44 varchar (1200)," + _
                "taa45 varchar (1200)," + _
                "taa46 varchar (1200)," + _
                "taa47 varchar (1200)," + _
                "taa48 varchar (1200)," + _
                "taa49 varchar (1200)," + _
                "taa50 varchar (1200))"
            oCmd88.ExecuteNonQuery()
        Catch ex2 As Exception
            MsgBox(ex2.Message, MsgBoxStyle.Exclamation, "DorroRio - A2320")
        Finally
            ' Runs whether Open or the create statement failed; closing a connection that never
            ' opened does not throw.
            oCmd.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Same pattern as insert_table231_1 but with taa02–taa30, all varchar(1200) and all nullable,
    ''' so only serial is required.
    ''' </summary>
    Public Sub insert_table231_3(ByVal table_name As String)
        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSUD)
        Dim oCmd88 As New SqlCommand("", oCmd.Connection)
        Try
            oCmd.Connection.Open()
            oCmd88.CommandText = "create table " + table_name + "(" + _
                "serial int not null Identity (1,1) primary key, " + _
                "taa01 int," + _
                "taa02 varchar (1200)," + _
                "taa03 varchar (1200)," + _
                "taa04 varchar (1200)," + _
                "taa05 varchar (1200)," + _
                "taa06 varchar (1200)," + _
                "taa07 varchar (1200)," + _
                "taa08 varchar (1200)," + _
                "taa09 varchar (1200)," + _
                "taa10 varchar (1200)," + _
                "taa11 varchar (1200)," + _
                "taa12 varchar (1200)," + _
                "taa13 varchar (1200)," + _
                "taa14 varchar (1200)," + _
                "taa15 varchar (1200)," + _
                "taa16 varchar (1200)," + _
                "taa17 varchar (1200)," + _
                "taa18 varchar (1200)," + _
                "taa19 varchar (1200)," + _
                "taa20 varchar (1200)," + _
                "taa21 varchar (1200)," + _
                "taa22 varchar (1200)," + _
                "taa23 varchar (1200) ," + _
                "taa24 varchar (1200) ," + _
                "taa25 varchar (1200) ," + _
                "taa26 varchar (1200) ," + _
                "taa27 varchar (1200) ," + _
                "taa28 varchar (1200) ," + _
                "taa29 varchar (1200) ," + _
                "taa30 varchar (1200))"
            oCmd88.ExecuteNonQuery()
        Catch ex2 As Exception
            MsgBox(ex2.Message, MsgBoxStyle.Exclamation, "DorroRio - A4079")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Same pattern with taa02–taa20 as nullable varchar(1200).
    ''' </summary>
    Public Sub insert_table231_20(ByVal table_name As String)
        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSUD)
        Dim oCmd88 As New SqlCommand("", oCmd.Connection)
        Try
            oCmd.Connection.Open()
            oCmd88.CommandText = "create table " + table_name + "(" + _
                "serial int not null Identity (1,1) primary key, " + _
                "taa01 int," + _
                "taa02 varchar (1200)," + _
                "taa03 varchar (1200)," + _
                "taa04 varchar (1200)," + _
                "taa05 varchar (1200)," + _
                "taa06 varchar (1200)," + _
                "taa07 varchar (1200)," + _
                "taa08 varchar (1200)," + _
                "taa09 varchar (1200)," + _
                "taa10 varchar (1200)," + _
                "taa11 varchar (1200)," + _
                "taa12 varchar (1200)," + _
                "taa13 varchar (1200)," + _
                "taa14 varchar (1200)," + _
                "taa15 varchar (1200)," + _
                "taa16 varchar (1200)," + _
                "taa17 varchar (1200)," + _
                "taa18 varchar (1200)," + _
                "taa19 varchar (1200)," + _
                "taa20 varchar (1200))"
            oCmd88.ExecuteNonQuery()
        Catch ex2 As Exception
            MsgBox(ex2.Message, MsgBoxStyle.Exclamation, "DorroRio - A4079")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Same pattern with taa02–taa25 as nullable varchar(200).
    ''' </summary>
    Public Sub insert_table231_25(ByVal table_name As String)
        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSUD)
        Dim oCmd88 As New SqlCommand("", oCmd.Connection)
        Try
            oCmd.Connection.Open()
            oCmd88.CommandText = "create table " + table_name + "(" + _
                "serial int not null Identity (1,1) primary key, " + _
                "taa01 int," + _
                "taa02 varchar (200)," + _
                "taa03 varchar (200)," + _
                "taa04 varchar (200)," + _
                "taa05 varchar (200)," + _
                "taa06 varchar (200)," + _
                "taa07 varchar (200)," + _
                "taa08 varchar (200)," + _
                "taa09 varchar (200)," + _
                "taa10 varchar (200)," + _
                "taa11 varchar (200)," + _
                "taa12 varchar (200)," + _
                "taa13 varchar (200)," + _
                "taa14 varchar (200)," + _
                "taa15 varchar (200)," + _
                "taa16 varchar (200)," + _
                "taa17 varchar (200)," + _
                "taa18 varchar (200)," + _
                "taa19 varchar (200)," + _
                "taa20 varchar (200)," + _
                "taa21 varchar (200)," + _
                "taa22 varchar (200)," + _
                "taa23 varchar (200)," + _
                "taa24 varchar (200)," + _
                "taa25 varchar (200))"
            oCmd88.ExecuteNonQuery()
        Catch ex2 As Exception
            MsgBox(ex2.Message, MsgBoxStyle.Exclamation, "DorroRio - A4079")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Same pattern with the widest layout: taa02–taa60 as nullable varchar(300).
    ''' </summary>
    Public Sub insert_table231_60(ByVal table_name As String)
        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSUD)
        Dim oCmd88 As New SqlCommand("", oCmd.Connection)
        Try
            oCmd.Connection.Open()
            oCmd88.CommandText = "create table " + table_name + "(" + _
                "serial int not null Identity (1,1) primary key, " + _
                "taa01 int," + _
                "taa02 varchar (300)," + _
                "taa03 varchar (300)," + _
                "taa04 varchar (300)," + _
                "taa05 varchar (300)," + _
                "taa06 varchar (300)," + _
                "taa07 varchar (300)," + _
                "taa08 varchar (300)," + _
                "taa09 varchar (300)," + _
                "taa10 varchar (300)," + _
                "taa11 varchar (300)," + _
                "taa12 varchar (300)," + _
                "taa13 varchar (300)," + _
                "taa14 varchar (300)," + _
                "taa15 varchar (300)," + _
                "taa16 varchar (300)," + _
                "taa17 varchar (300)," + _
                "taa18 varchar (300)," + _
                "taa19 varchar (300)," + _
                "taa20 varchar (300)," + _
                "taa21 varchar (300)," + _
                "taa22 varchar (300)," + _
                "taa23 varchar (300)," + _
                "taa24 varchar (300)," + _
                "taa25 varchar (300)," + _
                "taa26 varchar (300)," + _
                "taa27 varchar (300)," + _
                "taa28 varchar (300)," + _
                "taa29 varchar (300)," + _
                "taa30 varchar (300)," + _
                "taa31 varchar (300)," + _
                "taa32 varchar (300)," + _
                "taa33 varchar (300)," + _
                "taa34 varchar (300)," + _
                "taa35 varchar (300)," + _
                "taa36 varchar (300)," + _
                "taa37 varchar (300)," + _
                "taa38 varchar (300)," + _
                "taa39 varchar (300)," + _
                "taa40 varchar (300)," + _
                "taa41 varchar (300)," + _
                "taa42 varchar (300)," + _
                "taa43 varchar (300)," + _
                "taa44 varchar (300)," + _
                "taa45 varchar (300)," + _
                "taa46 varchar (300)," + _
                "taa47 varchar (300)," + _
                "taa48 varchar (300)," + _
                "taa49 varchar (300)," + _
                "taa50 varchar (300)," + _
                "taa51 varchar (300)," + _
                "taa52 varchar (300)," + _
                "taa53 varchar (300)," + _
                "taa54 varchar (300)," + _
                "taa55 varchar (300)," + _
                "taa56 varchar (300)," + _
                "taa57 varchar (300)," + _
                "taa58 varchar (300)," + _
                "taa59 varchar (300)," + _
                "taa60 varchar (300))"
            oCmd88.ExecuteNonQuery()
        Catch ex2 As Exception
            MsgBox(ex2.Message, MsgBoxStyle.Exclamation, "DorroRio - A4650")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Same pattern with taa02–taa10 as varchar(1200); taa02 and taa03 are not null.
    ''' </summary>
    Public Sub insert_table231_4(ByVal table_name As String)
        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSUD)
        Dim oCmd88 As New SqlCommand("", oCmd.Connection)
        Try
            oCmd.Connection.Open()
            oCmd88.CommandText = "create table " + table_name + "(" + _
                "serial int not null Identity (1,1) primary key, " + _
                "taa01 int," + _
                "taa02 varchar (1200) not null," + _
                "taa03 varchar (1200) not null," + _
                "taa04 varchar (1200)," + _
                "taa05 varchar (1200)," + _
                "taa06 varchar (1200)," + _
                "taa07 varchar (1200)," + _
                "taa08 varchar (1200)," + _
                "taa09 varchar (1200)," + _
                "taa10 varchar (1200))"
            oCmd88.ExecuteNonQuery()
        Catch ex2 As Exception
            MsgBox(ex2.Message, MsgBoxStyle.Exclamation, "DorroRio - A4080")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Drops the named database through the CSQD connection string. SQL Server refuses to drop a
    ''' database that is in use, including one that is the current database of this connection, so
    ''' CSQD must point elsewhere. The 10000-second timeout allows a long drop to finish; failures
    ''' only show a message.
    ''' </summary>
    Public Sub delet_data1(ByVal data_name As String)
        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSQD)
        Dim oCmd88 As New SqlCommand("", oCmd.Connection)
        Try
            oCmd.Connection.Open()
            oCmd88.CommandText = "drop database " + data_name
            oCmd88.CommandTimeout = 10000
            oCmd88.ExecuteNonQuery()
        Catch ex2 As Exception
            MsgBox(ex2.Message, MsgBoxStyle.Exclamation, "DorroRio - A1280")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Drops the named database through CSDD with the same long timeout as delet_data1.
    ''' </summary>
    Public Sub delet_data2(ByVal data_namee As String)
        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSDD)
        Dim oCmd88 As New SqlCommand("", oCmd.Connection)
        Try
            oCmd.Connection.Open()
            oCmd88.CommandText = 4
            oCmd88.CommandText = "DROP DATABASE " + data_namee
            oCmd88.CommandTimeout = 10000
            ' Empties this process's ADO.NET connection pools so idle pooled connections to the
            ' target database are released; otherwise they would keep it in use and the drop would
            ' fail.
            SqlConnection.ClearAllPools()
            oCmd88.ExecuteNonQuery()
        Catch ex2 As Exception
            MsgBox(ex2.Message, MsgBoxStyle.Exclamation, "DorroRio - A1279")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Drops the named database through CSMD with a 500-second timeout, keeping its command in the
    ''' separate oCmd_del field.
    ''' </summary>
    Public Sub delet_data3(ByVal data_name As String)
        oCmd_del = New SqlCommand
        oCmd_del.Connection = New SqlConnection(CSMD)
        Dim oCmd88 As New SqlCommand("", oCmd_del.Connection)
        Try
            oCmd_del.Connection.Open()
            oCmd88.CommandText = 4
            oCmd88.CommandText = "DROP DATABASE " + data_name
            oCmd88.CommandTimeout = 500
            oCmd88.ExecuteNonQuery()
        Catch ex2 As Exception
            MsgBox(ex2.Message, MsgBoxStyle.Exclamation, "DorroRio - A1028")
            ' Rethrows after the message, so the caller also sees the failure and can stop its own
            ' work; the Finally still closes the connection first.
            Throw
        Finally
            oCmd_del.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Same as delet_data3 except failures are neither shown nor rethrown, so the caller cannot
    ''' tell whether the database was dropped.
    ''' </summary>
    Public Sub delet_data_qui(ByVal data_name As String)
        oCmd_del = New SqlCommand
        oCmd_del.Connection = New SqlConnection(CSMD)
        Dim oCmd88 As New SqlCommand("", oCmd_del.Connection)
        Try
            oCmd_del.Connection.Open()
            oCmd88.CommandText = 4
            oCmd88.CommandText = "DROP DATABASE " + data_name
            oCmd88.CommandTimeout = 500
            oCmd88.ExecuteNonQuery()
        Catch ex2 As Exception
        Finally
            oCmd_del.Connection.Close()
        End Try
    End Sub
    Private Sub Button21_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button21.Click
        GroupBox14.Visible = False
    End Sub

    ''' <summary>
    ''' uc140 holds "0" when the user lacks this right; in that case a permission message is shown
    ''' in GroupBox5, which Label118_Click closes. Otherwise the click is forwarded to
    ''' ButtonItem0611_Click with the same sender and arguments.
    ''' </summary>
    Private Sub Label14_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label14.Click
        If uc140 = "0" Then
            Label120.Text = " أنت لاتملك صلاحية فتح تقرير يومية مبيعات تفصيلي"
            GroupBox5.Visible = True
            GroupBox5.BringToFront()
        Else
            ButtonItem0611_Click(sender, e)
        End If
    End Sub

    ''' <summary>
    ''' Runs one step of the backup wizard per click, chosen by back_up. At 0 the user picks a
    ''' target file. At 1 the credentials are checked against user_gaid in the database selected in
    ''' ComboBox2. At 2 backup_data runs. Each failed or cancelled path hides GroupBox7 and sets
    ''' back_up back to "0".
    ''' </summary>
    Private Sub Label119_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label119.Click
        Try
            If back_up = "0" Then
                ' Only a confirmed file choice advances to step 1; SaveFileDialog1.FileName is
                ' read again in later steps as the backup target.
                If SaveFileDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
                    Dim path1 As String
                    path1 = Me.SaveFileDialog1.FileName
                    back_up = 1
                Else
                    GroupBox7.Visible = False
                    GroupBox7.SendToBack()
                    Label119.Text = "التالي"
                    back_up = "0"
                    Me.Cursor = System.Windows.Forms.Cursors.Default
                End If
                ' Runs after both branches, so the credential fields are switched on even when the
                ' dialog was cancelled and GroupBox7 was hidden.
                Label124.Visible = False
                ComboBox2.Visible = False
                Label125.Visible = True
                Label126.Visible = True
                TextBox6.Visible = True
                TextBox7.Visible = True
                TextBox6.Focus()
            ElseIf back_up = 1 Then
                Dim k As Integer
                data_base_name = ComboBox2.Text.Trim()
                ' Rebuilds the shared CSUD for the selected database using Windows integrated
                ' security. Every later method that uses CSUD, including the table builders and
                ' diary queries, now targets this database.
                CSUD = "Data Source=" + server_name + ";Integrated Security=SSPI;Initial Catalog=" + data_base_name + ";;connect timeout = 60"
                oCmd_CSUD = New SqlCommand
                oCmd_CSUD.Connection = New SqlConnection(CSUD)
                oCmd_CSUD.CommandTimeout = 1500
                oCmd_CSUD.Connection.Open()
                strSQL = "select * from user_gaid where uname = @uname"
                Try
                    ' The data adapter opens and closes its own connection built from the CSUD
                    ' string; the uname value is passed as a parameter.
                    data_adapter = New SqlDataAdapter(strSQL, CSUD)
                    data_adapter.SelectCommand.Parameters.AddWithValue("@uname", TextBox6.Text.Trim())
                    data_set = New DataSet
                    data_adapter.Fill(data_set)
                    ' k is the index of the last matching row, so it is -1 when no user with that
                    ' name exists.
                    k = data_set.Tables(0).Rows.Count - 1
                Catch ex As Exception
                    MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1182")
                Finally
                    oCmd_CSUD.Connection.Close()
                End Try
                ' Unknown user: the wizard closes, GroupBox3 is brought forward, and focus goes to
                ' Button5.
                If k < 0 Then
                    GroupBox7.Visible = False
                    GroupBox7.SendToBack()
                    back_up = "0"
                    GroupBox3.Visible = True
                    GroupBox3.BringToFront()
                    Button5.Select()
                    Exit Sub
                End If
                data_row = data_set.Tables(0).Rows(k)
                ' Only the last matching row is checked, and the entered name and password are
                ' compared as plain strings with the stored uname and upass.
                If TextBox6.Text.Trim() = data_row.Item("uname").ToString And _
                        TextBox7.Text.Trim() = data_row.Item("upass").ToString Then
                    Label125.Visible = False
                    Label126.Visible = False
                    TextBox6.Visible = False
                    TextBox7.Visible = False
                    TextBox6.Text = ""
                    TextBox7.Text = ""
                    TextBox12.Visible = True
                    ' Shows a summary with the database name and target path, and the button
                    ' caption changes so the next click runs step 2.
                    TextBox12.Text = "سيتم الآن اجراء نسخ احتياطي للملف  " + ComboBox2.Text + " الى المسار  " + SaveFileDialog1.FileName
                    Label119.Text = "انهاء"
                    back_up = 2
                Else
                    GroupBox7.Visible = False
                    GroupBox7.SendToBack()
                    back_up = "0"
                    GroupBox3.Visible = True
                    GroupBox3.BringToFront()
                    Button5.Select()
                    Exit Sub
                End If
            ElseIf back_up = 2 Then
                Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
                ' The database name comes from ComboBox2 and the file path from the dialog chosen
                ' in step 0.
                backup_data(ComboBox2.Text.Trim(), SaveFileDialog1.FileName)
                GroupBox7.Visible = False
                GroupBox7.SendToBack()
                Label119.Text = "التالي"
                back_up = "0"
                Me.Cursor = System.Windows.Forms.Cursors.Default
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1449")
        End Try

    End Sub

    Private Sub Label118_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label118.Click
        GroupBox5.Visible = False
    End Sub

    ''' <summary>
    ''' Deletes the diary entry whose text, user, time and status equal the editor's current values.
    ''' The query does not filter by date, so when several rows match, the last one returned is
    ''' deleted by its serial. Afterwards the list for date3 is reloaded and the editor is reset
    ''' through Button25_Click.
    ''' </summary>
    Private Sub Button24_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button24.Click
        Dim result As String
        ukind = 1
        Dim k21, t21, w7 As String
        k21 = ComboBox1.Text.Trim()
        t21 = TextBox11.Text.Trim()
        w7 = DomainUpDown2.Text
        strSQL77 = "select * from diary where dtext = @dtext and dname = @dname and dtime = @dtime and dstat = @dstat"
        data_adapter77 = New SqlDataAdapter(strSQL77, CSUD)
        ' If() turns a Nothing value into an empty string, so each parameter carries a value; a
        ' parameter left as Nothing would be treated as not supplied.
        data_adapter77.SelectCommand.Parameters.AddWithValue("@dtext", If(t21, ""))
        data_adapter77.SelectCommand.Parameters.AddWithValue("@dname", If(user_name, ""))
        data_adapter77.SelectCommand.Parameters.AddWithValue("@dtime", If(k21, ""))
        data_adapter77.SelectCommand.Parameters.AddWithValue("@dstat", If(w7, ""))
        data_set77 = New DataSet
        data_adapter77.Fill(data_set77)
        k77 = data_set77.Tables(0).Rows.Count - 1
        If k77 >= 0 Then
            data_row77 = data_set77.Tables(0).Rows(k77)
            result = data_row77.Item("serial")
            delet_record("diary", result)
        End If
        get_diary(date3)
        Button25_Click(sender, e)

    End Sub

    ''' <summary>
    ''' Reloads the diary for date3 and resets the editor to its defaults: time "1:00 PM", status "
    ''' ", empty text. It also disables Button24, so delete is possible only after a list item has
    ''' been selected.
    ''' </summary>
    Private Sub Button25_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button25.Click
        Try
            get_diary(date3)
            ComboBox1.Text = "1:00 PM"
            DomainUpDown2.Text = " "
            TextBox11.Text = ""
            Button24.Enabled = False
            TextBox11.Focus()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1452")
        End Try
    End Sub

    ''' <summary>
    ''' Copies time, text and status from the selected item into the editor. ott1–ott3 keep these
    ''' original values so Button23_Click can still find the stored row after the user edits the
    ''' fields. With several items selected the last one wins. When the selection is cleared the
    ''' loop does not run, and the fields receive Nothing.
    ''' </summary>
    Private Sub ListView1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListView1.SelectedIndexChanged
        Dim t21, t22, t23 As String
        For Each eachitem As ListViewItem In ListView1.SelectedItems
            t21 = eachitem.SubItems(0).Text.Trim
            t22 = eachitem.SubItems(1).Text.Trim
            t23 = eachitem.SubItems(2).Text.Trim
        Next
        ott1 = t21
        ott2 = t22
        ott3 = t23
        ComboBox1.Text = t21
        TextBox11.Text = t22
        DomainUpDown2.Text = t23
        Button24.Enabled = True
    End Sub

    ''' <summary>
    ''' Saves the editor. An empty text does nothing. Otherwise the row is looked up by the values
    ''' remembered in ott1–ott3 and the current user. If no row matches, a new entry is inserted. If
    ''' one matches, that row is updated by its serial. In both cases the editor is then reset.
    ''' </summary>
    Private Sub Button23_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button23.Click
        Try
            If TextBox11.Text.Trim = "" Then
                Exit Sub
            End If
            strSQL77 = "select * from diary where dtext = @dtext and dname = @dname and dtime = @dtime and dstat = @dstat"
            data_adapter77 = New SqlDataAdapter(strSQL77, CSUD)
            data_adapter77.SelectCommand.Parameters.AddWithValue("@dtext", If(ott2, ""))
            data_adapter77.SelectCommand.Parameters.AddWithValue("@dname", If(user_name, ""))
            data_adapter77.SelectCommand.Parameters.AddWithValue("@dtime", If(ott1, ""))
            data_adapter77.SelectCommand.Parameters.AddWithValue("@dstat", If(ott3, ""))
            data_set77 = New DataSet
            data_adapter77.Fill(data_set77)
            k77 = data_set77.Tables(0).Rows.Count - 1
            ' With no prior selection the ott values are empty or Nothing, which normally matches
            ' no row, so a fresh entry is inserted.
            If k77 < 0 Then
                savediry()
            Else
                data_row77 = data_set77.Tables(0).Rows(k77)
                Dim qr1 As Integer
                qr1 = data_row77.Item("serial")
                updiry(qr1)
            End If
            Button25_Click(sender, e)

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1455")
        End Try
    End Sub
    ''' <summary>
    ''' Inserts a diary row with time, date3, trimmed text, status and user, then reloads the list.
    ''' The Button24 enabling here is undone when Button23_Click calls Button25_Click afterwards.
    ''' </summary>
    Private Sub savediry()
        Try
            insert_record4("diary", ComboBox1.Text.Trim(), date3, TextBox11.Text.Trim(), DomainUpDown2.Text, user_name)
            get_diary(date3)
            Button24.Enabled = True
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1453")
        End Try
    End Sub
    ''' <summary>
    ''' Updates the diary row with serial t1 using the editor's current values and date3, then
    ''' reloads the list; the text is passed untrimmed here.
    ''' </summary>
    Private Sub updiry(ByVal t1 As Integer)
        Try
            ukind = 1
            update_record1("diary", ComboBox1.Text.Trim(), date3, TextBox11.Text, DomainUpDown2.Text, user_name, t1)
            get_diary(date3)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1454")
        End Try
    End Sub

    Private Sub Label188_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label188.Click
        ' Each click opens a new, non-modal Form64 instance.
        Dim QR As New Form64
        QR.Show()
    End Sub

    ''' <summary>
    ''' Deletes every tot_sho row whose tot1 equals column 0 of DataGrid3's current row, then runs
    ''' ToolStripButton9_Click. The inner Try leaves quietly when that cell cannot be read, for
    ''' example on an empty grid.
    ''' </summary>
    Private Sub Label190_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label190.Click
        Try
            Dim vv, ee As Integer, dd As String
            vv = DataGrid3.CurrentCell.RowNumber
            Try
                dd = DataGrid3.Item(vv, 0).ToString()
            Catch ex As Exception
                Exit Sub
            End Try
            delet_record3("tot_sho", "tot1", DataGrid3.Item(vv, 0).ToString())
            ToolStripButton9_Click(sender, e)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1325")
        End Try
    End Sub

    ''' <summary>
    ''' Moves the current tot_sho row one place up by swapping its tot4 position with the row whose
    ''' tot4 is one less. Both lookups must return exactly one row, or nothing changes. Example: the
    ''' selected tot1 "X" has tot4 103, and the row at 102 has tot1 "Y". Then update_record4 is
    ''' called with 103 and "Y", and with 102 and "X".
    ''' </summary>
    Private Sub Label192_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label192.Click
        Try
            Dim aa1, aa2 As String, ii1, ii2 As Integer
            ii1 = DataGrid3.CurrentCell.RowNumber
            Try
                aa2 = DataGrid3.Item(ii1, 0).ToString()
            Catch ex As Exception
                Exit Sub
            End Try
            strSQL77 = "select * from tot_sho where tot1 = @tot1 order by tot4"
            data_adapter77 = New SqlDataAdapter(strSQL77, CSUD)
            data_adapter77.SelectCommand.Parameters.AddWithValue("@tot1", aa2)
            data_set77 = New DataSet
            data_adapter77.Fill(data_set77)
            k77 = data_set77.Tables(0).Rows.Count - 1
            ' k77 = "0" means exactly one row; none or duplicates leave the handler without
            ' changes.
            If k77 = "0" Then
                data_row77 = data_set77.Tables(0).Rows(k77)
                ii2 = data_row77.Item("tot4")
            Else
                Exit Sub
            End If
            ' A tot4 of 100 is treated as the first position, so that row cannot move higher.
            If ii2 = 100 Then
                Exit Sub
            End If
            strSQL77 = "select * from tot_sho where tot4 = @tot4 order by tot4"
            data_adapter77 = New SqlDataAdapter(strSQL77, CSUD)
            data_adapter77.SelectCommand.Parameters.AddWithValue("@tot4", (ii2 - 1).ToString())
            data_set77 = New DataSet
            data_adapter77.Fill(data_set77)
            k77 = data_set77.Tables(0).Rows.Count - 1
            If k77 = "0" Then
                data_row77 = data_set77.Tables(0).Rows(k77)
                aa1 = data_row77.Item("tot1")
            Else
                Exit Sub
            End If
            update_record4("tot_sho", ii2, aa1)
            update_record4("tot_sho", ii2 - 1, aa2)
            ' Reloads every tot_sho row ordered by tot4 into data_set78 and rebinds the grid, so
            ' the swap is visible at once.
            strsql78 = "select * from tot_sho order by tot4"
            data_adapter78 = New SqlDataAdapter(strsql78, CSUD)
            data_set78 = New DataSet
            data_adapter78.Fill(data_set78)
            DisplayResults3()
            DataGrid3.DataSource = data_set78.Tables(0)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1324")
        End Try
    End Sub

End Class
