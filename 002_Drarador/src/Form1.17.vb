' Restores a SQL Server database from a backup file through a three-step wizard driven by the
' shared restore state (0, then 1, then 2), then registers the database name in the data_base
' table. Button2_Click hands the typed name and the file from OpenFileDialog1 to restore_data. On
' failure, restore_data resets the wizard and sets vvv to 1 so the caller stops before
' registering. When the server reports a missing directory, restore_data creates that folder and
' grants "everyone" full control on it. The insert_table subs each create one caller-named table
' on a fresh CSUD connection. Every such table gets an identity serial primary key, and each sub
' overwrites the shared oCmd field, so they run one at a time.
Imports System.Data.SqlClient
Imports System.IO
Imports System.Security.AccessControl
Imports dcr = DevComponents.DotNetBar

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Each click advances the wizard by restore. At 0 it shows the name prompt, at 1 it shows the
    ''' confirmation panel, and at 2 it restores and registers. Any other value only resets the
    ''' cursor.
    ''' </summary>
    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Try
            Dim ds As New DataSet

            Dim user_name As String = TextBox15.Text.Trim
            ' This branch leaves restore at 0, so further clicks in this state just show the name
            ' prompt again.
            If restore = 0 Then
                Panel12.Visible = False
                Label127.Visible = True
                TextBox15.Visible = True
                TextBox15.Focus()
            ElseIf restore = 1 Then
                Label127.Visible = False
                TextBox15.Visible = False


                Panel12.Visible = True
                Panel12.BringToFront()
                ' The path shown here is the same OpenFileDialog1.FileName handed to restore_data
                ' at step 2, so the file must already be chosen.
                Label28.Text = OpenFileDialog1.FileName

                Label82.Text = user_name

                ' close_lan 1 or 3 selects the Arabic caption and 2 the English one. Any other
                ' value leaves the caption unchanged, in every branch of this file.
                If close_lan = 1 Or close_lan = 3 Then

                    Button2.Text = "استرجاع"

                ElseIf close_lan = 2 Then
                    Button2.Text = "recover"
                End If
                ' Setting restore to 2 makes the next click run the actual restore.
                restore = 2

            ElseIf restore = 2 Then

                Me.Cursor = Cursors.WaitCursor
                'restore
                restore_data(user_name, OpenFileDialog1.FileName)
                ' restore_data sets vvv to 1 only in its Catch, after it has already reset the
                ' panels and restore. The flag is cleared here, and the cursor is restored because
                ' the exit skips the reset at the end.
                If vvv = 1 Then
                    vvv = "0"
                    Me.Cursor = Cursors.Default
                    Exit Sub
                End If

                Dim use_name1 As String = TextBox15.Text.Trim
                ' The lookup is parameterised and uses the CSDD connection string, not the CSMD
                ' one used for the restore.
                Dim str_q = "select * from data_base where dname = @dname"
                Dim sOpenCommand1 = New SqlClient.SqlDataAdapter(str_q, CSDD)
                sOpenCommand1.SelectCommand.Parameters.AddWithValue("@dname", user_name)
                ds = New DataSet
                sOpenCommand1.Fill(ds)

                ' With no matching rows, rowcount1 is -1 and the loop body never runs, so xxx3
                ' keeps its default of 0 and the name gets inserted.
                Dim rowcount1 As Integer = ds.Tables(0).Rows.Count - 1

                Dim xxx3 As Integer
                ' The text is re-read from TextBox15 and trimmed, so it equals user_name. A row
                ' only counts as a match when its dname equals the text exactly under VB string
                ' comparison.
                For i As Integer = "0" To rowcount1
                    If CStr(ds.Tables(0).Rows(i).Item("dname")) = use_name1 Then
                        xxx3 = 1
                        Exit For
                    Else
                        xxx3 = "0"
                    End If
                Next


                ' str2 takes everything after the first "@". For "shop@branch1", li is 11 and "@"
                ' is at index 4, so Substring(5, 7) gives "branch1". Without an "@", str2 stays
                ' "", and a trailing "@" gives "".
                Dim li As String = user_name.Length - 1
                Dim str2 As String = ""

                For i As Integer = 0 To li
                    If user_name.Substring(i, 1) = "@" Then
                        str2 = user_name.Substring(i + 1, li - i)
                        Exit For
                    End If
                Next

                ' The name is registered only when the lookup found no exact match. The ten empty
                ' strings fill the fields this wizard does not know.
                If xxx3 = "0" Then
                    insert_record("data_base", user_name, str2, "", "", "", "", "", "", "", "", "", "", Master_acc_code, disk_f, tarkhname, pro_ver1, acc_code)
                End If


                ' The success path resets the same controls the Catch in restore_data resets. It
                ' then calls ButtonItem0101_Click with this click's sender and e.
                GroupBox8.Visible = False
                GroupBox8.SendToBack()
                Panel12.Visible = False
                TextBox15.Text = ""

                If close_lan = 1 Or close_lan = 3 Then
                    Button2.Text = "التالي"
                ElseIf close_lan = 2 Then
                    Button2.Text = "Next"
                End If

                restore = "0"
                ButtonItem0101_Click(sender, e)
            End If

            ' This is reached by steps 0 and 1 and by a successful step 2.
            Me.Cursor = Cursors.Default
        Catch ex As Exception
            ' An exception here does not reset restore, so the next click repeats the step that
            ' failed.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1445")
        End Try
    End Sub
    ''' <summary>
    ''' Runs RESTORE DATABASE ... WITH REPLACE, which overwrites any existing database with the same
    ''' name. The name and backup path are passed as parameters on a new connection built from CSMD.
    ''' </summary>
    Sub restore_data(ByVal data_name As String, ByVal new_name As String)

        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSMD)
        ' The statement runs on this second command, which shares oCmd's connection, so the
        ' Finally that closes oCmd.Connection also ends it.
        Dim oCmd_master_update As SqlCommand = New SqlCommand("", oCmd.Connection)

        Try
            ' The shared oCmd_CSUD connection is closed first. Any error, for example when it was
            ' never opened, is swallowed so the restore still runs.
            Try
                oCmd_CSUD.Connection.Close()
            Catch ex As Exception

            End Try

            oCmd.Connection.Open()
            oCmd_master_update.CommandText = "RESTORE DATABASE @data_name from disk = @new_name with replace "
            oCmd_master_update.Parameters.AddWithValue("@data_name", data_name)
            oCmd_master_update.Parameters.AddWithValue("@new_name", new_name)
            ' The timeout is 1000 seconds instead of the 30-second default, so restoring a large
            ' backup is not cut short.
            oCmd_master_update.CommandTimeout = 1000
            oCmd_master_update.ExecuteNonQuery()

        Catch ex As Exception
            ' Any restore failure puts the wizard back to its first step. vvv = 1 then tells
            ' Button2_Click to stop before registering the name.
            Panel12.Visible = False
            TextBox15.Text = ""

            If close_lan = 1 Or close_lan = 3 Then
                Button2.Text = "التالي"
            ElseIf close_lan = 2 Then
                Button2.Text = "Next"
            End If


            GroupBox8.Visible = False
            GroupBox8.SendToBack()
            restore = "0"
            vvv = 1

            Try

                txxt_01 = ex.Message

                ' The folder recorded in the backup is read from the error text, taken as the part
                ' between the first two double quotes. For `...file "D:\Data\x.mdf" failed...`,
                ' i_03 and i_04 land on the quotes and inm_path becomes D:\Data\x.mdf. The loop
                ' depends on i_03 and i_04 starting at 0, which the Finally below restores.
                If txxt_01.Contains("Directory lookup for the file") = True Then


                    For j = 0 To txxt_01.Length
                        i_02 = txxt_01.Substring(j, 1)
                        If i_02 = """" And i_03 = 0 Then
                            i_03 = j
                        ElseIf i_02 = """" And i_04 = 0 Then
                            i_04 = j
                        End If
                        If i_03 <> 0 And i_04 <> 0 Then

                            inm_path = txxt_01.Substring(i_03 + 1, (i_04 - i_03) - 1)
                            Exit For
                        End If
                    Next

                    ' The loop scans backwards for the last backslash, with j counting the
                    ' characters passed. For "D:\Data\x.mdf" (length 13), j = 5 hits index 7, and
                    ' Substring(0, 13 - 5 - 1) leaves "D:\Data".
                    For j = 0 To inm_path.Length
                        If j = 0 Then
                            i_cot = inm_path.Length - 1
                        Else
                            i_cot = i_cot - 1
                        End If
                        i_02 = inm_path.Substring(i_cot, 1)
                        If i_02 = "\" Then
                            inm_path = inm_path.Substring(0, inm_path.Length - j - 1)

                            ' An existing folder is left untouched. Otherwise the folder and any
                            ' missing parents are created, and "everyone" gets full control
                            ' inherited by subfolders and files.
                            If System.IO.Directory.Exists(inm_path) = True Then
                                Exit For
                            Else
                                System.IO.Directory.CreateDirectory(inm_path)
                                Try


                                    Dim username As String = "everyone"

                                    Dim data_dir As New DirectoryInfo(inm_path)
                                    Dim data_acl As DirectorySecurity = data_dir.GetAccessControl()
                                    data_acl.AddAccessRule(New FileSystemAccessRule(username, FileSystemRights.FullControl, InheritanceFlags.ContainerInherit + InheritanceFlags.ObjectInherit, PropagationFlags.None, AccessControlType.Allow))
                                    data_dir.SetAccessControl(data_acl)


                                Catch ex1 As Exception
                                    ' An ACL failure is reported on its own, but the created
                                    ' directory remains.
                                    MsgBox(ex1.Message, MsgBoxStyle.Exclamation, "DorroRio - A1253")
                                End Try

                                Exit For
                            End If
                        End If
                    Next

                End If

            Catch ex3 As Exception
                ' A failure while parsing or creating the folder shows the original restore error,
                ' not ex3.
                MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1253")
            Finally
                i_03 = 0
                i_04 = 0
            End Try
            ' The restore error is always shown. The restore is not retried here, so after a
            ' folder has been created the user must run the wizard again.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1253")

        Finally
            ' The connection is closed after success and after failure alike.
            oCmd.Connection.Close()
        End Try

    End Sub
    ''' <summary>
    ''' Only the group box is hidden. restore, TextBox15 and Button2's caption keep their values, so
    ''' reopening the wizard resumes at the same step.
    ''' </summary>
    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        GroupBox8.Visible = False
        GroupBox8.SendToBack()
    End Sub

    ''' <summary>
    ''' GroupBox3 is swapped for GroupBox1, and ComboBox10 is cleared and focused so a new entry can
    ''' be typed at once.
    ''' </summary>
    Private Sub Button4_Click(sender As Object, e As EventArgs) Handles Button4.Click
        GroupBox3.Visible = False
        GroupBox3.SendToBack()
        GroupBox1.Visible = True
        GroupBox1.Enabled = True
        GroupBox1.BringToFront()


        ComboBox10.Focus()
        ComboBox10.Text = ""
        ComboBox10.SelectAll()

    End Sub
    ''' <summary>
    ''' Creates twenty strmov columns, each varchar(300) and not null with no defaults, so every
    ''' insert must supply all twenty. An existing table or an invalid name surfaces as message
    ''' A1237.
    ''' </summary>
    Sub insert_table_d011(ByVal table_name As String)

        ' The command stored in oCmd is never executed. It only carries the connection that
        ' oCmd_tab runs on and that the Finally closes. The same pattern repeats in each create
        ' sub below.
        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSUD)
        Dim oCmd_tab As SqlCommand = New SqlCommand("", oCmd.Connection)

        Try

            oCmd.Connection.Open()
            ' table_name is spliced straight into the statement, so it must already be a valid SQL
            ' identifier.
            oCmd_tab.CommandText = "create table " & table_name & "(serial int not null Identity (1,1) primary key,strmov1 varchar (300) not null,strmov2 varchar (300) not null,strmov3 varchar (300) not null,strmov4 varchar (300) not null,strmov5 varchar (300) not null,strmov6 varchar (300) not null,strmov7 varchar (300) not null,strmov8 varchar (300) not null,strmov9 varchar (300) not null,strmov10 varchar (300) not null,strmov11 varchar (300) not null,strmov12 varchar (300) not null,strmov13 varchar (300) not null,strmov14 varchar (300) not null,strmov15 varchar (300) not null,strmov16 varchar (300) not null,strmov17 varchar (300) not null,strmov18 varchar (300) not null,strmov19 varchar (300) not null,strmov20 varchar (300) not null" & ")"
            oCmd_tab.ExecuteNonQuery()
        Catch ex As Exception

            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1237")
        Finally
            oCmd.Connection.Close()

        End Try
    End Sub
    ''' <summary>
    ''' Creates twelve billshow columns, each varchar(350) and not null, so inserts must fill all
    ''' twelve. Errors show as A1196.
    ''' </summary>
    Sub insert_table224(ByVal table_name As String)

        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSUD)
        Dim oCmd_tab As SqlCommand = New SqlCommand("", oCmd.Connection)

        Try

            oCmd.Connection.Open()
            oCmd_tab.CommandText = "create table " & table_name & "(serial int not null Identity (1,1) primary key,billshow1 varchar (350) not null,billshow2 varchar (350) not null,billshow3 varchar (350) not null,billshow4 varchar (350) not null,billshow5 varchar (350) not null,billshow6 varchar (350) not null,billshow7 varchar (350) not null,billshow8 varchar (350) not null,billshow9 varchar (350) not null,billshow10 varchar (350) not null,billshow11 varchar (350) not null,billshow12 varchar (350) not null" & ")"
            oCmd_tab.ExecuteNonQuery()
        Catch ex As Exception

            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1196")
        Finally
            oCmd.Connection.Close()

        End Try
    End Sub
    ''' <summary>
    ''' Creates twelve nullable varchar(MAX) bshow columns. Errors show as A2222, the same code as
    ''' insert_table0226.
    ''' </summary>
    Sub insert_table226(ByVal table_name As String)

        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSUD)
        Dim oCmd_tab As SqlCommand = New SqlCommand("", oCmd.Connection)

        Try

            oCmd.Connection.Open()
            oCmd_tab.CommandText = "create table " & table_name & "(serial int not null Identity (1,1) primary key,bshow1 varchar(MAX),bshow2 varchar(MAX),bshow3 varchar(MAX),bshow4 varchar(MAX),bshow5 varchar(MAX),bshow6 varchar(MAX),bshow7 varchar(MAX),bshow8 varchar(MAX),bshow9 varchar(MAX),bshow10 varchar(MAX),bshow11 varchar(MAX),bshow12 varchar(MAX)" & ")"
            oCmd_tab.ExecuteNonQuery()
        Catch ex As Exception

            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2222")
        Finally
            oCmd.Connection.Close()

        End Try
    End Sub
    ''' <summary>
    ''' Creates sixteen nullable bshow columns. bshow8 is capped at varchar(1200) and the rest are
    ''' varchar(MAX).
    ''' </summary>
    Sub insert_table0226(ByVal table_name As String)

        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSUD)
        Dim oCmd_tab As SqlCommand = New SqlCommand("", oCmd.Connection)

        Try

            oCmd.Connection.Open()
            oCmd_tab.CommandText = "create table " & table_name & "(serial int not null Identity (1,1) primary key,bshow1 varchar(MAX),bshow2 varchar(MAX),bshow3 varchar(MAX),bshow4 varchar(MAX),bshow5 varchar(MAX),bshow6 varchar(MAX),bshow7 varchar(MAX),bshow8 varchar (1200),bshow9 varchar(MAX),bshow10 varchar(MAX),bshow11 varchar(MAX),bshow12 varchar(MAX),bshow13 varchar(MAX),bshow14 varchar(MAX),bshow15 varchar(MAX),bshow16 varchar(MAX)" & ")"
            oCmd_tab.ExecuteNonQuery()
        Catch ex As Exception

            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2222")
        Finally
            oCmd.Connection.Close()

        End Try
    End Sub
    ''' <summary>
    ''' Creates seven nullable varchar(300) columns, from snumber through sname3. Errors show as
    ''' A1199.
    ''' </summary>
    Sub insert_table4(ByVal table_name As String)

        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSUD)
        Dim oCmd_tab As SqlCommand = New SqlCommand("", oCmd.Connection)

        Try

            oCmd.Connection.Open()
            oCmd_tab.CommandText = "create table " & table_name & "(serial int not null Identity (1,1) primary key,snumber varchar(300),sname varchar(300),saddress varchar(300),sdef varchar(300),sname1 varchar(300),sname2 varchar(300),sname3 varchar(300)" & ")"
            oCmd_tab.ExecuteNonQuery()
        Catch ex As Exception

            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1199")
        Finally
            oCmd.Connection.Close()

        End Try
    End Sub
    ''' <summary>
    ''' Creates three nullable varchar(MAX) columns: acount, debt and credit. Amounts are stored as
    ''' text, so any arithmetic needs a conversion.
    ''' </summary>
    Sub insert_table8(ByVal table_name As String)

        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSUD)
        Dim oCmd_tab As SqlCommand = New SqlCommand("", oCmd.Connection)

        Try

            oCmd.Connection.Open()
            oCmd_tab.CommandText = "create table " & table_name & "(serial int not null Identity (1,1) primary key ,acount varchar(MAX),debt varchar(MAX) ,credit varchar(MAX)" & ")"
            oCmd_tab.ExecuteNonQuery()
        Catch ex As Exception

            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1203")
        Finally
            oCmd.Connection.Close()

        End Try
    End Sub
    ''' <summary>
    ''' Keeps the ledger layout of insert_table, but bnumber and orderz are int and the other
    ''' columns are varchar(1200). It has forty bon columns, and errors show as R1234.
    ''' </summary>
    Sub insert_table_1(ByVal table_name As String)

        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSUD)
        Dim oCmd_tab As SqlCommand = New SqlCommand("", oCmd.Connection)

        Try

            oCmd.Connection.Open()
            ' acount, declaration, dedate and bkind are not null, so inserts must supply them. An
            ' int column rejects non-numeric text.
            oCmd_tab.CommandText = "create table " & table_name & "(serial int not null Identity (1,1) primary key,debt varchar(1200),credit varchar(1200),acount varchar(1200) not null,declaration varchar(1200) not null,dedate varchar(1200) not null,bnumber int,bkind varchar(1200) not null,bnote varchar(1200),gacount varchar(1200),bal1 varchar(1200),bal2 varchar(1200),bname varchar(1200),brank varchar(1200),carde varchar(1200),orderz int, bon1 varchar(1200), bon2 varchar(1200), bon3 varchar(1200), bon4 varchar(1200), bon5 varchar(1200), bon6 varchar(1200), bon7 varchar(1200), bon8 varchar(1200), bon9 varchar(1200), bon10 varchar(1200), bon11 varchar(1200), bon12 varchar(1200), bon13 varchar(1200), bon14 varchar(1200), bon15 varchar(1200), bon16 varchar(1200), bon17 varchar(1200), bon18 varchar(1200), bon19 varchar(1200), bon20 varchar(1200), bon21 varchar(1200), bon22 varchar(1200), bon23 varchar(1200), bon24 varchar(1200), bon25 varchar(1200), bon26 varchar(1200), bon27 varchar(1200), bon28 varchar(1200), bon29 varchar(1200), bon30 varchar(1200), bon31 varchar(1200), bon32 varchar(1200), bon33 varchar(1200), bon34 varchar(1200), bon35 varchar(1200), bon36 varchar(1200), bon37 varchar(1200), bon38 varchar(1200), bon39 varchar(1200), bon40 varchar(1200)" & ")"
            oCmd_tab.ExecuteNonQuery()
        Catch ex As Exception

            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - R1234")
        Finally
            oCmd.Connection.Close()

        End Try
    End Sub
    ''' <summary>
    ''' Creates the ledger table with varchar(MAX) columns and twenty bon columns. acount,
    ''' declaration, dedate and bkind are not null.
    ''' </summary>
    Sub insert_table(ByVal table_name As String)

        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSUD)
        Dim oCmd_tab As SqlCommand = New SqlCommand("", oCmd.Connection)

        Try

            oCmd.Connection.Open()
            oCmd_tab.CommandText = "create table " & table_name & "(serial int not null Identity (1,1) primary key,debt varchar(MAX),credit varchar(MAX),acount varchar(MAX) not null,declaration varchar(MAX) not null,dedate varchar(MAX) not null,bnumber varchar(MAX),bkind varchar(MAX) not null,bnote varchar(MAX),gacount varchar(MAX),bal1 varchar(MAX),bal2 varchar(MAX),bname varchar(MAX),brank varchar(MAX),carde varchar(MAX),orderz varchar(MAX), bon1  varchar(MAX), bon2  varchar(MAX), bon3  varchar(MAX), bon4  varchar(MAX), bon5  varchar(MAX), bon6  varchar(MAX), bon7  varchar(MAX), bon8  varchar(MAX), bon9  varchar(MAX), bon10  varchar(MAX), bon11  varchar(MAX), bon12  varchar(MAX), bon13  varchar(MAX), bon14  varchar(MAX), bon15  varchar(MAX), bon16  varchar(MAX), bon17  varchar(MAX), bon18  varchar(MAX), bon19  varchar(MAX), bon20  varchar(MAX) " & ")"
            oCmd_tab.ExecuteNonQuery()
        Catch ex As Exception

            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1188")
        Finally
            oCmd.Connection.Close()

        End Try
    End Sub
    ''' <summary>
    ''' Keeps the ledger core of insert_table and adds amo, amla, price and twenty acunt columns,
    ''' all varchar(MAX). Errors show as A1189.
    ''' </summary>
    Sub insert_table1(ByVal table_name As String)

        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSUD)
        Dim oCmd_tab As SqlCommand = New SqlCommand("", oCmd.Connection)

        Try

            oCmd.Connection.Open()
            oCmd_tab.CommandText = "create table " & table_name & "(serial int not null Identity (1,1) primary key,debt varchar(MAX),credit varchar(MAX),acount varchar(MAX) not null,declaration varchar(MAX) not null,dedate varchar(MAX) not null,bnumber varchar(MAX),bkind varchar(MAX) not null,bnote varchar(MAX),carde varchar(MAX), orderz varchar(MAX),amo varchar(MAX), amla  varchar(MAX), price  varchar(MAX),acunt1 varchar(MAX),acunt2 varchar(MAX),acunt3 varchar(MAX),acunt4 varchar(MAX),acunt5 varchar(MAX),acunt6 varchar(MAX),acunt7 varchar(MAX),acunt8 varchar(MAX),acunt9 varchar(MAX),acunt10 varchar(MAX),acunt11 varchar(MAX),acunt12 varchar(MAX),acunt13 varchar(MAX),acunt14 varchar(MAX),acunt15 varchar(MAX),acunt16 varchar(MAX),acunt17 varchar(MAX),acunt18 varchar(MAX),acunt19 varchar(MAX),acunt20 varchar(MAX) " & ")"
            oCmd_tab.ExecuteNonQuery()
        Catch ex As Exception

            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1189")
        Finally
            oCmd.Connection.Close()

        End Try
    End Sub
    ''' <summary>
    ''' Creates the widest table, with quantity, price and sum columns in six groups, bill1 to
    ''' bill20, and many bookkeeping fields. All columns are varchar(MAX).
    ''' </summary>
    Sub insert_table2(ByVal table_name As String)

        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSUD)
        Dim oCmd_tab As SqlCommand = New SqlCommand("", oCmd.Connection)

        Try

            oCmd.Connection.Open()
            ' Nineteen columns are not null: bnumber, acount, material, a_out, a_in, ppu, s_house,
            ' discount, c_amount, bdate, payway, bkind, price, mmed, fdiscount, diskind, msum,
            ' profit and transport. Every insert must supply them.
            oCmd_tab.CommandText = "create table " & table_name & "(serial int not null Identity (1,1) primary key,bnumber varchar(MAX) not null,acount varchar(MAX) not null,material varchar(MAX) not null,amo1 varchar(MAX),ppu1 varchar(MAX),sum1 varchar(MAX),amo2 varchar(MAX),ppu2 varchar(MAX),sum2 varchar(MAX),amo3 varchar(MAX),ppu3 varchar(MAX),sum3 varchar(MAX),amo4 varchar(MAX),ppu4 varchar(MAX),sum4 varchar(MAX),amo5 varchar(MAX),ppu5 varchar(MAX),sum5 varchar(MAX),amo6 varchar(MAX),ppu6 varchar(MAX),sum6 varchar(MAX),kind varchar(MAX),a_out varchar(MAX) not null,a_in varchar(MAX) not null,ppu varchar(MAX) not null ,s_house varchar(MAX) not null,discount varchar(MAX) not null ,c_amount varchar(MAX) not null,bdate varchar(MAX) not null,payway varchar(MAX) not null,bkind varchar(MAX) not null,price varchar(MAX) not null ,mmed varchar(MAX) not null ,declaration varchar(MAX),scubnum varchar(MAX),fdiscount varchar(MAX) not null ,diskind varchar(MAX) not null,msum varchar(MAX) not null ,profit varchar(MAX) not null ,transport varchar(MAX) not null ,place varchar(MAX),amo varchar(MAX) , unite varchar(MAX),bname varchar(MAX),brank varchar(MAX),perprof varchar(MAX),gprof varchar(MAX),lpay varchar(MAX),lsel varchar(MAX),aco_bal varchar(MAX),opp_aco varchar(MAX),carde varchar(MAX),agent varchar(MAX),m_center varchar(MAX),m_discount varchar(MAX),m_tran varchar(MAX),v_end varchar(MAX),orderz varchar(MAX),bill1 varchar(MAX),bill2 varchar(MAX),bill3 varchar(MAX),bill4 varchar(MAX),bill5 varchar(MAX),bill6 varchar(MAX),bill7 varchar(MAX),bill8 varchar(MAX),bill9 varchar(MAX),bill10 varchar(MAX),bill11 varchar(MAX),bill12 varchar(MAX),bill13 varchar(MAX),bill14 varchar(MAX),bill15 varchar(MAX),bill16 varchar(MAX),bill17 varchar(MAX),bill18 varchar(MAX),bill19 varchar(MAX),bill20 varchar(MAX))"
            oCmd_tab.ExecuteNonQuery()
        Catch ex As Exception

            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1191")
        Finally
            oCmd.Connection.Close()

        End Try
    End Sub

End Class
