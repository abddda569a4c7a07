' Part of Form1 that runs SQL Server updates, deletes, backups and database creation, and that
' handles the form's load, activate and close events and a camera snapshot flow. Each data method
' replaces the shared oCmd field with a new command and connection, runs one statement, closes the
' connection in Finally and shows any error in a message box with its own code. Camera frames
' arrive in PictureBox6. Timer3 moves one frame into PictureBox7 and stops the feed, then Timer4
' has Process11_Exited store it as a PNG row in drarador_ph06. Form1_Load sets the dates and
' cultures and then enables Timer2, whose single tick runs the subscription date checks.
Imports System.Data.SqlClient
Imports System.Threading
Imports System.IO
Imports System.Data.OleDb
Imports System.IO.Ports
Imports ZXing
Imports ZXing.Common
Imports System.Drawing.Printing
Imports Microsoft.Reporting.WinForms
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports System.Net.Mail
Imports System.Security.Cryptography
Imports System.Drawing.Imaging
Imports System.Media
Imports System.Data.SqlTypes
Imports QRCoder
Imports System.Net
Imports System.Management

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Updates comp, dba01, otime, dba07 and dba08 in every row of table_name whose dname equals
    ''' t6. Any argument that is Nothing is sent as an empty string, not NULL, so a Nothing t6
    ''' matches only rows whose dname is ''. table_name is placed into the statement text as given,
    ''' while all values go through parameters.
    ''' </summary>
    Public Sub update_record601(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String, ByVal t5 As String, ByVal t6 As String)
        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSDD)
        Try
            oCmd.Connection.Open()
            Dim qry_up = ("update " & table_name & " set comp = @t1, dba01 = @t2, otime = @t3, dba07 = @t4, dba08 = @t5 where dname = @t6")
            Dim nku1 = New SqlCommand(qry_up, oCmd.Connection)
            nku1.Parameters.AddWithValue("@t1", If(t1, ""))
            nku1.Parameters.AddWithValue("@t2", If(t2, ""))
            nku1.Parameters.AddWithValue("@t3", If(t3, ""))
            nku1.Parameters.AddWithValue("@t4", If(t4, ""))
            nku1.Parameters.AddWithValue("@t5", If(t5, ""))
            nku1.Parameters.AddWithValue("@t6", If(t6, ""))
            nku1.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A5206")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Backs up database data_name to the file new_name over the CSMD connection. A database name
    ''' cannot be a parameter, so it is bracket-quoted with each ] doubled; for example "a]b"
    ''' becomes [a]]b]. The path can be a parameter, so it is one. The 1000-second timeout leaves
    ''' room for large databases. On failure it hides GroupBox7, resets Label119's caption and sets
    ''' back_up to "0" before showing the error.
    ''' </summary>
    Public Sub backup_data(ByVal data_name As String, ByVal new_name As String)
        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSMD)
        Dim Cmd1 As New SqlCommand("", oCmd.Connection)
        Try
            oCmd.Connection.Open()
            Cmd1.CommandText = "backup database [" + Replace(data_name, "]", "]]") + "] to disk = @disk"
            Cmd1.Parameters.AddWithValue("@disk", If(new_name, ""))
            Cmd1.CommandTimeout = 1000
            Cmd1.ExecuteNonQuery()
        Catch ex As Exception
            GroupBox7.Visible = False
            GroupBox7.SendToBack()
            Label119.Text = "التالي"
            back_up = "0"
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1255")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Backs up data_name into the Back up folder under file_loc over the CSUD connection. The file
    ''' name is new_name with a space before it and ".Bak" after it, so new_name "d1" gives
    ''' "...\Back up\ d1.Bak". data_name goes into the statement as given, so it must already be a
    ''' valid database name as written.
    ''' </summary>
    Public Sub backup_data1(ByVal data_name As String, ByVal new_name As String)
        Try
            ' Deletes any earlier file at that path and ignores the error if there is none,
            ' because BACKUP by default appends to an existing file instead of replacing it. The
            ' path here is upper-cased, which still names the same file on Windows'
            ' case-insensitive file system.
            Kill(file_loc.ToUpper + "\MWCS Drarador\Back up\ " + new_name + ".Bak")
        Catch ex As Exception
        End Try

        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSUD)
        Dim Cmd1 As New SqlCommand("", oCmd.Connection)
        Try
            oCmd.Connection.Open()
            Cmd1.CommandText = "backup database " + data_name + " to disk = @disk"
            Cmd1.Parameters.AddWithValue("@disk", file_loc & "\MWCS Drarador\Back up\ " & new_name & ".Bak")
            Cmd1.CommandTimeout = 1000
            Cmd1.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1252")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Works like backup_data1 but writes under drive_bak instead of file_loc. It does nothing at
    ''' all when drive_bak is empty or "CPU".
    ''' </summary>
    Public Sub backup_data2(ByVal data_name As String, ByVal new_name As String)
        If drive_bak = "" Or drive_bak = "CPU" Then
            Return
        End If
        Try
            ' The MkDir error is ignored so that an existing folder does not stop the backup. Any
            ' other folder problem shows up only later, as the BACKUP error message.
            MkDir(drive_bak + "\MWCS Drarador\Back up")
        Catch ex As Exception
        End Try
        Try
            Kill(drive_bak + "\MWCS Drarador\Back up\ " + new_name + ".Bak")
        Catch ex As Exception
        End Try

        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSUD)
        Dim Cmd1 As New SqlCommand("", oCmd.Connection)
        Try
            oCmd.Connection.Open()
            Cmd1.CommandText = "backup database " + data_name + " to disk = @disk"
            Cmd1.Parameters.AddWithValue("@disk", drive_bak & "\MWCS Drarador\Back up\ " & new_name & ".Bak")
            Cmd1.CommandTimeout = 1000
            Cmd1.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1451")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub

    ''' <summary>
    ''' This handler and the two below only forward to the matching ButtonItem handlers, so a click
    ''' on the label or toolbar button runs exactly the same code as the menu item.
    ''' </summary>
    Private Sub Label17_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label17.Click
        ButtonItem0102_Click(sender, e)
    End Sub

    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        ButtonItem0101_Click(sender, e)
    End Sub

    Private Sub ToolStripButton2_Click(sender As Object, e As EventArgs) Handles ToolStripButton2.Click
        ButtonItem0104_Click(sender, e)
    End Sub


    ''' <summary>
    ''' Both checks run on every activation. When nfez is 2, the date-driven views are reloaded for
    ''' the end of MonthCalendar1's selection, formatted yyyy/MM/dd. When desk is 10, the
    ''' ToolStripButton9 click handler runs. Any exception is swallowed, so activation never shows
    ''' an error.
    ''' </summary>
    Private Sub Form1_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        Try
            If nfez = 2 Then
                date3 = Format(MonthCalendar1.SelectionEnd, "yyyy/MM/dd")
                hrk_yamwea(date3)
                get_diary(date3)
                load_view(date3)
                dily()
            End If

            If desk = 10 Then

                ToolStripButton9_Click(sender, e)

            End If
        Catch ex As Exception
        End Try

    End Sub

    ''' <summary>
    ''' Stores the image in PictureBox7 as a PNG row in drarador_ph06. The row also holds the date,
    ''' the 12-hour time, tarkhname, the machine's host name, a yyyyMMddHHmmss stamp and CHK01,
    ''' which Form1_Load reads from the settings store. Path_txt is always written as an empty
    ''' string. With no image the method returns before any database work.
    ''' </summary>
    Private Sub Process11_Exited(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Process11.Exited
        Try
            Dim selectedSource As String = ""
            If PictureBox7.Image Is Nothing Then Return

            Dim txt04 As String = Format(Now, "yyyy/MM/dd")
            Dim txt05 As String = Format(Now, "hh:mm:ss tt")
            Dim txt06 As String = Format(Now, "HHmmss")
            Dim txt07 As String = tarkhname
            Dim txt08 As String = Dns.GetHostName()
            ' The two Format calls are joined into one stamp: at 14:05:09 taa02 gets "02:05:09 PM"
            ' and taa05 ends in "140509".
            Dim txt09 As String = Format(Now, "yyyyMMdd") & Format(Now, "HHmmss")
            Dim txt10 As String = CHK01
            Dim cn As SqlConnection
            cn = Nothing
            Dim mstream As New System.IO.MemoryStream()
            If PictureBox7.Image Is Nothing Then Exit Sub
            PictureBox7.Image.Save(mstream, System.Drawing.Imaging.ImageFormat.Png)
            Dim arrImage() As Byte = mstream.ToArray()
            cn = New SqlConnection(CSLSD)
            Dim cmd1 As New SqlCommand("INSERT INTO drarador_ph06 (photo,Path_txt,taa01,taa02,taa03,taa04,taa05,taa06 ) VALUES ( @Image,@Path_txt,@taa01,@taa02,@taa03,@taa04,@taa05,@taa06)", cn)
            ' The bytes go in as SqlDbType.Image with their exact length.
            Dim perampic As New SqlParameter("@Image", SqlDbType.Image, arrImage.Length)
            perampic.Value = arrImage
            cmd1.Parameters.Add(perampic)
            cmd1.Parameters.AddWithValue("@Path_txt", If(selectedSource, ""))
            cmd1.Parameters.AddWithValue("@taa01", If(txt04, ""))
            cmd1.Parameters.AddWithValue("@taa02", If(txt05, ""))
            cmd1.Parameters.AddWithValue("@taa03", If(txt07, ""))
            cmd1.Parameters.AddWithValue("@taa04", If(txt08, ""))
            cmd1.Parameters.AddWithValue("@taa05", If(txt09, ""))
            cmd1.Parameters.AddWithValue("@taa06", If(txt10, ""))
            cn.Open()
            cmd1.ExecuteNonQuery()
            cn.Close()

            ' Timer4 calls this method while doo_tim4 is still 1, so a timed snapshot stays on
            ' screen after it is stored. Any other call clears the picture, and a later call then
            ' finds no image and inserts nothing.
            If doo_tim4 <> 1 Then
                PictureBox7.Image = Nothing
                PictureBox7.ImageLocation = ""
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A5503")
        End Try
    End Sub

    ''' <summary>
    ''' Everything here runs only when close_ii is 1. If dont_bak is "0", the close is cancelled and
    ''' GroupBox6 is shown with Button1 focused. The steps after that still run even when the close
    ''' is cancelled: a pending snapshot is stored and Process9_Exited is called.
    ''' </summary>
    Private Sub Form1_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If close_ii = 1 Then
            If dont_bak = "0" Then
                GroupBox6.Visible = True
                GroupBox6.BringToFront()
                Button1.Select()
                e.Cancel = True
            End If
            Process11_Exited(sender, e)

            Try
                ' Process9_Exited sees Status_Drarador as "OUT" only during this call. It is reset
                ' right after.
                Status_Drarador = "OUT"
                Process9_Exited(sender, e)
                Status_Drarador = "NOTHING"
            Catch ex As Exception
            End Try

            ' Keeps close_lan in the per-user Visual Basic settings store under the same section
            ' that Timer2 uses for "ver".
            SaveSetting("Drarador2004", "Karim_Nader", "close_lan", close_lan)
            Try
                ' If one of these first three closes throws, the later ones are skipped and a
                ' message is shown. The last two are guarded on their own, so their failures are
                ' silent. oCmd holds whichever command the most recent data method created.
                oCmd_CSDD.Connection.Close()
                oCmd_CSMD.Connection.Close()
                oCmd_CSQD.Connection.Close()
                Try
                    oCmd.Connection.Close()
                    oCmd_CSUD.Connection.Close()
                Catch ex As Exception
                End Try
            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2943")
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Maps Environment.OSVersion to a Windows name by major and minor number; 6.1 gives "Windows
    ''' 7" and 10.x gives "Windows 10". Major 6 minor 0 is reported as "Windows Server 2008". Any
    ''' platform other than Win32NT gives "Unknown".
    ''' </summary>
    Public Function GetVersion() As String
        Dim retVal As String
        Dim objOSDetails As OperatingSystem
        objOSDetails = Environment.OSVersion
        With objOSDetails
            Select Case .Platform
                Case PlatformID.Win32NT
                    Select Case .Version.Major
                        Case 3
                            retVal = "Windows NT 3.51"
                        Case 4
                            retVal = "Windows NT 4.0"
                        Case 5
                            Select Case .Version.Minor
                                Case 0
                                    retVal = "Windows 2000"
                                Case 1
                                    retVal = "Windows XP"
                                Case 2
                                    retVal = "Windows Server 2003"
                            End Select
                        Case 6
                            Select Case .Version.Minor
                                Case 0
                                    retVal = "Windows Server 2008"
                                Case 1
                                    retVal = "Windows 7"
                                Case 2
                                    retVal = "Windows 8"
                                Case 3
                                    retVal = "Windows 8.1"
                            End Select
                        Case 10
                            retVal = "Windows 10"
                    End Select
                Case Else
                    retVal = "Unknown"
            End Select
        End With
        Return retVal
    End Function

    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            CHK01 = GetSetting("DorroRio", "Birth", "MM", "")
            pro_ver1 = 1001
            ButtonItem1509.Text = kyky
            ' Reads the user's Windows calendar type setting, which decides the order in which the
            ' two dates below are computed.
            Dim reg_value As String = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Control Panel\International", "iCalendarType", Nothing)

            ' Both branches format Hijri_date under ar-SA with a Hijri calendar and miladi_date
            ' under en-US with a Gregorian calendar. They differ only in order: the first branch
            ' leaves en-US as the thread culture, and the second leaves ar-SA. Any other value
            ' sets neither date.
            If reg_value = "10" Or reg_value = "1" Or reg_value = "12" Or reg_value = "2" Then
                Dim Ci As New Globalization.CultureInfo("AR-SA")

                Threading.Thread.CurrentThread.CurrentCulture = Ci
                Try
                    ' The calendar change takes effect even though the culture was already
                    ' assigned, because the thread holds this same CultureInfo object and a
                    ' culture made with New can be changed.
                    Ci.DateTimeFormat.Calendar = New Globalization.HijriCalendar
                Catch ex As ArgumentOutOfRangeException
                    ' Mono's ar-SA takes no other calendar than its own Umm al-Qura one (Hijri too), which stays.
                End Try
                Ci.NumberFormat.DigitSubstitution = Globalization.DigitShapes.NativeNational

                Hijri_date = Format(DateTime.Now, "yyyy/MM/dd")

                Dim Ciu As New Globalization.CultureInfo("en-us")

                Threading.Thread.CurrentThread.CurrentCulture = Ciu
                Ciu.DateTimeFormat.Calendar = New Globalization.GregorianCalendar
                Ciu.NumberFormat.DigitSubstitution = Globalization.DigitShapes.NativeNational
                miladi_date = Format(DateTime.Now, "yyyy/MM/dd")
            ElseIf reg_value = "6" Or reg_value = "0" Or reg_value = "23" Then
                Dim Ciu As New Globalization.CultureInfo("en-us")
                Threading.Thread.CurrentThread.CurrentCulture = Ciu
                Ciu.DateTimeFormat.Calendar = New Globalization.GregorianCalendar
                Ciu.NumberFormat.DigitSubstitution = Globalization.DigitShapes.NativeNational
                miladi_date = Format(DateTime.Now, "yyyy/MM/dd")

                Dim Ci As New Globalization.CultureInfo("AR-SA")
                Threading.Thread.CurrentThread.CurrentCulture = Ci
                Try
                    Ci.DateTimeFormat.Calendar = New Globalization.HijriCalendar
                Catch ex As ArgumentOutOfRangeException
                    ' Mono's ar-SA takes no other calendar than its own Umm al-Qura one (Hijri too), which stays.
                End Try
                Ci.NumberFormat.DigitSubstitution = Globalization.DigitShapes.NativeNational
                Hijri_date = Format(DateTime.Now, "yyyy/MM/dd")
            End If

            ' Everything from here to the end of the Try depends on the dates above. Any failure
            ' in this block is swallowed, so the labels may keep their designer text.
            TXT_T = fyhtr()

            Label186.Text = miladi_date
            Label102.Text = Hijri_date

            ToolStripLabel5.Text = Format(Today, "dddd")
            ToolStripLabel4.Text = miladi_date
            ToolStripLabel6.Text = Hijri_date

        Catch ex As Exception
        End Try

        ' Process1_Exited and the steps after it are outside the Try, so an exception here is not
        ' swallowed the way errors in the date setup are.
        Process1_Exited(sender, e)

        TextBox20.Text = acc_code & "@"
        chek_ver()
        ButtonItem106.Visible = False

        If tarkhname <> "مؤسسة المثال" Then
            ' These registry writes change the current user's Windows short date and AM/PM
            ' symbols, so they also affect other programs that user runs. The short date is not
            ' written for one particular tarkhname value.
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Control Panel\International", "sShortDate", "yyyy/MM/dd")
        End If

        hek_on()
        My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Control Panel\International", "s1159", "AM")
        My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Control Panel\International", "s2359", "PM")
        ' Timer2's handler turns itself off on its first tick, so the subscription checks run
        ' once, shortly after the form loads.
        Timer2.Enabled = True

        ' TextBox20 and ToolStripButton18 can be used only for two specific tarkhname values.
        If tarkhname = "خالد التجريبي" Or tarkhname = "Master" Then
            TextBox20.Enabled = True
            ToolStripButton18.Enabled = True
        Else
            TextBox20.Enabled = False
            ToolStripButton18.Enabled = False
        End If

        ' If CheckBoxItem2 is checked while ButtonItem01 still has the Arabic caption "&ملف", the
        ' language settings are treated as inconsistent: a notice is shown and CheckBoxItem1 is
        ' checked.
        If CheckBoxItem2.Checked AndAlso ButtonItem01.Text = "&ملف" Then
            MsgBox("يوجد خطأ في الاعدادات اللغة الافتراضية للبرنامج سيتم معالجة الامر آليا أو اتصل بالدعم الفني في بلدك للتحقق", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
            CheckBoxItem1.Checked = True
        End If
        Process12_Exited(sender, e)
    End Sub

    ''' <summary>
    ''' Runs on the video source's thread once per frame. The frame is cloned because AForge
    ''' releases its own frame after the handler returns. BeginInvoke hands the bitmap to the UI
    ''' thread without blocking capture, and the previous bitmap is disposed only after it has been
    ''' replaced, so each frame is released exactly once.
    ''' </summary>
    Sub FinalVideo_NewFrame(ByVal sender As Object, ByVal eventArgs As AForge.Video.NewFrameEventArgs)
        Try
            Dim bitmap As System.Drawing.Bitmap = CType(eventArgs.Frame.Clone(), Bitmap)
            PictureBox6.BeginInvoke(New Action(Sub()
                                                   Dim old As Image = PictureBox6.Image
                                                   PictureBox6.Image = bitmap
                                                   If old IsNot Nothing Then old.Dispose()
                                               End Sub))
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Only when doo_tim4 is 1 does this store the snapshot, reset the flag and stop the timer.
    ''' Otherwise the timer keeps ticking until the flag is set.
    ''' </summary>
    Private Sub Timer4_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer4.Tick
        If doo_tim4 = 1 Then
            Process11_Exited(sender, e)
            doo_tim4 = 0
            Timer4.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' On the first tick that finds a frame, the bitmap moves to PictureBox7. PictureBox6 is then
    ''' set to Nothing without disposing it, so the bitmap stays valid in PictureBox7. The camera is
    ''' stopped and Timer4 is started.
    ''' </summary>
    Private Sub Timer3_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer3.Tick
        Try
            If PictureBox6.Image IsNot Nothing Then
                PictureBox7.Image = PictureBox6.Image
                FinalVideo.Stop()
                PictureBox6.Image = Nothing
                PictureBox6.ImageLocation = ""
                Timer4.Enabled = True
            End If
        Catch ex As Exception
        End Try

    End Sub

    ''' <summary>
    ''' Form224 is created on every tick but shown only when renewal is offered or the service
    ''' period has ended.
    ''' </summary>
    Private Sub Timer2_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer2.Tick
        Dim trk As New Form224
        Try
            Timer2.Enabled = False
            ' An empty ver_net or "1" needs no check, and demo1 equal to 1 skips all checks.
            If ver_net = "" Or ver_net = "1" Then Return
            If demo1 <> 1 Then
                ' ver_net is compared with the number 1, so "2" and "3" both count as greater.
                ' Whenever status is neither "AZ" nor "WS", this branch takes them: it clears the
                ' stored "ver" setting and reloads ver_net, which is then "". The two date
                ' branches below are therefore reached only when status is "AZ" or "WS".
                If ver_net > 1 And status <> "AZ" And status <> "WS" Then
                    SaveSetting("Drarador2004", "Karim_Nader", "ver", "")
                    ver_net = GetSetting("Drarador2004", "Karim_Nader", "ver", "")
                ElseIf ver_net = "2" Then
                    ' A vld_date1 of "open97" skips the date checks. From clod_Ddate to
                    ' clod_Ddate1, the user is asked to renew, and Yes opens Form224. Before
                    ' clod_Ddate, the main controls are disabled and Form224 opens without asking.
                    ' A close_lan other than "1", "2" or "3" gets no prompt.
                    If vld_date1 <> "open97" Then
                        If vld_date1 <= clod_Ddate1 Then
                            If vld_date1 <= clod_Ddate1 And vld_date1 >= clod_Ddate Then
                                If close_lan = "1" Or close_lan = "3" Then
                                    If System.Windows.Forms.MessageBox.Show("نشكر لكم استخدامكم نظام ليبرا كلاود ونود تذكيركم بتجديد عقد الكلاود قبل تاريخ " & vld_date1 & " وذلك تجنبا لفصل الخدمة الآلي من قبل مزود الخدمة هل ترغب بالتجديد الآن ", "تنبيه", MessageBoxButtons.YesNo) <> Windows.Forms.DialogResult.No Then
                                        trk.Show()
                                    End If
                                ElseIf close_lan = "2" Then
                                    If Windows.Forms.MessageBox.Show("نشكر لكم استخدامكم نظام ليبرا كلاود ونود تذكيركم بتجديد عقد الكلاود قبل تاريخ " & vld_date1 & " وذلك تجنبا لفصل الخدمة الآلي من قبل مزود الخدمة هل ترغب بالتجديد الآن ", "تنبيه", MessageBoxButtons.YesNo) <> Windows.Forms.DialogResult.No Then
                                        trk.Show()
                                    End If
                                End If
                            ElseIf vld_date1 < clod_Ddate Then
                                GroupBox1.Enabled = False
                                GroupBox1.Visible = False
                                DataGridView1.Enabled = False
                                Label2.Enabled = False
                                ButtonItem0101.Enabled = False
                                Label17.Enabled = False
                                ButtonItem0102.Enabled = False
                                Label18.Enabled = False
                                Label19.Enabled = False
                                trk.Show()
                            End If
                        End If
                    End If
                ElseIf ver_net = "3" Then
                    ' Follows the same rules as the "2" branch, with its own prompt text. When the
                    ' service period has ended, this branch leaves GroupBox1, Label18 and Label19
                    ' untouched and sets trtrt to "2" before opening Form224.
                    If vld_date1 <> "open97" Then
                        If vld_date1 <= clod_Ddate1 Then
                            If vld_date1 <= clod_Ddate1 And vld_date1 >= clod_Ddate Then
                                If close_lan = "1" Or close_lan = "3" Then
                                    If System.Windows.Forms.MessageBox.Show("نشكر لكم استخدامكم نظام ليبرا اونلاين ونود تذكيركم بتجديد عقد الاونلاين قبل تاريخ " & vld_date1 & " وذلك تجنبا لفصل الخدمة الآلي من قبل مزود الخدمة هل ترغب بالتجديد ", "تنبيه", MessageBoxButtons.YesNo) <> Windows.Forms.DialogResult.No Then
                                        trk.Show()
                                    End If
                                ElseIf close_lan = "2" Then
                                    If Windows.Forms.MessageBox.Show("نشكر لكم استخدامكم نظام ليبرا اونلاين ونود تذكيركم بتجديد عقد الاونلاين قبل تاريخ " & vld_date1 & " وذلك تجنبا لفصل الخدمة الآلي من قبل مزود الخدمة هل ترغب بالتجديد ", "تنبيه", MessageBoxButtons.YesNo) <> Windows.Forms.DialogResult.No Then
                                        trk.Show()
                                    End If
                                End If
                            ElseIf vld_date1 < clod_Ddate Then
                                DataGridView1.Enabled = False
                                Label2.Enabled = False
                                ButtonItem0101.Enabled = False
                                Label17.Enabled = False
                                ButtonItem0102.Enabled = False
                                trtrt = "2"
                                trk.Show()
                            End If
                        End If
                    End If
                End If
            End If
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Deletes every row of table_name whose nane equals t1, over the CSUD connection. A Nothing t1
    ''' is sent as '' and so matches only rows with an empty nane.
    ''' </summary>
    Public Sub delet_record5(ByVal table_name As String, ByVal t1 As String)
        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSUD)
        Try
            oCmd.Connection.Open()
            Dim qry_up1 = ("delete from " & table_name & " where nane = @t1 ")
            Dim nku1 As New SqlCommand(qry_up1, oCmd.Connection)
            nku1.Parameters.AddWithValue("@t1", If(t1, ""))
            nku1.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2647")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Works the same way as delet_record5 but matches on the serial column. An error here shows
    ''' its own message code.
    ''' </summary>
    Public Sub delet_record(ByVal table_name As String, ByVal t1 As String)
        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSUD)
        Try
            oCmd.Connection.Open()
            Dim qry_up1 = ("delete from " & table_name & " where serial = @t1 ")
            Dim nku1 As New SqlCommand(qry_up1, oCmd.Connection)
            nku1.Parameters.AddWithValue("@t1", If(t1, ""))
            nku1.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1285")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub


    ''' <summary>
    ''' Creates dbName over the CSMD connection. When dropExistent is True, which is the default,
    ''' any existing database with that name is dropped first and its data is lost. The existence
    ''' check passes the name as a parameter, while both DDL statements use the bracket-quoted name
    ''' with ] doubled. If the drop fails, CREATE is never attempted and the error is shown.
    ''' </summary>
    Public Sub CreateDatabase(ByVal connString As String,
            ByVal dbName As String, Optional ByVal dropExistent As Boolean = True)
        Dim scon As New SqlConnection(CSMD)
        Try
            Dim cmd As New SqlCommand("CREATE DATABASE [" & Replace(dbName, "]", "]]") & "]", scon)
            scon.Open()
            If dropExistent Then
                Dim cmdDrop As New SqlCommand("IF EXISTS (SELECT name FROM " &
                   "master.dbo.sysdatabases " & "WHERE name = @dbName" &
                   ") DROP DATABASE [" & Replace(dbName, "]", "]]") & "]", scon)
                cmdDrop.Parameters.AddWithValue("@dbName", If(dbName, ""))
                cmdDrop.ExecuteNonQuery()
            End If
            cmd.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1340")
        Finally
            scon.Close()
        End Try
    End Sub
End Class
