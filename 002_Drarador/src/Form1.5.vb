' Switches the form between its screen layouts, records when a run of Process2 ends, and keeps a
' rotating set of up to ten SQL Server backups of the open database. desktop reads the shared
' fields doo and desk to pick which panels and tool strips are shown, and Process2_Exited and
' start_new set those fields before calling it. When Process2 exits with a database open,
' Process2_Exited writes the close time to the data_base table and may call chk_bak before it
' clears data_base_name. chk_bak fills the first empty slot among bak_1 to bak_10 and calls bak1
' and bak2 to write the same backup to two folders. It then logs the backup name through
' insert_record10, and once every slot is full it removes the bak_1 files and record through Kill
' and delet_record10.
Imports Accessibility
Imports Drarador.Module1
Imports Drarador.Module8
Imports System.Management
Imports System.IO
Imports Microsoft.VisualBasic.FileIO.FileSystem
Imports System.Data.SqlClient
Imports System.Drawing.Text
Imports DevComponents.DotNetBar
Imports DevComponents
Imports System.Runtime.InteropServices
Imports System.Media
Imports DevComponents.AdvTree
Imports DevComponents.DotNetBar.Controls
Imports System.Threading.Thread
Imports System.Windows.Forms.VisualStyles.VisualStyleElement
Imports System.Security.Cryptography
Imports Drarador.Module111111
Imports Drarador.Module5
Imports Drarador.Module3
Imports Drarador.Form32
Imports Drarador.Module12
Imports Drarador.Module4
Imports ZXing
Imports ZXing.Common
Imports ZXing.QrCode
Imports Microsoft.VisualBasic.VBMath
Imports System.Runtime.Serialization.Formatters.Binary
Imports System.Data.OleDb


