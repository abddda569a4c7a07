' Form code that keeps a live clock and date fields on the main window, switches the daily panel
' and its background picture, writes single columns back to SQL Server tables, and enables or
' hides menu items by a permission level. Timer1_Tick refreshes the shared strings miladi_date,
' Hijri_date and new_date on every tick, choosing the culture by bas84. dily reads the current
' grid row and, when the stored picture path will not load, falls back to a default file and saves
' that path through update_record3. chek_ver reads cb3, cb6, data_base_name and ttranim, so those
' must be set before it runs.
Imports System.Data.SqlClient
Imports System.Globalization

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Formats with the ar-sa culture, whose default calendar in .NET is the Um Al Qura calendar,
    ''' so the year, month and day come out Hijri; a Nothing format gives the general date and time
    ''' pattern.
    ''' </summary>
    Public Function ToHijra(ByVal gDate As Date, Optional ByVal format As String = Nothing) As String
        Return gDate.ToString(format, New CultureInfo("ar-sa"))
    End Function
    ''' <summary>
    ''' en-us uses the Gregorian calendar, so this gives the Gregorian form of the same date
    ''' whatever the machine's culture; a Nothing format gives month/day/year with a 12-hour time.
    ''' </summary>
    Public Function Todate2(ByVal gDate As Date, Optional ByVal format As String = Nothing) As String
        Return gDate.ToString(format, New CultureInfo("en-us"))
    End Function
    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        Label115.Text = Format(Now, "h:mm:ss tt")
        ' The designators come from the current culture, and only the exact texts AM and PM are
        ' matched; any other designator leaves the greeting with its previous text.
        If Format(Now, "tt") = "AM" Then
            ToolStripButton17.Text = "صباح الخير"
        ElseIf Format(Now, "tt") = "PM" Then
            ToolStripButton17.Text = "مساء الخير"
        End If
        Label101.Text = Format(Today, "dddd")
        ' Centres the panel horizontally: a form 1000 wide and a panel 300 wide give 500 - 150 =
        ' 350, and the Double result is converted to Integer on assignment.
        Panel18.Left = (Me.Width / 2) - (Panel18.Width / 2)

        ' In these cases miladi_date is formatted under the current culture's calendar, and the
        ' "/" in the pattern is that culture's date separator, so both the calendar and the
        ' separator follow the machine.
        If bas84 = "10" Or bas84 = "1" Or bas84 = "12" Or bas84 = "2" Then
            miladi_date = Format(DateTime.Now, "yyyy/MM/dd")
        ElseIf bas84 = "6" Or bas84 = "0" Then
            Hijri_date = Format(DateTime.Now, "yyyy/MM/dd")
            miladi_date = DateTime.Now.ToString("yyyy/MM/dd", New CultureInfo("en-us"))
        End If
        ' new_date is refreshed on every tick whatever bas84 holds.
        new_date = Format(DateTime.Now, "yyyy/MM/dd")
        ' For bas84 values outside both branches, miladi_date is not refreshed here and the
        ' label shows whatever it last held.
        Label186.Text = miladi_date
    End Sub
    Private Sub dily()
        Try
            ' The index is turned to text and back to Integer by implicit conversion; with no
            ' current row the null reference drops to the empty outer Catch and nothing on screen
            ' changes.
            Dim Txtidd As Integer = DataGridView1.CurrentRow.Index.ToString
            ' daily_show = 1 puts Panel2 in front and hides Panel3; any other value shows Panel3
            ' with its picture.
            If daily_show = 1 Then
                Panel3.Visible = False : Panel3.SendToBack()
                Panel2.Visible = True : Panel2.BringToFront()

            Else
                Panel3.Visible = True : Panel3.BringToFront()
                ' The old image is kept so it can be disposed after replacement; Image.FromFile
                ' holds its file open until the image is disposed.
                Dim oldImage As Image = PictureBox5.Image
                Try
                    PictureBox5.Image = Image.FromFile(track_way)
                Catch ex As Exception
                    ' If this default file also fails to load, the exception reaches the outer
                    ' Catch, leaving Panel3 shown and the old image not disposed.
                    track_way = pp1 & "drarador_mwcs.jpg"
                    PictureBox5.Image = Image.FromFile(track_way)
                    ' Sets the shared data_base_name from Column1 of the current row before the
                    ' path is saved.
                    data_base_name = DataGridView1.Rows.Item(CInt(Txtidd)).Cells("Column1").Value
                    ' Saving the fallback path into basics.track lets the next call load it on the
                    ' first try.
                    Call update_record3("basics", track_way)
                End Try
                ' Disposes only when the picture really changed; disposing the instance still
                ' shown would break the PictureBox.
                If oldImage IsNot Nothing AndAlso oldImage IsNot PictureBox5.Image Then oldImage.Dispose()
            End If
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Opens a fresh connection from CSUD on the shared oCmd and writes t1 into the track column of
    ''' every row of the table, since there is no WHERE; only the value is a parameter, so
    ''' table_name is spliced into the SQL text and must be a valid table name.
    ''' </summary>
    Public Sub update_record3(ByVal table_name As String, ByVal t1 As String)
        Dim sSQL As String
        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSUD)
        Try
            oCmd.Connection.Open()
            sSQL = "update " & table_name & " set  track = @t1"

            Dim cmd As New SqlCommand(sSQL, oCmd.Connection)
            cmd.Parameters.AddWithValue("@t1", t1)
            cmd.ExecuteNonQuery()
        Catch ex As Exception
            ' Errors are shown under code A1272 and swallowed, so the caller cannot tell whether
            ' the update happened.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1272")
        Finally
            ' Runs even when Open failed; closing a SqlConnection that never opened does nothing.
            oCmd.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Sets tot4 on rows whose tot1 equals t2; no matching row is not an error. Both values go
    ''' through AddWithValue as strings, so SQL Server converts when comparing with tot1.
    ''' </summary>
    Public Sub update_record4(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String)
        Dim sSQL As String
        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSUD)

        Try
            oCmd.Connection.Open()
            sSQL = "update " & table_name & " set tot4 = @t1 where tot1 = @t2"

            Dim cmd As New SqlCommand(sSQL, oCmd.Connection)
            cmd.Parameters.AddWithValue("@t1", t1)
            cmd.Parameters.AddWithValue("@t2", t2)
            cmd.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1274")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Hides six bypass items first, then disables groups by cb3, and only the first matching
    ''' branch runs. The branches mostly switch items off, so items disabled on an earlier call stay
    ''' disabled when cb3 later changes.
    ''' </summary>
    Public Sub chek_ver()
        Try
            ButtonItem29.Visible = False : ButtonItem42.Visible = False
            ButtonItem30.Visible = False : ButtonItem35.Visible = False
            ButtonItem36.Visible = False : ButtonItem57.Visible = False
            ' Level 4 disables the orders, sales, stores and services items and their labels.
            If cb3 = 4 Then
                'Orders -----------------
                ButtonItem02.Enabled = False : ButtonItem81.Enabled = False : ButtonItem03.Enabled = False : ButtonItem106.Enabled = False : ToolStripButton6.Enabled = False : ButtonItem07.Enabled = False
                'sales-----------
                ButtonItem04.Enabled = False : ToolStripButton7.Enabled = False : ButtonItem0401.Enabled = False : ButtonItem0402.Enabled = False : ButtonItem0403.Enabled = False : ButtonItem0404.Enabled = False : ButtonItem0405.Enabled = False : ButtonItem0406.Enabled = False : ButtonItem0407.Enabled = False : ButtonItem0408.Enabled = False : ButtonItem0409.Enabled = False : ButtonItem0410.Enabled = False : ButtonItem0411.Enabled = False : ButtonItem0412.Enabled = False : ButtonItem34.Enabled = False
                ButtonItem29.Visible = False : ButtonItem42.Visible = False
                ButtonItem30.Visible = False : ButtonItem35.Visible = False
                ButtonItem36.Visible = False : ButtonItem57.Visible = False
                ToolStripButton9.Enabled = False : ToolStripButton11.Enabled = False
                ButtonItem0703.Enabled = False : ButtonItem06.Enabled = False : ToolStripButton10.Enabled = False : ButtonItem0601.Enabled = False : ButtonItem0602.Enabled = False : ButtonItem0603.Enabled = False : ButtonItem0604.Enabled = False : ButtonItem0605.Enabled = False : ButtonItem0606.Enabled = False : ButtonItem0607.Enabled = False : ButtonItem0608.Enabled = False : ButtonItem0609.Enabled = False : ButtonItem0610.Enabled = False : ButtonItem0611.Enabled = False : ButtonItem0612.Enabled = False : ButtonItem0613.Enabled = False
                'Serves
                ButtonItem12.Enabled = False : ToolStripButton8.Enabled = False : Label46.Enabled = False : Label47.Enabled = False : ButtonItem1203.Enabled = False : Label58.Enabled = False : ButtonItem1204.Enabled = False : Label24.Enabled = False
                Label87.Enabled = False : Label88.Enabled = False : Label89.Enabled = False
                Label90.Enabled = False : Label93.Enabled = False : Label92.Enabled = False
                Label91.Enabled = False : Label16.Enabled = False
            ElseIf cb3 = "6" Then

                ' Like level 4, except ToolStripButton5 is also disabled and ToolStripButton7 is
                ' left as it was.
                ButtonItem02.Enabled = False : ToolStripButton5.Enabled = False : ButtonItem81.Enabled = False : ButtonItem03.Enabled = False : ButtonItem106.Enabled = False : ToolStripButton6.Enabled = False : ButtonItem07.Enabled = False

                ButtonItem04.Enabled = False : ButtonItem0401.Enabled = False : ButtonItem0402.Enabled = False : ButtonItem0403.Enabled = False : ButtonItem0404.Enabled = False : ButtonItem0405.Enabled = False : ButtonItem0406.Enabled = False : ButtonItem0407.Enabled = False : ButtonItem0408.Enabled = False : ButtonItem0409.Enabled = False : ButtonItem0410.Enabled = False : ButtonItem0411.Enabled = False : ButtonItem0412.Enabled = False : ButtonItem34.Enabled = False
                ButtonItem29.Visible = False : ButtonItem42.Visible = False
                ButtonItem30.Visible = False : ButtonItem35.Visible = False
                ButtonItem36.Visible = False : ButtonItem57.Visible = False
                ToolStripButton9.Enabled = False : ToolStripButton11.Enabled = False
                ButtonItem0703.Enabled = False : ButtonItem06.Enabled = False : ToolStripButton10.Enabled = False : ButtonItem0601.Enabled = False : ButtonItem0602.Enabled = False : ButtonItem0603.Enabled = False : ButtonItem0604.Enabled = False : ButtonItem0605.Enabled = False : ButtonItem0606.Enabled = False : ButtonItem0607.Enabled = False : ButtonItem0608.Enabled = False : ButtonItem0609.Enabled = False : ButtonItem0610.Enabled = False : ButtonItem0611.Enabled = False : ButtonItem0612.Enabled = False : ButtonItem0613.Enabled = False
                ButtonItem12.Enabled = False : ToolStripButton8.Enabled = False : Label46.Enabled = False : Label47.Enabled = False : ButtonItem1203.Enabled = False : Label58.Enabled = False : ButtonItem1204.Enabled = False : Label24.Enabled = False
                Label87.Enabled = False : Label88.Enabled = False : Label89.Enabled = False
                Label90.Enabled = False : Label93.Enabled = False : Label92.Enabled = False
                Label91.Enabled = False : Label16.Enabled = False

            ElseIf cb3 = "0" Then
                'Add customers
                ButtonItem0202.Enabled = False
                ' Level 0 leaves the order items alone and disables customer adding, sales, stores
                ' and part of the service labels; Label91, Label92, Label93 and Label16 stay
                ' enabled.
                Label46.Enabled = False : ButtonItem0205.Enabled = False : ButtonItem97.Enabled = False
                'sales -----------
                ButtonItem04.Enabled = False : ToolStripButton7.Enabled = False : ButtonItem0401.Enabled = False : ButtonItem0402.Enabled = False : ButtonItem0403.Enabled = False : ButtonItem0404.Enabled = False : ButtonItem0405.Enabled = False : ButtonItem0406.Enabled = False : ButtonItem0407.Enabled = False _
                    : ButtonItem0408.Enabled = False : ButtonItem0409.Enabled = False : ButtonItem0410.Enabled = False : ButtonItem0411.Enabled = False : ButtonItem0412.Enabled = False : ButtonItem34.Enabled = False
                'control ----------
                ButtonItem0703.Enabled = False
                'Stores------------
                ButtonItem06.Enabled = False : ToolStripButton10.Enabled = False : ButtonItem0601.Enabled = False : ButtonItem0602.Enabled = False : ButtonItem0603.Enabled = False : ButtonItem0604.Enabled = False : ButtonItem0605.Enabled = False : ButtonItem0606.Enabled = False : ButtonItem0607.Enabled = False _
                    : ButtonItem0608.Enabled = False : ButtonItem0609.Enabled = False : ButtonItem0610.Enabled = False : ButtonItem0611.Enabled = False : ButtonItem0612.Enabled = False : ButtonItem0613.Enabled = False
                ButtonItem1203.Enabled = False : Label58.Enabled = False : ButtonItem1204.Enabled = False : Label24.Enabled = False
                Label87.Enabled = False : Label88.Enabled = False : Label89.Enabled = False
                Label90.Enabled = False
            ElseIf cb3 = 6 Then
                ButtonItem02.Visible = False : ButtonItem81.Visible = False _
                    : ButtonItem03.Visible = False : ButtonItem04.Enabled = True : ButtonItem07.Visible = False _
                    : ButtonItem06.Visible = False : ButtonItem34.Visible = False : ButtonItem106.Visible = False
                ButtonItem12.Visible = False
            ElseIf cb3 = 1 Then
                ButtonItem34.Enabled = False : ButtonItem0411.Enabled = True
                ' Under level 1, ButtonItem0412 is enabled only when cb6 is 5, for example cb6 = 4
                ' leaves it disabled.
                If cb6 = 5 Then ButtonItem0412.Enabled = True Else ButtonItem0412.Enabled = False
                ButtonItem1204.Enabled = False : Label24.Enabled = False
                Label214.Enabled = False : ButtonItem1204.Enabled = False
            ElseIf cb3 = 3 Then
                ButtonItem34.Enabled = False
            ElseIf cb3 = 5 Then
                ButtonItem34.Enabled = False
            ElseIf cb3 = 10 And data_base_name <> "" Then
                ' Reached only for level 10 with a database name set; this is the one branch that
                ' turns ButtonItem34 on.
                ButtonItem34.Enabled = True
            End If

            'ByPass option
            If ttranim = "rr" Then
                ' With ttranim "rr" the six items hidden at the start, plus ButtonItem56, are
                ' shown and enabled, overriding any branch above.
                ButtonItem29.Visible = True : ButtonItem29.Enabled = True : ButtonItem42.Visible = True : ButtonItem42.Enabled = True
                ButtonItem30.Visible = True : ButtonItem30.Enabled = True : ButtonItem35.Visible = True : ButtonItem35.Enabled = True
                ButtonItem36.Visible = True : ButtonItem36.Enabled = True : ButtonItem57.Visible = True : ButtonItem57.Enabled = True
                ButtonItem56.Visible = True : ButtonItem56.Enabled = True
            Else
                ButtonItem29.Visible = False : ButtonItem29.Enabled = False : ButtonItem42.Visible = False : ButtonItem42.Enabled = False
                ButtonItem30.Visible = False : ButtonItem30.Enabled = False : ButtonItem35.Visible = False : ButtonItem35.Enabled = False
                ButtonItem36.Visible = False : ButtonItem36.Enabled = False : ButtonItem57.Visible = False : ButtonItem57.Enabled = False
                ButtonItem56.Visible = False : ButtonItem56.Enabled = False
            End If
            ' Re-enabled at every level, unless an exception stopped the method earlier.
            ButtonItem24.Enabled = True : ButtonItem4.Enabled = True
        Catch ex As Exception
            ' An exception part-way leaves some items already changed and the rest untouched.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2258")
        End Try
    End Sub

End Class
