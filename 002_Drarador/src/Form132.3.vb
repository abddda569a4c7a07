' Handles this form's startup and shutdown, and names the running Windows version for its status
' bar. On load it reads stored per-user settings, connects through Windows authentication to the
' master catalog of the stored server, and creates the dsorce and qui databases with their tables
' when they are missing. It then reads the sys row and the registration row to decide the
' program's run state. The connection strings and the oCmd_* commands opened on load are
' module-level state. The closing handler closes those connections when the user confirms exit.
' GetVersion is called only from the load handler.
Imports System.Data.SqlClient
Imports DevComponents.DotNetBar
Imports System.Data
Imports System
Imports System.Reflection
Imports Microsoft.Win32
Partial Public Class Form132
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Only the NT platform is mapped. A major or minor version not listed leaves Version unset,
    ''' and Nothing is returned. 6.0 to 6.3 are named Vista, 7, 8 and 8.1, and without a compatibility
    ''' manifest Windows 8.1 and later also report 6.x.
    ''' </summary>
    Public Function GetVersion() As String
        ' On a 6.2 report the outer Select reaches Case 6 and the inner one gives "Windows 8";
        ' 10.0 matches neither Select.
        Dim os_Info As OperatingSystem
        Dim Version As String
        os_Info = System.Environment.OSVersion
        Select Case os_Info.Platform
            Case PlatformID.Win32NT
                ' Major 3 is labelled "Windows NT 3.51" whatever the minor number is, so a 3.1
                ' report gets the same text.
                Select Case os_Info.Version.Major
                    Case 3
                        Version = "Windows NT 3.51"
                    Case 4
                        Version = "Windows NT 4.0"
                    Case 5
                        Select Case os_Info.Version.Minor
                            Case 0
                                Version = "Windows 2000"
                            Case 1
                                Version = "Windows XP"
                            Case 2
                                Version = "Windows Server 2003"
                        End Select
                    Case 6
                        Select Case os_Info.Version.Minor
                            Case 0
                                Version = "Windows Vista"
                            Case 1
                                Version = "Windows 7"
                            Case 2
                                Version = "Windows 8"
                            Case 3
                                Version = "Windows 8.1"
                        End Select
                End Select
            Case Else
                Version = "Unknown"
        End Select
        Return Version
    End Function
    ''' <summary>
    ''' The close is intercepted only while dont_bak equals 0; with any other value the form closes
    ''' with no prompt and no connection cleanup here.
    ''' </summary>
    Private Sub Form132_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        Dim te1 As String
        Dim na1 As String

        If dont_bak = CDbl("0") Then
            ' Cancel is set before the question is asked, so answering No keeps the form open;
            ' answering Yes ends the process through End rather than by clearing Cancel.
            e.Cancel = True
            ' close_lan values 1 and 3 both pick the Arabic texts and 2 picks English; any other
            ' value leaves te1 and na1 unassigned for the message box.
            If close_lan = CDbl("1") Or close_lan = CDbl("3") Then
                te1 = "اغلاق البرنامج"
                na1 = "هل تريد اغلاق البرنامج والخروج بالتأكيد ؟"
            ElseIf close_lan = CDbl("2") Then
                te1 = "Close The Program"
                na1 = "Do you want close the program and exit surely?"
            End If
            If System.Windows.Forms.MessageBox.Show(na1, te1, System.Windows.Forms.MessageBoxButtons.YesNo) = System.Windows.Forms.DialogResult.Yes Then

                Try
                    ' The language is stored first, so the next load can restore it from the
                    ' close_lan setting even if closing a connection throws.
                    SaveSetting("Drarador2004", "Karim_Nader", "close_lan", CStr(close_lan))
                    ' All five closes share one Try, so the first that throws skips the rest; the
                    ' exception is discarded and End still runs.
                    oCmd_CSDD.Connection.Close()

                    oCmd_CSMD.Connection.Close()
                    oCmd_CSQD.Connection.Close()
                    oCmd.Connection.Close()
                    oCmd_CSUD.Connection.Close()

                Catch ex As Exception

                End Try

                End

            End If

        End If
    End Sub

    Private Sub Form132_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' k and l become 1 when the server's database list contains dsorce and qui respectively; a
        ' 0 left after the scan makes that database get created.
        Dim k As Integer = 0
        Dim l As Integer = 0
        Try
            Me.StatusStrip1.BringToFront()
            Me.WindowState = FormWindowState.Maximized


            d_type_last = 0
            ' Registry.GetValue returns the supplied default Nothing when the key or the
            ' iCalendarType value is absent.
            d_type_last = My.Computer.Registry.GetValue(
        "HKEY_CURRENT_USER\Control Panel\International",
        "iCalendarType",
         Nothing)
            ver_win = GetVersion()
            ToolStripStatusLabel3.Text = ver_win
            FormBorderStyle = FormBorderStyle.Sizable

            ' Right keeps the last 8 characters of the trimmed button text, and keeps the whole
            ' text when it is shorter than 8.
            ver_pp = ButtonItem1507.Text.Trim
            ver_pp = Microsoft.VisualBasic.Right(ver_pp, 8)
            pp = System.Reflection.Assembly.GetExecutingAssembly.Location
            ' The executable's folder with its separator, so for "C:\App\Drarador.exe" pp1 is "C:\App\".
            pp1 = System.IO.Path.GetDirectoryName(pp) & System.IO.Path.DirectorySeparatorChar
            Try
                ' GetSetting returns the given default "" for any entry not yet stored, so a first
                ' run leaves all of these empty.
                file_loc = GetSetting("Drarador2004", "Karim_Nader", "location", "")
                server_name = GetSetting("Drarador2004", "Karim_Nader", "Server", "")
                regserial = GetSetting("Drarador2004", "Karim_Nader", "number", "")
                pc_name = GetSetting("Drarador2004", "Karim_Nader", "PC", "")
                ver_net = GetSetting("Drarador2004", "Karim_Nader", "ver", "")
                Try
                    ' This read has its own Try: if the stored text cannot be assigned to
                    ' close_lan, the current close_lan value is written back as the setting
                    ' instead.
                    close_lan = GetSetting("Drarador2004", "Karim_Nader", "close_lan", "")
                Catch ex As Exception
                    SaveSetting("Drarador2004", "Karim_Nader", "close_lan", CStr(close_lan))
                End Try

                flat1 = GetSetting("Drarador2004", "Karim_Nader", "flat1", "")
                ' flat1 is stored as 0 when absent, so later runs read it back; the startup check
                ' further down compares it with "1".
                If flat1 = "" Then
                    flat1 = 0
                    SaveSetting("Drarador2004", "Karim_Nader", "flat1", flat1)
                End If
                '// this block of code will create the key if it does not exist
                Using createdKey As RegistryKey = My.Computer.Registry.CurrentUser.CreateSubKey(SettingsKey)
                End Using

                '// open the registry key for writing
                Using openedKey As RegistryKey = My.Computer.Registry.CurrentUser.OpenSubKey(SettingsKey, True)
                End Using
                ' lviw is 1 only while the language check box is set from the stored close_lan,
                ' and it is reset to 0 right after.
                lviw = 1
                If close_lan = CDbl("1") Then
                    CheckBoxItem1.Checked = True
                ElseIf close_lan = CDbl("2") Then
                    CheckBoxItem2.Checked = True
                End If
                lviw = 0
                If close_lan = CDbl("1") Then
                    tarkhname = "غير مسجل"
                ElseIf close_lan = CDbl("2") Then
                    tarkhname = "Unregistered"
                ElseIf close_lan = CDbl("3") Then
                    tarkhname = "غير مسجل"
                End If
                If regserial = CDbl(100) Then
                    come_from = 3
                End If
                ' Without a stored server, loading stops after showing GroupBox12 and focusing
                ' Button20, so no database work happens. The Catch below takes the same path for
                ' any failure while reading settings.
                If server_name = "" Then
                    server_exist = 1
                    SaveSetting("Drarador2004", "Karim_Nader", "close_lan", CStr(close_lan))
                    Me.GroupBox12.Visible = True
                    Me.GroupBox12.BringToFront()
                    Button20.Select()
                    Exit Sub
                End If
            Catch ex As Exception
                server_exist = 1
                SaveSetting("Drarador2004", "Karim_Nader", "close_lan", CStr(close_lan))
                Me.GroupBox12.Visible = True
                Me.GroupBox12.BringToFront()
                Button20.Select()
                Exit Sub
            End Try

            ' Unlike date1, dateBAK contains no slash, so it can be used inside a file name.
            date1 = Format(Today, "yyyy/MM/dd")
            dateBAK = Format(Today, "yyyy.MM.dd")

            '-----------------Create Drarador Folder in drive 
            Try
                ' MkDir fails when the folder already exists or cannot be made, and each empty
                ' Catch lets loading go on in either case.
                MkDir(file_loc & "\RALROTEC Drarador\Back up")
            Catch ex As Exception

            End Try
            Try
                MkDir(pp1 & "My Data")
            Catch ex As Exception

            End Try
            Try

                ' The master connection is opened once here and kept in oCmd_CSMD until closing.
                ' Any failure to reach the server shows GroupBox10 and stops loading.
                CSMD = "Data Source=" & server_name & ";Integrated Security=SSPI;Initial Catalog=master;;connect timeout = 50"
                oCmd_CSMD = New SqlCommand
                oCmd_CSMD.Connection = New SqlConnection(CSMD)
                oCmd_CSMD.CommandTimeout = 1000
                oCmd_CSMD.Connection.Open()
                strSQL = "select * from sysdatabases"
                ' The adapter is given the connection string rather than oCmd_CSMD's connection,
                ' so Fill opens and closes a connection of its own.
                data_adapter = New SqlClient.SqlDataAdapter(strSQL, CSMD)
                data_set = New DataSet
                data_adapter.Fill(data_set)
                kk1 = data_set.Tables(0).Rows.Count - 1

            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A5000")
                GroupBox10.Visible = True
                GroupBox10.BringToFront()
                Exit Sub
            End Try


            Try
                strSQL = "select * from sysdatabases"
                data_adapter = New SqlClient.SqlDataAdapter(strSQL, CSMD)
                data_set = New DataSet
                data_adapter.Fill(data_set)
                kk1 = data_set.Tables(0).Rows.Count - 1

                ' kk1 is the last row index, so with 6 databases listed the loop visits indexes 0
                ' to 5.
                For i = 0 To kk1
                    data_row = data_set.Tables(0).Rows(i)

                    Dim dbname As String = data_row("name")
                    If dbname = "dsorce" Then
                        k = 1
                    End If
                    If dbname = "qui" Then
                        l = 1
                    End If
                Next
                If k = 0 Then
                    ' Both deletions share one Try, so a failure on the log file also skips
                    ' deleting the data file, and the error is ignored.
                    Try
                        Kill(pp1 & "My Data\dsorce_log.LDF")
                        Kill(pp1 & "My Data\dsorce_data.mdf")
                    Catch ex As Exception

                    End Try
                    CreateDatabase(CSMD, "dsorce", True)
                    CSDD = "Data Source=" & server_name & ";Integrated Security=SSPI;Initial Catalog=" & "dsorce" & ";;connect timeout = 50"
                    oCmd_CSDD = New SqlCommand
                    oCmd_CSDD.Connection = New SqlConnection(CSDD)
                    oCmd_CSDD.CommandTimeout = 1000
                    oCmd_CSDD.Connection.Open()
                    ' A new dsorce gets its four tables, and the sys table gets its starting row
                    ' through Form1.insert_record10.
                    insert_table10("data_base")
                    insert_table49("regestration")
                    insert_table68("bak")
                    insert_table69("sys")

                    Form1.insert_record10("sys", CStr(1), CStr(0), CStr(1), CStr(0), CStr(1), CStr(1), CStr(1), CStr(0), CStr(1), CStr(0))
                Else
                    CSDD = "Data Source=" & server_name & ";Integrated Security=SSPI;Initial Catalog=" & "dsorce" & ";;connect timeout = 50"
                    oCmd_CSDD = New SqlCommand
                    oCmd_CSDD.Connection = New SqlConnection(CSDD)
                    oCmd_CSDD.CommandTimeout = 1000
                    oCmd_CSDD.Connection.Open()
                End If

                Try
                    ' kk1 = 0 means exactly one row has sys1 = 1; only then is flat2 read from
                    ' sys6, and otherwise flat2 keeps its earlier value.
                    strSQL1 = "select * from sys where sys1 = 1"
                    data_adapter1 = New SqlClient.SqlDataAdapter(strSQL1, CSDD)
                    data_set1 = New DataSet
                    data_adapter1.Fill(data_set1)
                    kk1 = data_set1.Tables(0).Rows.Count - 1
                    If kk1 = 0 Then
                        data_row1 = data_set1.Tables(0).Rows(kk1)

                        flat2 = data_row1("sys6")
                    End If
                Catch ex As Exception
                    ' If the first query fails, the sys table and its default row are created and
                    ' the read is retried. The retry sits outside any inner Try, so a second
                    ' failure reaches this block's outer Catch and skips the qui setup.
                    insert_table69("sys")
                    Form1.insert_record10("sys", CStr(1), CStr(0), CStr(1), CStr(0), CStr(1), CStr(1), CStr(1), CStr(0), CStr(1), CStr(0))
                    strSQL1 = "select * from sys where sys1 = 1"
                    data_adapter1 = New SqlClient.SqlDataAdapter(strSQL1, CSDD)
                    data_set1 = New DataSet
                    data_adapter1.Fill(data_set1)
                    kk1 = data_set1.Tables(0).Rows.Count - 1
                    If kk1 = 0 Then
                        data_row1 = data_set1.Tables(0).Rows(kk1)

                        flat2 = data_row1("sys6")
                    End If
                End Try

                Try
                    demo1 = Gf()
                    ' A demo1 of 0 shows tarkhname and leaves through Exit Try, which skips
                    ' forcing demo1 and not_yet to 1 below.
                    If demo1 = CDbl("0") Then
                        ToolStripStatusLabel2.Text = tarkhname
                        Exit Try
                    ElseIf demo1 = CDbl("1") And ver_net = "1" Then
                        MsgBox("الرجاء التأكد من وصل دارة الحماية", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
                        End
                    End If
                    demo1 = 1
                    not_yet = 1
                    ' After demo1 is forced to 1, the process ends whenever flat1 is "1" while the
                    ' sys6 value in flat2 is "0".
                    If demo1 = CDbl("1") And flat1 = "1" And flat2 = "0" Then
                        MsgBox("عذراً لا يمكن فتح البرنامج الآن الرجاء الإتصال بقسم الدعم الفني للشركة", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
                        End
                    End If
                Catch ex As Exception
                    MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2522")
                End Try

                ' Missing qui is handled like dsorce: leftover files are removed, the database is
                ' created and every working table is added; tcom, tcom1 and tcom2 are built by the
                ' same insert_table14.
                If l = 0 Then
                    Try
                        Kill(pp1 & "My Data\qui_log.LDF")
                        Kill(pp1 & "My Data\qui_data.mdf")
                    Catch ex As Exception

                    End Try
                    CreateDatabase(CSMD, "qui", True)
                    CSQD = "Data Source=" & server_name & ";Integrated Security=SSPI;Initial Catalog=" & "qui" & ";;connect timeout = 50"
                    oCmd_CSQD = New SqlCommand
                    oCmd_CSQD.Connection = New SqlConnection(CSQD)
                    oCmd_CSQD.CommandTimeout = 1000
                    oCmd_CSQD.Connection.Open()
                    insert_table11("tfirst")
                    insert_table12("tdebt")
                    insert_table13("tcredit")
                    insert_table14("tcom")
                    insert_table14("tcom1")
                    insert_table14("tcom2")
                    insert_table15("tbalance")
                    insert_table_rh6("rh6")
                    insert_table16("tebook1")
                    insert_table17("tebook")
                    insert_table19("tbill")
                    insert_table20("tbill1")
                    insert_table21("tbond")
                    insert_table22("tbond1")
                    insert_table23("acounts1")
                    insert_table233("account2")
                    insert_table333("acounts3")
                    insert_table24("balshow")
                    insert_table244("abd")
                    insert_table_h("hamza")
                    insert_table_s("sthade")
                    insert_table246("roro")
                    insert_table25("mbuzy")
                    insert_table271("baldate")
                    insert_table31("overbal")
                    insert_table38("tmov")
                    insert_table39("acoshow")
                    insert_table361("inven")
                    insert_table37("mchange")
                    insert_table40("profit")
                    insert_table51("daily")
                    insert_table43("mprofit")
                    insert_table44("mmprofit")
                    insert_table433("mprofit1")
                    insert_table45("mpro")
                    insert_table33("slowmat")
                    insert_table35("cdraw")
                    insert_table46("matmov")
                    insert_table47("plist")
                    insert_table115("oopay")
                    insert_table_q01("strmovq")
                    insert_table_q02("quia")
                Else
                    CSQD = "Data Source=" & server_name & ";Integrated Security=SSPI;Initial Catalog=" & "qui" & ";;connect timeout = 50"
                    oCmd_CSQD = New SqlCommand
                    oCmd_CSQD.Connection = New SqlConnection(CSQD)
                    oCmd_CSQD.CommandTimeout = 1000
                    oCmd_CSQD.Connection.Open()
                End If
            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1006")
            End Try
            Try
                DataGridView1.Visible = True
                ' An empty data_base table disables Label1, enables Label26, sets dbname to "Data"
                ' and returns, so the registration check and lod_dw do not run.
                strSQL = "select * from data_base ORDER BY dname "
                data_adapter = New SqlClient.SqlDataAdapter(strSQL, CSDD)
                data_set = New DataSet
                data_adapter.Fill(data_set)
                If data_set.Tables(0).Rows.Count - 1 < 0 Then
                    Label1.Enabled = False
                    Label26.Enabled = True
                    dbname = "Data"
                    Exit Sub

                End If

            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1178")
            End Try
            Try
                ' With no stored serial every registration row is selected; the @serial parameter
                ' is still added below, but that query text has no placeholder for it.
                If regserial = "" Then
                    strSQL = "select * from regestration"
                Else
                    strSQL = "select * from regestration where serial = @serial"
                End If

                data_adapter = New SqlClient.SqlDataAdapter(strSQL, CSDD)
                data_adapter.SelectCommand.Parameters.AddWithValue("@serial", regserial)
                data_set = New DataSet
                data_adapter.Fill(data_set)
                kk = data_set.Tables(0).Rows.Count - 1


                ' Only the last returned row is used, since kk is the last row index.
                If kk >= 0 Then
                    data_row = data_set.Tables(0).Rows(kk)

                    owner1 = data_row("nname")
                    reg_num1 = data_row("regnum1")
                    reg_num2 = data_row("regnum2")
                    reg_num3 = data_row("regnum3")
                    reg_num4 = data_row("regnum4")
                    reg_num5 = data_row("regnum5")
                    ' ver_kind is the final character of regnum1, so "12345" gives "5".
                    ver_kind = reg_num1.Substring(reg_num1.Length - 1, 1)
                    rand1 = data_row("unum1")
                    rand2 = data_row("unum5")
                    Call Get_EveryThing(owner1, reg_num1)
                    demo1 = In_code1(reg_num1, reg_num2, reg_num3, reg_num4, reg_num5)

                End If
                ' When demo1 is 1, Gf is called again; if it still gives 1, the registration row
                ' with this serial is deleted, and if it gives 0 the status shows tarkhname.
                If demo1 = 1 Then
                    demo1 = Gf()
                    ToolStripStatusLabel2.Text = tarkhname
                End If
                If demo1 = 1 Then
                    delet_record100("regestration", "serial", regserial)
                ElseIf demo1 = 0 Then
                    ToolStripStatusLabel2.Text = tarkhname
                End If

            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1179")
            Finally

                ' Being in Finally, the backup folder on drive_bak is attempted whether or not the
                ' registration read failed, but only when drive_bak is set.
                If Not drive_bak = "" Then
                    Try
                        MkDir(drive_bak & "\RALROTEC Drarador\Back up")
                    Catch ex As Exception

                    End Try
                End If
            End Try
            lod_dw()
            ' Only when the run state is still 1 and kkk2 is at least 2 are Label17 disabled and
            ' the Arabic limited-version text shown.
            If demo1 = 1 Then
                If kkk2 >= 2 Then
                    Label17.Enabled = False
                    ToolStripStatusLabel2.Text = "نسخة عرض محدودة"
                End If

            End If
            Me.StatusStrip1.BringToFront()
        Catch ex As Exception
            ' Any error not caught by an inner block ends loading here with a message, skipping
            ' the remaining steps.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1248")
        End Try

    End Sub


End Class