Partial Public Class Form1
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Applies one screen layout chosen by the shared field desk, after an optional reload of the
    ''' day view controlled by doo; a desk value outside the handled branches leaves every control
    ''' as it was.
    ''' </summary>
    Private Sub desktop()
        Try
            ' doo works as a one-shot switch: at "0" the view is reloaded on every call, while 1
            ' skips the reload once and sets it back to "0", so the next call reloads again.
            If doo = "0" Then
                ' The calendar's SelectionEnd is formatted as year/month/day, and the result is
                ' stored in date3 before dily and load_view use it.
                date3 = Format(MonthCalendar1.SelectionEnd, "yyyy/MM/dd")
                dily()
                load_view(date3)
            ElseIf doo = 1 Then
                doo = "0"
            End If
            ' desk "0" is the main layout: Panel21, Panel14, ToolStrip2 and Panel1 are shown and
            ' Panel22 and Panel19 are hidden.
            If desk = "0" Then
                Panel21.Visible = True
                Panel21.BringToFront()
                Panel22.Visible = False
                Panel22.SendToBack()

                Panel14.Visible = True
                Panel14.BringToFront()
                ToolStrip2.Visible = True
                ToolStrip2.BringToFront()
                ToolStrip3.Visible = False
                ToolStrip3.BringToFront()
                Panel19.Visible = False
                Panel19.SendToBack()


                Panel1.Visible = True
                Panel1.BringToFront()

            ElseIf desk = 1 Then
                ToolStrip3.Visible = True
                ToolStrip3.BringToFront()
                ToolStrip2.Visible = False
                ToolStrip2.BringToFront()
                Panel21.Visible = False
                Panel21.SendToBack()
                ' An exception from showing Panel22 is discarded here, so the rest of this branch
                ' still runs.
                Try
                    Panel22.Visible = True
                    Panel22.BringToFront()
                Catch ex As Exception
                End Try

                ' Panel4 is shown only for desk 1. Every other branch in this frame hides it.
                Panel4.Visible = True
                Panel4.BringToFront()
                Panel5.Visible = True
                Panel5.BringToFront()
                Panel6.Visible = False
                Panel6.SendToBack()
                Panel7.Visible = False
                Panel7.SendToBack()
                Panel9.Visible = False
                Panel9.SendToBack()
                Panel10.Visible = False
                Panel10.SendToBack()
                Panel11.Visible = False
                Panel11.SendToBack()
                Panel14.Visible = False
                Panel14.SendToBack()
                Panel18.Visible = True
                Panel18.BringToFront()
                Panel19.Visible = False
                Panel19.SendToBack()
                Panel20.Visible = False
                Panel20.SendToBack()
            ElseIf desk = 2 Then
                ' desk 2 shows Panel6 as its content panel in place of Panel4.
                ToolStrip3.Visible = True
                ToolStrip3.BringToFront()
                ToolStrip2.Visible = False
                ToolStrip2.BringToFront()
                Panel21.Visible = False
                Panel21.SendToBack()
                Panel22.Visible = True
                Panel22.BringToFront()


                Panel4.Visible = False
                Panel4.SendToBack()
                Panel5.Visible = True
                Panel5.BringToFront()
                Panel6.Visible = True
                Panel6.BringToFront()
                Panel7.Visible = False
                Panel7.SendToBack()
                Panel9.Visible = False
                Panel9.SendToBack()
                Panel10.Visible = False
                Panel10.SendToBack()
                Panel11.Visible = False
                Panel11.SendToBack()
                Panel14.Visible = False
                Panel14.SendToBack()
                Panel18.Visible = True
                Panel18.BringToFront()
                Panel19.Visible = False
                Panel19.SendToBack()
                Panel20.Visible = False
                Panel20.SendToBack()
            ElseIf desk = 3 Then
                ' desk 3 shows Panel7 as its content panel.
                ToolStrip3.Visible = True
                ToolStrip3.BringToFront()
                ToolStrip2.Visible = False
                ToolStrip2.BringToFront()
                Panel21.Visible = False
                Panel21.SendToBack()
                Panel22.Visible = True
                Panel22.BringToFront()
                Panel4.Visible = False
                Panel4.SendToBack()
                Panel5.Visible = True
                Panel5.BringToFront()
                Panel6.Visible = False
                Panel6.SendToBack()
                Panel7.Visible = True
                Panel7.BringToFront()
                Panel9.Visible = False
                Panel9.SendToBack()
                Panel10.Visible = False
                Panel10.SendToBack()
                Panel11.Visible = False
                Panel11.SendToBack()
                Panel14.Visible = False
                Panel14.SendToBack()
                Panel18.Visible = True
                Panel18.BringToFront()
                Panel19.Visible = False
                Panel19.SendToBack()
                Panel20.Visible = False
                Panel20.SendToBack()
            ElseIf desk = 4 Then
                ' desk 4 shows the frame panels only, with Panel4, 6, 7, 9, 10, 11 and 20 all
                ' hidden.
                ToolStrip3.Visible = True
                ToolStrip3.BringToFront()
                ToolStrip2.Visible = False
                ToolStrip2.BringToFront()
                Panel21.Visible = False
                Panel21.SendToBack()
                Panel22.Visible = True
                Panel22.BringToFront()
                Panel4.Visible = False
                Panel4.SendToBack()
                Panel5.Visible = True
                Panel5.BringToFront()
                Panel6.Visible = False
                Panel6.SendToBack()
                Panel7.Visible = False
                Panel7.SendToBack()
                Panel9.Visible = False
                Panel9.SendToBack()
                Panel10.Visible = False
                Panel10.SendToBack()
                Panel11.Visible = False
                Panel11.SendToBack()
                Panel14.Visible = False
                Panel14.SendToBack()
                Panel18.Visible = True
                Panel18.BringToFront()
                Panel19.Visible = False
                Panel19.SendToBack()
                Panel20.Visible = False
                Panel20.SendToBack()
            ElseIf desk = 5 Then
                ' desk 5 shows Panel9 as its content panel.
                ToolStrip3.Visible = True
                ToolStrip3.BringToFront()
                ToolStrip2.Visible = False
                ToolStrip2.BringToFront()
                Panel21.Visible = False
                Panel21.SendToBack()
                Panel22.Visible = True
                Panel22.BringToFront()
                Panel4.Visible = False
                Panel4.SendToBack()
                Panel5.Visible = True
                Panel5.BringToFront()
                Panel6.Visible = False
                Panel6.SendToBack()
                Panel7.Visible = False
                Panel7.SendToBack()
                Panel9.Visible = True
                Panel9.BringToFront()
                Panel10.Visible = False
                Panel10.SendToBack()
                Panel11.Visible = False
                Panel11.SendToBack()
                Panel14.Visible = False
                Panel14.SendToBack()
                Panel18.Visible = True
                Panel18.BringToFront()
                Panel19.Visible = False
                Panel19.SendToBack()
                Panel20.Visible = False
                Panel20.SendToBack()
            ElseIf desk = 6 Then
                ' desk 6 shows Panel10 as its content panel.
                ToolStrip3.Visible = True
                ToolStrip3.BringToFront()
                ToolStrip2.Visible = False
                ToolStrip2.BringToFront()
                Panel21.Visible = False
                Panel21.SendToBack()
                Panel22.Visible = True
                Panel22.BringToFront()
                Panel4.Visible = False
                Panel4.SendToBack()
                Panel5.Visible = True
                Panel5.BringToFront()
                Panel6.Visible = False
                Panel6.SendToBack()
                Panel7.Visible = False
                Panel7.SendToBack()
                Panel9.Visible = False
                Panel9.SendToBack()


                Panel10.Visible = True
                Panel10.BringToFront()
                Panel11.Visible = False
                Panel11.SendToBack()
                Panel14.Visible = False
                Panel14.SendToBack()
                Panel18.Visible = True
                Panel18.BringToFront()
                Panel19.Visible = False
                Panel19.SendToBack()
                Panel20.Visible = False
                Panel20.SendToBack()
            ElseIf desk = 7 Then
                ' desk 7 shows Panel11 as its content panel.
                ToolStrip3.Visible = True
                ToolStrip3.BringToFront()
                ToolStrip2.Visible = False
                ToolStrip2.BringToFront()
                Panel21.Visible = False
                Panel21.SendToBack()
                Panel22.Visible = True
                Panel22.BringToFront()
                Panel4.Visible = False
                Panel4.SendToBack()
                Panel5.Visible = True
                Panel5.BringToFront()
                Panel6.Visible = False
                Panel6.SendToBack()
                Panel7.Visible = False
                Panel7.SendToBack()
                Panel9.Visible = False
                Panel9.SendToBack()
                Panel10.Visible = False
                Panel10.SendToBack()
                Panel11.Visible = True
                Panel11.BringToFront()
                Panel14.Visible = False
                Panel14.SendToBack()
                Panel18.Visible = True
                Panel18.BringToFront()
                Panel19.Visible = False
                Panel19.SendToBack()
                Panel20.Visible = False
                Panel20.SendToBack()
            ElseIf desk = 8 Then

            ElseIf desk = 9 Then
                ' desk 9, which Process2_Exited sets, returns to the main frame like desk "0", but
                ' it hides Panel1 and shows Panel19. The desk 8 branch above changes nothing.
                Panel21.Visible = True
                Panel21.BringToFront()
                Panel22.Visible = False
                Panel22.SendToBack()

                Panel14.Visible = True
                Panel14.BringToFront()
                ToolStrip2.Visible = True
                ToolStrip2.BringToFront()
                ToolStrip3.Visible = False
                ToolStrip3.BringToFront()

                Panel1.Visible = False
                Panel1.SendToBack()

                Panel19.Visible = True
                Panel19.BringToFront()
                ' These three buttons are hidden only in this layout, and no branch in desktop
                ' makes them visible again.
                ButtonItem1204.Visible = False : ButtonItem0205.Visible = False : ButtonItem97.Visible = False

            ElseIf desk = 10 Then
                ' desk 10 shows Panel20 as its content panel. It is the only branch that brings
                ' Panel20 forward.
                ToolStrip3.Visible = True
                ToolStrip3.BringToFront()
                ToolStrip2.Visible = False
                ToolStrip2.BringToFront()
                Panel21.Visible = False
                Panel21.SendToBack()
                Panel22.Visible = True
                Panel22.BringToFront()
                Panel4.Visible = False
                Panel4.SendToBack()
                Panel5.Visible = True
                Panel5.BringToFront()
                Panel6.Visible = False
                Panel6.SendToBack()
                Panel7.Visible = False
                Panel7.SendToBack()
                Panel9.Visible = False
                Panel9.SendToBack()
                Panel10.Visible = False
                Panel10.SendToBack()
                Panel11.Visible = False
                Panel11.SendToBack()
                Panel14.Visible = False
                Panel14.SendToBack()
                Panel18.Visible = True
                Panel18.BringToFront()
                Panel19.Visible = False
                Panel19.SendToBack()
                Panel20.Visible = True
                Panel20.BringToFront()
            End If

            ' Pumps pending window messages so the new layout is painted before control returns to
            ' the caller.
            Application.DoEvents()
        Catch ex As Exception
            ' Any failure in the reload or the layout change is shown with this fixed code rather
            ' than rethrown.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1368")
        End Try
    End Sub

    ''' <summary>
    ''' Runs when Process2 exits, and it has two parts. If a database is open, it records the
    ''' session end and may back the database up. Whether or not one is open, it then switches to
    ''' layout 9 without reloading the day view.
    ''' </summary>
    Private Sub Process2_Exited(sender As Object, e As EventArgs) Handles Process2.Exited
        Dim itime1 As String
        ' An empty data_base_name means no database is open, so nothing is recorded and no backup
        ' is made.
        If data_base_name <> "" Then
            nfez = "0"
            start = 0
            ' f is moved from "0" to 1 here. Any other value of f is left as it is.
            If f = "0" Then : f = 1 : End If
            ' These buttons are disabled once the database is closed, and nothing shown here
            ' enables them again.
            ButtonItem02.Enabled = False
            ButtonItem81.Enabled = False
            ButtonItem03.Enabled = False
            ButtonItem106.Enabled = False
            ButtonItem04.Enabled = False
            ButtonItem34.Enabled = False
            ButtonItem07.Enabled = False
            ButtonItem06.Enabled = False
            ButtonItem12.Enabled = False
            ButtonItem13.Enabled = False
            ButtonItem105.Enabled = False
            ButtonItem104.Enabled = False
            ' Builds a 12-hour time with a fixed suffix. For example, at 15:45 with the designator
            ' "م", t is "03.45" and itime1 is "03.45PM". A designator other than the two Arabic
            ' ones is appended unchanged.
            Dim t As String = Format(Now, "hh.mm")
            Dim tt As String = Format(Now, "tt")
            If tt = "م" Then
                itime1 = t + "PM"
            ElseIf tt = "ص" Then
                itime1 = t + "AM"
            Else
                itime1 = t + tt
            End If
            otime1 = itime1
            ' For these two tarkhname values the row is updated through update_record601. Every
            ' other user goes through update_record6, which also writes Master_acc_code. Both
            ' calls select the row by data_base_name.
            If tarkhname = "Master" Or tarkhname = "سمير الأحمد" Then
                update_record601("data_base", comp_name, date1, otime1, disk_f, tarkhname, data_base_name)
            Else
                update_record6("data_base", comp_name, date1, otime1, Master_acc_code, disk_f, tarkhname, data_base_name)
            End If
            ' A backup is taken when ver_net is empty, or when ver_net is 1 and this machine's
            ' name equals server_name. Any other ver_net value skips the backup.
            If ver_net = "" Then
                chk_bak()
            ElseIf ver_net = 1 AndAlso My.Computer.Name = server_name Then
                chk_bak()
            End If
            ' data_base_name is cleared only after chk_bak, because chk_bak and bak1/bak2 use it
            ' for the database name and the file names.
            Label9.Text = ""
            data_base_name = ""

        End If
        ' doo = 1 makes the desktop call below skip the day-view reload and reset doo to "0".
        doo = 1
        desk = 9
        desktop()
        del = 1
        gvisible = "0"
        GroupBox1.Visible = False
        GroupBox4.Visible = False
        GroupBox4.SendToBack()
        Label116.Text = ToolStripButton2.Text
        ' When no_more is 1, Label2 is disabled on every exit.
        If no_more = 1 Then
            Label2.Enabled = False
        End If

        ' Status_Drarador1 is set to "close" on every exit, whether or not a database was open.
        Status_Drarador1 = "close"

    End Sub
    ''' <summary>
    ''' Writes a backup of data_base_name into the first free slot of the ten bak_ fields. Each slot
    ''' holds a name of the form data_base_name_dateBAK_time, and the same name is used for the file
    ''' and for the bak table row.
    ''' </summary>
    Public Sub chk_bak()
        Try

            ' An empty drive_bak or the value "CPU" turns backups off, so no folder, file or
            ' record is created.
            If drive_bak = "" Or drive_bak = "CPU" Then : Exit Sub : End If
            ' Each MkDir is wrapped so that an existing folder, or any other failure, is ignored
            ' and the backup is still attempted.
            Try

                MkDir(drive_bak + "\" + "RALROTEC Drarador" + "\" + "Back up")
            Catch ex As Exception
            End Try
            Try

                MkDir(file_loc + "\" + "RALROTEC Drarador" + "\" + "Back up")
            Catch ex As Exception
            End Try

            ' Same time suffix rule as in Process2_Exited, written to the shared itime.
            Dim t As String = Format(Now, "hh.mm")
            Dim tt As String = Format(Now, "tt")
            If tt = "م" Then
                itime = t + "PM"
            ElseIf tt = "ص" Then
                itime = t + "AM"
            Else
                itime = t + tt
            End If
            ' Slots are checked in order from bak_1 to bak_10, and only the first empty one is
            ' filled. For example, with bak_1 to bak_3 set, the new backup name goes into bak_4
            ' and a row is added to bak.
            If bak_1 = "" Then
                bak1(data_base_name, data_base_name + "_" + dateBAK + "_" + itime)
                bak2(data_base_name, data_base_name + "_" + dateBAK + "_" + itime)
                bak_1 = data_base_name + "_" + dateBAK + "_" + itime
                insert_record10("bak", data_base_name, bak_1, "", "", "", "", "", "", "", "")
            ElseIf bak_2 = "" Then
                bak1(data_base_name, data_base_name + "_" + dateBAK + "_" + itime)
                bak2(data_base_name, data_base_name + "_" + dateBAK + "_" + itime)
                bak_2 = data_base_name + "_" + dateBAK + "_" + itime
                insert_record10("bak", data_base_name, bak_2, "", "", "", "", "", "", "", "")
            ElseIf bak_3 = "" Then
                bak1(data_base_name, data_base_name + "_" + dateBAK + "_" + itime)
                bak2(data_base_name, data_base_name + "_" + dateBAK + "_" + itime)
                bak_3 = data_base_name + "_" + dateBAK + "_" + itime
                insert_record10("bak", data_base_name, bak_3, "", "", "", "", "", "", "", "")
            ElseIf bak_4 = "" Then
                bak1(data_base_name, data_base_name + "_" + dateBAK + "_" + itime)
                bak2(data_base_name, data_base_name + "_" + dateBAK + "_" + itime)
                bak_4 = data_base_name + "_" + dateBAK + "_" + itime
                insert_record10("bak", data_base_name, bak_4, "", "", "", "", "", "", "", "")
            ElseIf bak_5 = "" Then
                bak1(data_base_name, data_base_name + "_" + dateBAK + "_" + itime)
                bak2(data_base_name, data_base_name + "_" + dateBAK + "_" + itime)
                bak_5 = data_base_name + "_" + dateBAK + "_" + itime
                insert_record10("bak", data_base_name, bak_5, "", "", "", "", "", "", "", "")
            ElseIf bak_6 = "" Then
                bak1(data_base_name, data_base_name + "_" + dateBAK + "_" + itime)
                bak2(data_base_name, data_base_name + "_" + dateBAK + "_" + itime)
                bak_6 = data_base_name + "_" + dateBAK + "_" + itime
                insert_record10("bak", data_base_name, bak_6, "", "", "", "", "", "", "", "")
            ElseIf bak_7 = "" Then
                bak1(data_base_name, data_base_name + "_" + dateBAK + "_" + itime)
                bak2(data_base_name, data_base_name + "_" + dateBAK + "_" + itime)
                bak_7 = data_base_name + "_" + dateBAK + "_" + itime
                insert_record10("bak", data_base_name, bak_7, "", "", "", "", "", "", "", "")
            ElseIf bak_8 = "" Then
                bak1(data_base_name, data_base_name + "_" + dateBAK + "_" + itime)
                bak2(data_base_name, data_base_name + "_" + dateBAK + "_" + itime)
                bak_8 = data_base_name + "_" + dateBAK + "_" + itime
                insert_record10("bak", data_base_name, bak_8, "", "", "", "", "", "", "", "")
            ElseIf bak_9 = "" Then
                bak1(data_base_name, data_base_name + "_" + dateBAK + "_" + itime)
                bak2(data_base_name, data_base_name + "_" + dateBAK + "_" + itime)
                bak_9 = data_base_name + "_" + dateBAK + "_" + itime
                insert_record10("bak", data_base_name, bak_9, "", "", "", "", "", "", "", "")
            ElseIf bak_10 = "" Then
                bak1(data_base_name, data_base_name + "_" + dateBAK + "_" + itime)
                bak2(data_base_name, data_base_name + "_" + dateBAK + "_" + itime)
                bak_10 = data_base_name + "_" + dateBAK + "_" + itime
                insert_record10("bak", data_base_name, bak_10, "", "", "", "", "", "", "", "")
            Else
                ' When all ten slots are taken, the bak row whose bak2 column equals bak_1 is
                ' deleted, and then the bak_1 file is removed from both folders.
                delet_record10("bak", bak_1)
                Try
                    ' The file name carries the same leading space that bak1 and bak2 put before
                    ' new_name, so Kill targets the file they created. A missing file is ignored.
                    Kill(drive_bak + "\" + "RALROTEC Drarador" + "\" + "Back up" + "\" + " " + bak_1 + ".Bak")
                Catch ex As Exception
                End Try
                Try
                    ' Upper-casing file_loc gives the same file on Windows, because paths there
                    ' are not case-sensitive.
                    Kill(file_loc.ToUpper + "\" + "RALROTEC Drarador" + "\" + "Back up" + "\" + " " + bak_1 + ".Bak")
                Catch ex As Exception
                End Try
                bak1(data_base_name, data_base_name + "_" + dateBAK + "_" + itime)
                bak2(data_base_name, data_base_name + "_" + dateBAK + "_" + itime)
                ' In the full case the new name replaces bak_10, and bak_1 still holds the name
                ' whose file and row were just removed.
                bak_10 = data_base_name + "_" + dateBAK + "_" + itime
                insert_record10("bak", data_base_name, bak_10, "", "", "", "", "", "", "", "")
            End If
        Catch ex As Exception
            ' An error outside the inner Try blocks ends the backup and shows this code.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2249")
        End Try
    End Sub

    ''' <summary>
    ''' Inserts one row of ten string values into table_name. Because the column list is not named,
    ''' the table must have exactly ten columns that accept these values in this order.
    ''' </summary>
    Public Sub insert_record10(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String, ByVal t5 As String, ByVal t6 As String, ByVal t7 As String, ByVal t8 As String, ByVal t9 As String, ByVal t10 As String)
        ' oCmd is a shared field that each database helper replaces, and only its Connection is
        ' used, as the owner of the connection that cm runs on.
        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSDD)
        Dim cm As SqlClient.SqlCommand = New SqlClient.SqlCommand("", oCmd.Connection)
        Try
            oCmd.Connection.Open()
            ' The table name is joined into the SQL text while the values are passed as
            ' parameters. table_name therefore comes from the callers, which pass the literal
            ' "bak".
            cm.CommandText = ("insert into " + table_name + " values (@t1,@t2,@t3,@t4,@t5,@t6,@t7,@t8,@t9,@t10)")
            ' If(t1, "") turns Nothing into an empty string, so no parameter is ever sent as a
            ' null reference.
            cm.Parameters.AddWithValue("@t1", If(t1, ""))
            cm.Parameters.AddWithValue("@t2", If(t2, ""))
            cm.Parameters.AddWithValue("@t3", If(t3, ""))
            cm.Parameters.AddWithValue("@t4", If(t4, ""))
            cm.Parameters.AddWithValue("@t5", If(t5, ""))
            cm.Parameters.AddWithValue("@t6", If(t6, ""))
            cm.Parameters.AddWithValue("@t7", If(t7, ""))
            cm.Parameters.AddWithValue("@t8", If(t8, ""))
            cm.Parameters.AddWithValue("@t9", If(t9, ""))
            cm.Parameters.AddWithValue("@t10", If(t10, ""))
            cm.ExecuteNonQuery()

        Catch ex As Exception
            ' Errors are shown and not rethrown, so chk_bak carries on even when logging the
            ' backup fails.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2254")
        Finally
            ' The connection is closed in Finally, whether the insert succeeds or fails, including
            ' when Open itself fails.
            oCmd.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Deletes every row of table_name whose bak2 column equals t1. A duplicate name removes all
    ''' matching rows, and no match removes nothing without error.
    ''' </summary>
    Public Sub delet_record10(ByVal table_name As String, ByVal t1 As String)
        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSDD)
        Dim cm As SqlClient.SqlCommand
        Dim dStr As String
        Try
            oCmd.Connection.Open()
            ' chk_bak passes a stored backup name here, the same value it earlier passed as the
            ' second value to insert_record10.
            dStr = "delete from " + table_name + " where bak2 = @t1 "
            cm = New SqlClient.SqlCommand(dStr, oCmd.Connection)
            cm.Parameters.AddWithValue("@t1", If(t1, ""))
            cm.ExecuteNonQuery()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2255")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Runs a SQL Server BACKUP DATABASE of data_name to a file under drive_bak. This uses the CSUD
    ''' connection, not CSDD, which the record helpers use.
    ''' </summary>
    Public Sub bak1(ByVal data_name As String, ByVal new_name As String)

        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSUD)
        Dim cm As SqlClient.SqlCommand = New SqlClient.SqlCommand("", oCmd.Connection)
        Try
            oCmd.Connection.Open()

            ' Doubling each "]" keeps the name inside its brackets; for example, a]b becomes
            ' [a]]b]. The database name cannot be passed as a parameter here, so it is quoted
            ' instead.
            cm.CommandText = "backup database [" & Replace(data_name, "]", "]]") & "] to disk = @path"
            ' The file path is passed as a parameter, and it is built as drive_bak, the fixed
            ' folder names, a space, new_name and ".Bak".
            cm.Parameters.AddWithValue("@path", drive_bak + "\" + "RALROTEC Drarador" + "\" + "Back up" + "\" + " " + new_name + ".Bak")

            ' The timeout is raised to 1000 seconds because a large backup can outlast the default
            ' command timeout.
            cm.CommandTimeout = 1000


            cm.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2250")
            ' A second, Arabic notice about the failed backup follows the error message, and only
            ' bak1 shows it. bak2 shows the error alone.
            MsgBox("لم يتم النسخ الاحتياطي للملف الرجاء التاكد من وصل فلاش الحماية أو توفر مساحة حرة ", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "Warning")
        Finally
            oCmd.Connection.Close()
        End Try

    End Sub
    ''' <summary>
    ''' Same backup as bak1, but written under file_loc, so a successful run leaves two copies of
    ''' each backup.
    ''' </summary>
    Public Sub bak2(ByVal data_name As String, ByVal new_name As String)

        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSUD)
        Dim cm As SqlClient.SqlCommand = New SqlClient.SqlCommand("", oCmd.Connection)
        Try
            oCmd.Connection.Open()

            cm.CommandText = "backup database [" & Replace(data_name, "]", "]]") & "] to disk = @path"
            ' The same leading space and name pattern as in bak1 are used, which is what the Kill
            ' under file_loc in chk_bak expects.
            cm.Parameters.AddWithValue("@path", file_loc + "\" + "RALROTEC Drarador" + "\" + "Back up" + "\" + " " + new_name + ".Bak")

            cm.CommandTimeout = 1000


            cm.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2251")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Shows the start picture, shows Label161 only in demo mode, and returns to the main layout.
    ''' </summary>
    Private Sub start_new()
        PictureBox4.Visible = True
        If demo1 = 1 Then
            Label161.Visible = True
        End If
        ' doo is left unchanged, so desktop reloads the day view only if doo is "0" at this point.
        desk = "0"
        desktop()

    End Sub
    ''' <summary>
    ''' Updates the data_base row whose dname equals t7, setting comp, dba01, otime, dba06, dba07
    ''' and dba08 from t1 to t6. If no row matches, nothing changes and no error is raised.
    ''' </summary>
    Public Sub update_record6(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String, ByVal t5 As String, ByVal t6 As String, ByVal t7 As String)

        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSDD)
        Dim dStr As String
        Try
            oCmd.Connection.Open()
            ' Only the table name is joined into the text, and every value goes through a
            ' parameter, with Nothing sent as an empty string.
            dStr = "update " + table_name + " set comp = @t1, dba01 = @t2, otime = @t3, dba06 = @t4, dba07 = @t5, dba08 = @t6 where dname = @t7"
            Dim cm As SqlClient.SqlCommand = New SqlClient.SqlCommand(dStr, oCmd.Connection)
            cm.Parameters.AddWithValue("@t1", If(t1, ""))
            cm.Parameters.AddWithValue("@t2", If(t2, ""))
            cm.Parameters.AddWithValue("@t3", If(t3, ""))
            cm.Parameters.AddWithValue("@t4", If(t4, ""))
            cm.Parameters.AddWithValue("@t5", If(t5, ""))
            cm.Parameters.AddWithValue("@t6", If(t6, ""))
            cm.Parameters.AddWithValue("@t7", If(t7, ""))
            cm.ExecuteNonQuery()
        Catch ex As Exception
            ' A failure is shown with this code, and Process2_Exited goes on to the backup and the
            ' layout change regardless.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1245")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub

End Class
