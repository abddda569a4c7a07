' Manages a form of grouped check boxes and removes one user's rows from four tables. Six group
' check boxes each tick or clear their own fixed list of child boxes, and the lists do not
' overlap. A toolbar click runs the delete path in a fixed order: a row-count guard on ListView1,
' an OK/Cancel confirmation, a call to Insert_record_user, four deletes keyed on uname, then
' ToolStripButton1's click handler. The two delete helpers share the form field oCmd and the
' connection string CSUD, and each builds, opens and closes its own connection. The group handlers
' share no state with each other or with the delete path.
Imports System.Data.SqlClient

Partial Public Class Form212
    Inherits System.Windows.Forms.Form

#Region "  (وحدات لغات)   "

    ''' <summary>
    ''' Setting a child's Checked here raises that child's own CheckedChanged only when the value
    ''' actually changes. Setting this group box from code runs this handler just as a click does,
    ''' and it overwrites every child listed. Clearing the group clears all its children, including
    ''' ones ticked one by one.
    ''' </summary>
    Private Sub CheckBox130_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox130.CheckedChanged
        ' Both branches name the same 82 boxes in the same order. None of them is one of the other
        ' five group boxes in this region, so a change here never chains into another group
        ' handler shown here. Checked is a Boolean, so the Else branch runs exactly when
        ' CheckBox130 becomes unticked.
        If CheckBox130.Checked = True Then ' اليومية
            CheckBox147.Checked = True
            CheckBox148.Checked = True
            CheckBox146.Checked = True
            CheckBox145.Checked = True
            CheckBox144.Checked = True
            CheckBox143.Checked = True
            CheckBox42.Checked = True
            CheckBox162.Checked = True
            CheckBox41.Checked = True
            CheckBox40.Checked = True
            CheckBox39.Checked = True
            CheckBox38.Checked = True
            CheckBox175.Checked = True
            CheckBox176.Checked = True
            CheckBox177.Checked = True
            CheckBox178.Checked = True
            CheckBox179.Checked = True
            CheckBox149.Checked = True
            CheckBox150.Checked = True
            CheckBox151.Checked = True
            CheckBox152.Checked = True
            CheckBox153.Checked = True
            CheckBox32.Checked = True
            CheckBox163.Checked = True
            CheckBox31.Checked = True
            CheckBox30.Checked = True
            CheckBox29.Checked = True
            CheckBox28.Checked = True
            CheckBox193.Checked = True
            CheckBox192.Checked = True
            CheckBox191.Checked = True
            CheckBox190.Checked = True
            CheckBox189.Checked = True
            CheckBox155.Checked = True
            CheckBox37.Checked = True
            CheckBox164.Checked = True
            CheckBox36.Checked = True
            CheckBox35.Checked = True
            CheckBox34.Checked = True
            CheckBox33.Checked = True
            CheckBox27.Checked = True
            CheckBox161.Checked = True
            CheckBox26.Checked = True
            CheckBox25.Checked = True
            CheckBox24.Checked = True
            CheckBox23.Checked = True
            CheckBox166.Checked = True
            CheckBox168.Checked = True
            CheckBox170.Checked = True
            CheckBox169.Checked = True
            CheckBox167.Checked = True
            CheckBox47.Checked = True
            CheckBox160.Checked = True
            CheckBox46.Checked = True
            CheckBox45.Checked = True
            CheckBox44.Checked = True
            CheckBox43.Checked = True
            CheckBox212.Checked = True
            CheckBox213.Checked = True
            CheckBox215.Checked = True
            CheckBox217.Checked = True
            CheckBox218.Checked = True
            CheckBox223.Checked = True
            CheckBox222.Checked = True
            CheckBox221.Checked = True
            CheckBox220.Checked = True
            CheckBox219.Checked = True
            CheckBox188.Checked = True
            CheckBox187.Checked = True
            CheckBox186.Checked = True
            CheckBox185.Checked = True
            CheckBox174.Checked = True
            CheckBox228.Checked = True
            CheckBox227.Checked = True
            CheckBox226.Checked = True
            CheckBox225.Checked = True
            CheckBox224.Checked = True
            CheckBox233.Checked = True
            CheckBox232.Checked = True
            CheckBox231.Checked = True
            CheckBox230.Checked = True
            CheckBox229.Checked = True
        Else
            CheckBox147.Checked = False
            CheckBox148.Checked = False
            CheckBox146.Checked = False
            CheckBox145.Checked = False
            CheckBox144.Checked = False
            CheckBox143.Checked = False
            CheckBox42.Checked = False
            CheckBox162.Checked = False
            CheckBox41.Checked = False
            CheckBox40.Checked = False
            CheckBox39.Checked = False
            CheckBox38.Checked = False
            CheckBox175.Checked = False
            CheckBox176.Checked = False
            CheckBox177.Checked = False
            CheckBox178.Checked = False
            CheckBox179.Checked = False
            CheckBox149.Checked = False
            CheckBox150.Checked = False
            CheckBox151.Checked = False
            CheckBox152.Checked = False
            CheckBox153.Checked = False
            CheckBox32.Checked = False
            CheckBox163.Checked = False
            CheckBox31.Checked = False
            CheckBox30.Checked = False
            CheckBox29.Checked = False
            CheckBox28.Checked = False
            CheckBox193.Checked = False
            CheckBox192.Checked = False
            CheckBox191.Checked = False
            CheckBox190.Checked = False
            CheckBox189.Checked = False
            CheckBox155.Checked = False
            CheckBox37.Checked = False
            CheckBox164.Checked = False
            CheckBox36.Checked = False
            CheckBox35.Checked = False
            CheckBox34.Checked = False
            CheckBox33.Checked = False
            CheckBox27.Checked = False
            CheckBox161.Checked = False
            CheckBox26.Checked = False
            CheckBox25.Checked = False
            CheckBox24.Checked = False
            CheckBox23.Checked = False
            CheckBox166.Checked = False
            CheckBox168.Checked = False
            CheckBox170.Checked = False
            CheckBox169.Checked = False
            CheckBox167.Checked = False
            CheckBox47.Checked = False
            CheckBox160.Checked = False
            CheckBox46.Checked = False
            CheckBox45.Checked = False
            CheckBox44.Checked = False
            CheckBox43.Checked = False
            CheckBox212.Checked = False
            CheckBox213.Checked = False
            CheckBox215.Checked = False
            CheckBox217.Checked = False
            CheckBox218.Checked = False
            CheckBox223.Checked = False
            CheckBox222.Checked = False
            CheckBox221.Checked = False
            CheckBox220.Checked = False
            CheckBox219.Checked = False
            CheckBox188.Checked = False
            CheckBox187.Checked = False
            CheckBox186.Checked = False
            CheckBox185.Checked = False
            CheckBox174.Checked = False
            CheckBox228.Checked = False
            CheckBox227.Checked = False
            CheckBox226.Checked = False
            CheckBox225.Checked = False
            CheckBox224.Checked = False
            CheckBox233.Checked = False
            CheckBox232.Checked = False
            CheckBox231.Checked = False
            CheckBox230.Checked = False
            CheckBox229.Checked = False
        End If
    End Sub

    ''' <summary>
    ''' Same pattern as the journal group: every box set under True must also be cleared under Else.
    ''' </summary>
    Private Sub CheckBox131_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox131.CheckedChanged
        ' Each branch lists the same 31 boxes. For example, if CheckBox3 is already ticked and
        ' CheckBox4 is not, ticking CheckBox131 leaves CheckBox3's handler silent and fires
        ' CheckBox4's once.
        If CheckBox131.Checked = True Then ' المنظومة
            CheckBox3.Checked = True
            CheckBox4.Checked = True
            CheckBox5.Checked = True
            CheckBox6.Checked = True
            CheckBox7.Checked = True
            CheckBox8.Checked = True
            CheckBox9.Checked = True
            CheckBox10.Checked = True
            CheckBox11.Checked = True
            CheckBox12.Checked = True
            CheckBox13.Checked = True
            CheckBox14.Checked = True
            CheckBox15.Checked = True
            CheckBox16.Checked = True
            CheckBox17.Checked = True
            CheckBox18.Checked = True
            CheckBox19.Checked = True
            CheckBox20.Checked = True
            CheckBox21.Checked = True
            CheckBox22.Checked = True
            CheckBox137.Checked = True
            CheckBox138.Checked = True
            CheckBox136.Checked = True
            CheckBox135.Checked = True
            CheckBox134.Checked = True
            CheckBox165.Checked = True
            CheckBox171.Checked = True
            CheckBox139.Checked = True
            CheckBox140.Checked = True
            CheckBox141.Checked = True
            CheckBox142.Checked = True
        Else
            ' Unticking CheckBox131 after ticking it leaves all 31 children unticked, including
            ' any that were ticked before the group was ticked.
            CheckBox3.Checked = False
            CheckBox4.Checked = False
            CheckBox5.Checked = False
            CheckBox6.Checked = False
            CheckBox7.Checked = False
            CheckBox8.Checked = False
            CheckBox9.Checked = False
            CheckBox10.Checked = False
            CheckBox11.Checked = False
            CheckBox12.Checked = False
            CheckBox13.Checked = False
            CheckBox14.Checked = False
            CheckBox15.Checked = False
            CheckBox16.Checked = False
            CheckBox17.Checked = False
            CheckBox18.Checked = False
            CheckBox19.Checked = False
            CheckBox20.Checked = False
            CheckBox21.Checked = False
            CheckBox22.Checked = False
            CheckBox137.Checked = False
            CheckBox138.Checked = False
            CheckBox136.Checked = False
            CheckBox135.Checked = False
            CheckBox134.Checked = False
            CheckBox165.Checked = False
            CheckBox171.Checked = False
            CheckBox139.Checked = False
            CheckBox140.Checked = False
            CheckBox141.Checked = False
            CheckBox142.Checked = False
        End If
    End Sub

    ''' <summary>
    ''' Ticks or clears 44 child boxes to follow CheckBox132, with the same two-branch shape as the
    ''' other group handlers. No other group in this region lists any of these boxes, so each child
    ''' has exactly one group box here that can overwrite it. A new child must go into both
    ''' branches, because a box listed only under True would stay ticked after the group is cleared.
    ''' </summary>
    Private Sub CheckBox132_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox132.CheckedChanged
        If CheckBox132.Checked = True Then ' التقارير
            CheckBox159.Checked = True
            CheckBox158.Checked = True
            CheckBox101.Checked = True
            CheckBox100.Checked = True
            CheckBox107.Checked = True
            CheckBox106.Checked = True
            CheckBox258.Checked = True
            CheckBox257.Checked = True
            CheckBox260.Checked = True
            CheckBox259.Checked = True
            CheckBox262.Checked = True
            CheckBox261.Checked = True
            CheckBox119.Checked = True
            CheckBox118.Checked = True
            CheckBox109.Checked = True
            CheckBox108.Checked = True
            CheckBox105.Checked = True
            CheckBox104.Checked = True
            CheckBox264.Checked = True
            CheckBox263.Checked = True
            CheckBox266.Checked = True
            CheckBox265.Checked = True
            CheckBox95.Checked = True
            CheckBox94.Checked = True
            CheckBox97.Checked = True
            CheckBox96.Checked = True
            CheckBox103.Checked = True
            CheckBox102.Checked = True
            CheckBox111.Checked = True
            CheckBox98.Checked = True
            CheckBox267.Checked = True
            CheckBox268.Checked = True
            CheckBox287.Checked = True
            CheckBox288.Checked = True
            CheckBox283.Checked = True
            CheckBox284.Checked = True
            CheckBox271.Checked = True
            CheckBox272.Checked = True
            CheckBox275.Checked = True
            CheckBox276.Checked = True
            CheckBox279.Checked = True
            CheckBox280.Checked = True
            CheckBox306.Checked = True
            CheckBox313.Checked = True
        Else
            CheckBox159.Checked = False
            CheckBox158.Checked = False
            CheckBox101.Checked = False
            CheckBox100.Checked = False
            CheckBox107.Checked = False
            CheckBox106.Checked = False
            CheckBox258.Checked = False
            CheckBox257.Checked = False
            CheckBox260.Checked = False
            CheckBox259.Checked = False
            CheckBox262.Checked = False
            CheckBox261.Checked = False
            CheckBox119.Checked = False
            CheckBox118.Checked = False
            CheckBox109.Checked = False
            CheckBox108.Checked = False
            CheckBox105.Checked = False
            CheckBox104.Checked = False
            CheckBox264.Checked = False
            CheckBox263.Checked = False
            CheckBox266.Checked = False
            CheckBox265.Checked = False
            CheckBox95.Checked = False
            CheckBox94.Checked = False
            CheckBox97.Checked = False
            CheckBox96.Checked = False
            CheckBox103.Checked = False
            CheckBox102.Checked = False
            CheckBox111.Checked = False
            CheckBox98.Checked = False
            CheckBox267.Checked = False
            CheckBox268.Checked = False
            CheckBox287.Checked = False
            CheckBox288.Checked = False
            CheckBox283.Checked = False
            CheckBox284.Checked = False
            CheckBox271.Checked = False
            CheckBox272.Checked = False
            CheckBox275.Checked = False
            CheckBox276.Checked = False
            CheckBox279.Checked = False
            CheckBox280.Checked = False
            CheckBox306.Checked = False
            CheckBox313.Checked = False
        End If
    End Sub

    ''' <summary>
    ''' This is the smallest group, six boxes from CheckBox112 to CheckBox117 set together.
    ''' Unticking CheckBox133 clears all six, whatever the user changed among them since the group
    ''' was last ticked.
    ''' </summary>
    Private Sub CheckBox133_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox133.CheckedChanged
        If CheckBox133.Checked = True Then ' الجرد
            CheckBox117.Checked = True
            CheckBox116.Checked = True
            CheckBox115.Checked = True
            CheckBox114.Checked = True
            CheckBox113.Checked = True
            CheckBox112.Checked = True
        Else
            CheckBox117.Checked = False
            CheckBox116.Checked = False
            CheckBox115.Checked = False
            CheckBox114.Checked = False
            CheckBox113.Checked = False
            CheckBox112.Checked = False
        End If
    End Sub

    ''' <summary>
    ''' There are eight children, mixing CheckBox1, CheckBox2, CheckBox99, CheckBox110 and
    ''' CheckBox156 with CheckBox299, CheckBox300 and CheckBox303. CheckBox301 is not among them
    ''' because it belongs to the CheckBox250 group.
    ''' </summary>
    Private Sub CheckBox302_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox302.CheckedChanged
        If CheckBox302.Checked = True Then ' المخارج
            CheckBox299.Checked = True
            CheckBox1.Checked = True
            CheckBox300.Checked = True
            CheckBox303.Checked = True
            CheckBox156.Checked = True
            CheckBox2.Checked = True
            CheckBox99.Checked = True
            CheckBox110.Checked = True
        Else
            CheckBox299.Checked = False
            CheckBox1.Checked = False
            CheckBox300.Checked = False
            CheckBox303.Checked = False
            CheckBox156.Checked = False
            CheckBox2.Checked = False
            CheckBox99.Checked = False
            CheckBox110.Checked = False
        End If
    End Sub

    ''' <summary>
    ''' Thirty-six children follow CheckBox250. Code that sets both this group box and some of its
    ''' children must set the group box first, or the group assignment overwrites the children set
    ''' before it.
    ''' </summary>
    Private Sub CheckBox250_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox250.CheckedChanged
        If CheckBox250.Checked = True Then ' موديولات
            CheckBox256.Checked = True
            CheckBox255.Checked = True
            CheckBox254.Checked = True
            CheckBox252.Checked = True
            CheckBox251.Checked = True
            CheckBox329.Checked = True
            CheckBox328.Checked = True
            CheckBox327.Checked = True
            CheckBox326.Checked = True
            CheckBox325.Checked = True
            CheckBox184.Checked = True
            CheckBox183.Checked = True
            CheckBox182.Checked = True
            CheckBox181.Checked = True
            CheckBox180.Checked = True
            CheckBox305.Checked = True
            CheckBox301.Checked = True
            CheckBox209.Checked = True
            CheckBox208.Checked = True
            CheckBox207.Checked = True
            CheckBox206.Checked = True
            CheckBox216.Checked = True
            CheckBox198.Checked = True
            CheckBox204.Checked = True
            CheckBox197.Checked = True
            CheckBox196.Checked = True
            CheckBox195.Checked = True
            CheckBox194.Checked = True
            CheckBox210.Checked = True
            CheckBox203.Checked = True
            CheckBox202.Checked = True
            CheckBox201.Checked = True
            CheckBox200.Checked = True
            CheckBox199.Checked = True
            CheckBox205.Checked = True
            CheckBox214.Checked = True
        Else
            CheckBox256.Checked = False
            CheckBox255.Checked = False
            CheckBox254.Checked = False
            CheckBox252.Checked = False
            CheckBox251.Checked = False
            CheckBox329.Checked = False
            CheckBox328.Checked = False
            CheckBox327.Checked = False
            CheckBox326.Checked = False
            CheckBox325.Checked = False
            CheckBox184.Checked = False
            CheckBox183.Checked = False
            CheckBox182.Checked = False
            CheckBox181.Checked = False
            CheckBox180.Checked = False
            CheckBox305.Checked = False
            CheckBox301.Checked = False
            CheckBox209.Checked = False
            CheckBox208.Checked = False
            CheckBox207.Checked = False
            CheckBox206.Checked = False
            CheckBox216.Checked = False
            CheckBox198.Checked = False
            CheckBox204.Checked = False
            CheckBox197.Checked = False
            CheckBox196.Checked = False
            CheckBox195.Checked = False
            CheckBox194.Checked = False
            CheckBox210.Checked = False
            CheckBox203.Checked = False
            CheckBox202.Checked = False
            CheckBox201.Checked = False
            CheckBox200.Checked = False
            CheckBox199.Checked = False
            CheckBox205.Checked = False
            CheckBox214.Checked = False
        End If
    End Sub

    ''' <summary>
    ''' The steps run strictly in order: guard, confirmation, Insert_record_user, the four deletes,
    ''' then ToolStripButton1_Click. Because the guard and the confirmation come first, a refused or
    ''' cancelled delete never reaches Insert_record_user.
    ''' </summary>
    Private Sub ToolStripButton3_Click(sender As Object, e As EventArgs) Handles ToolStripButton3.Click
        ' The Try covers the guard, both dialogs, Insert_record_user and the
        ' ToolStripButton1_Click call. An exception from Insert_record_user skips all four
        ' deletes. An exception from ToolStripButton1_Click comes after the deletes have already
        ' run.
        Try
            ' The guard counts the rows shown in ListView1. With 0 or 1 rows the delete is refused
            ' before any confirmation. It does not check which user TextBox1 names.
            If ListView1.Items.Count < 2 Then
                ' For example, with one row in ListView1 the count is 1, 1 < 2 holds, this message
                ' shows and Exit Sub leaves before any dialog. With two rows the test fails and
                ' the confirmation follows. MsgBoxRight right-aligns the message text.
                MsgBox("لا يمكن حذف المستخدم الاخير للملف", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
                Exit Sub
            End If

            ' Nothing is logged or deleted unless the user presses OK. Cancel or closing the
            ' dialog leaves everything as it was.
            If MessageBox.Show("هل تريد حذف هذا المستخدم بالتأكيد", "تنبيه", MessageBoxButtons.OKCancel, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign) = System.Windows.Forms.DialogResult.OK Then
                ' Now is read three times, so the date and the two times can fall either side of a
                ' minute or midnight boundary. "hh:mm tt" gives 12-hour time with AM/PM and
                ' "HH:mm" gives 24-hour time, e.g. 14:05 gives "02:05 PM" and "14:05". The "/" in
                ' "yyyy/MM/dd" is the culture's date separator, not always a slash. The log entry
                ' is written before any delete runs, so it stays even if the deletes that follow
                ' fail.
                Call Insert_record_user("libraa21", 1, Format(Now, "yyyy/MM/dd"), Format(Now, "hh:mm tt"), Format(Now, "HH:mm"), user_name, "حذف", "Delete", "سند قيد", "Journal voucher", reselw, rsbar, "", Drarador_PC_Name, Drarador_IP_Address, tarkhname, "", "", TextBox1.Text.Trim(), "", TextBox1.Text.Trim(), "", "", "", "", "") 'استعلام  
                ' Each of the four deletes uses its own connection, with no shared transaction.
                ' Each helper shows and swallows its own error, so a failure in one leaves the
                ' rows already removed gone and still runs the later deletes. Such a failure never
                ' reaches the outer Catch.
                delet_record("user_gaid", TextBox1.Text.Trim())
                ' basics, basics1 and basics2 go through delet_record1 and user_gaid through delet_record.
                ' Both match uname against the same trimmed TextBox1 text used in the log call.
                delet_record1("basics", TextBox1.Text.Trim())
                ' Each basics delete runs regardless of how many rows the one before it removed,
                ' including none, because the helpers return nothing and the row counts are
                ' discarded.
                delet_record1("basics1", TextBox1.Text.Trim())
                delet_record1("basics2", TextBox1.Text.Trim())
                ' Runs ToolStripButton1's click handler only after all four deletes have been
                ' attempted, passing on the same sender and e.
                ToolStripButton1_Click(sender, e)
            End If
        Catch ex As Exception
            ' Shown with code A4619 when anything inside the Try throws. Nothing is retried or
            ' undone, so deletes that ran before the exception stay in effect.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4619")
        End Try
    End Sub

    ''' <summary>
    ''' Removes every row of table_name whose uname equals t1. Failures are reported in a message
    ''' box instead of being raised, so the caller cannot tell success from failure. Zero matching
    ''' rows is not an error, and ExecuteNonQuery's row count is discarded.
    ''' </summary>
    Sub delet_record(ByVal table_name As String, ByVal t1 As String) 'حذف من جدول  user_gaid
        ' oCmd is a field replaced on every call. Only its Connection is used, and the query runs
        ' through the local cmd.
        oCmd = New SqlCommand()
        ' A new SqlConnection is built from CSUD on each call. Unless that connection string turns
        ' pooling off, SqlClient reuses pooled physical connections across calls.
        oCmd.Connection = New SqlConnection(CSUD)
        ' Table names cannot be SQL parameters, so table_name is joined into the text. The callers
        ' in this file pass fixed names. Only uname goes in as a parameter.
        Dim sql As String = "delete from " & table_name & " where uname = @uname" 'استعلام 
        ' cmd is bound to the same connection object that oCmd.Connection holds, so the Open and
        ' Close calls below act on the connection cmd runs on.
        Dim cmd As SqlCommand = New SqlCommand(sql, oCmd.Connection)
        ' Nothing becomes an empty string, so the parameter always carries a value.
        cmd.Parameters.AddWithValue("@uname", If(t1, String.Empty))
        Try
            ' An unreachable server fails here, inside the Try. A malformed CSUD would instead
            ' throw at New SqlConnection above, outside the Try, and propagate to the caller.
            oCmd.Connection.Open()
            cmd.ExecuteNonQuery()
        Catch ex As Exception
            ' A1373 marks this helper. ToolStripButton3_Click calls it only for user_gaid, so this
            ' message appears at most once per delete click.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1373")
        Finally
            ' Close is also reached when Open threw. Closing a connection that never opened does
            ' not raise.
            oCmd.Connection.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Same as delet_record apart from the message code, A1372 here and A1373 there, which tells
    ''' which helper failed.
    ''' </summary>
    Sub delet_record1(ByVal table_name As String, ByVal t1 As String) 'حذف من جدول basics
        ' This is the same oCmd field that delet_record replaces. Each call assigns it before use,
        ' and the calls run one after another, so neither helper works on the other's connection.
        oCmd = New SqlCommand()
        oCmd.Connection = New SqlConnection(CSUD)
        ' Example: delet_record1("basics1", "x1") runs delete from basics1 where uname = @uname
        ' with @uname bound to "x1", and every matching row goes, however many there are.
        Dim sql1 As String = "delete from " & table_name & " where uname = @uname" 'استعلام 
        Dim cmd1 As SqlCommand = New SqlCommand(sql1, oCmd.Connection)
        cmd1.Parameters.AddWithValue("@uname", If(t1, String.Empty))
        Try
            ' As in delet_record, Open is the first step inside the Try, so a server that cannot
            ' be reached shows the A1372 message instead of raising to the caller.
            oCmd.Connection.Open()
            cmd1.ExecuteNonQuery()
        Catch ex As Exception
            ' Up to three of these messages can appear in a row during one delete click, one for
            ' each basics table whose delete fails.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1372")
        Finally
            ' Closing here hands the connection back to the pool, when pooling is on, before the
            ' next basics call opens a new one.
            oCmd.Connection.Close()
        End Try
    End Sub

#End Region


End Class
