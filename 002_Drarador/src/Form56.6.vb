' Adds database helpers and mouse, focus and click handlers to Form56. Each insert or update
' helper puts the given table name into the SQL text, binds every value as a positional @tN
' parameter, changes any Nothing value to an empty string, and runs the command. It opens a
' connection just for that call and closes it in a Finally block. Most of the helpers use the
' connection already held by the shared oCmd. insert_record8 first replaces oCmd with a new CSUD
' connection, and the two "77" helpers build their own CSQD connection in oCmd1. The lookup
' routines do not return values; they write their results into shared form fields (des, level,
' level1, nu, na, mmed, aamount, lbay, lsel, prof). The label and button handlers change fonts to
' show a hover underline, hide the pop-up group boxes, and set order_kind before showing the
' GroupBox10 confirmation.
Imports System.Data.SqlClient
Partial Public Class Form56
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Updates deb, acount, decl, gsum, scom and snum on the rows whose serial equals t7. The
    ''' statement runs on oCmd.Connection, so oCmd must already hold a connection object with a
    ''' connection string before this is called. No row count is returned, so a serial that matches
    ''' nothing is not reported to the caller.
    ''' </summary>
    Sub update_record10(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String, ByVal t5 As String, ByVal t6 As Integer, ByVal t7 As Integer)
        ' Only the table name is joined into the SQL text. All column values go through
        ' parameters, so quotes or Arabic text in t1..t5 reach the database unchanged.
        Dim sql4 As String = "update " & table_name & " set  " & _
                             "deb = @t1, " & _
                             "acount = @t2, " & _
                             "decl = @t3, " & _
                             "gsum = @t4, " & _
                             "scom = @t5, " & _
                             "snum = @t6 " & _
                             "where serial = @t7"
        Dim oCmd4 As New SqlCommand(sql4, oCmd.Connection)
        oCmd4.Parameters.AddWithValue("@t1", t1)
        oCmd4.Parameters.AddWithValue("@t2", t2)
        oCmd4.Parameters.AddWithValue("@t3", t3)
        oCmd4.Parameters.AddWithValue("@t4", t4)
        oCmd4.Parameters.AddWithValue("@t5", t5)
        oCmd4.Parameters.AddWithValue("@t6", t6)
        oCmd4.Parameters.AddWithValue("@t7", t7)
        ' AddWithValue with a String argument of Nothing leaves the parameter's Value as Nothing.
        ' SqlClient then reports that the parameter was not supplied. This loop turns those values
        ' into empty strings, so an empty field is stored as '' rather than making the whole
        ' update fail.
        For Each prm As SqlParameter In oCmd4.Parameters
            If prm.Value Is Nothing Then prm.Value = ""
        Next
        ' The connection is opened only for this one statement and closed in Finally. The
        ' connection is closed whether the update succeeds or the database raises an error.
        Try
            oCmd.Connection.Open()
            oCmd4.ExecuteNonQuery()
        Catch ex As Exception
            ' Any failure, from opening the connection or from the update itself, is shown as a
            ' warning box whose caption holds a code for this helper. The exception is not passed
            ' on, so the caller continues as if the update had run.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1506")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Updates the product columns (mat_pro through gsum_pro), scom and snum for the serial given
    ''' in t11. It works the same way as update_record10 but has ten values set instead of six. t10
    ''' and t11 are integers, so they can never be Nothing; only the String arguments can be turned
    ''' into empty strings.
    ''' </summary>
    Sub update_record4(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String, ByVal t5 As String, ByVal t6 As String, ByVal t7 As String, ByVal t8 As String, ByVal t9 As String, ByVal t10 As Integer, ByVal t11 As Integer)
        Dim sql4 As String = "update " & table_name & " set  " & _
                             "mat_pro = @t1, " & _
                             "amo_pro = @t2, " & _
                             "unite_pro = @t3, " & _
                             "per_pro = @t4, " & _
                             "med_pro = @t5, " & _
                             "sum_pro = @t6, " & _
                             "stro_pro = @t7, " & _
                             "gsum_pro = @t8, " & _
                             "scom = @t9, " & _
                             "snum = @t10 " & _
                             "where serial = @t11"
        Dim oCmd4 As New SqlCommand(sql4, oCmd.Connection)
        oCmd4.Parameters.AddWithValue("@t1", t1)
        oCmd4.Parameters.AddWithValue("@t2", t2)
        oCmd4.Parameters.AddWithValue("@t3", t3)
        oCmd4.Parameters.AddWithValue("@t4", t4)
        oCmd4.Parameters.AddWithValue("@t5", t5)
        oCmd4.Parameters.AddWithValue("@t6", t6)
        oCmd4.Parameters.AddWithValue("@t7", t7)
        oCmd4.Parameters.AddWithValue("@t8", t8)
        oCmd4.Parameters.AddWithValue("@t9", t9)
        oCmd4.Parameters.AddWithValue("@t10", t10)
        oCmd4.Parameters.AddWithValue("@t11", t11)
        For Each prm As SqlParameter In oCmd4.Parameters
            If prm.Value Is Nothing Then prm.Value = ""
        Next
        Try
            oCmd.Connection.Open()
            oCmd4.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1507")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Sets the integer rmade column for the rows whose serial equals t2. Here the serial is passed
    ''' as a String, unlike the Integer serial used by the other two update helpers.
    ''' </summary>
    Sub update_record20(ByVal table_name As String, ByVal t1 As Integer, ByVal t2 As String)
        Dim sql4 As String = "update " & table_name & " set  " & _
                             "rmade = @t1 where serial = @t2"
        Dim oCmd4 As New SqlCommand(sql4, oCmd.Connection)
        oCmd4.Parameters.AddWithValue("@t1", t1)
        oCmd4.Parameters.AddWithValue("@t2", t2)
        For Each prm As SqlParameter In oCmd4.Parameters
            If prm.Value Is Nothing Then prm.Value = ""
        Next
        Try
            oCmd.Connection.Open()
            oCmd4.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1508")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Closes the GroupBox4 panel and sets op_ki back to 0, so anything that checks op_ki sees the
    ''' panel as closed.
    ''' </summary>
    Private Sub Label69_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label69.Click
        GroupBox4.Visible = False
        op_ki = 0
    End Sub

    ''' <summary>
    ''' Label72_MouseMove is called first to remove the underline from both Label69 and Label70.
    ''' Then this label is underlined, so at most one of the pair shows as hovered. Every call
    ''' builds a new Font object.
    ''' </summary>
    Private Sub Label69_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Label69.MouseMove
        Label72_MouseMove(sender, Nothing)
        Label69.Font = New System.Drawing.Font("Traditional Arabic", 11, System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline)
    End Sub

    Private Sub Label70_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Label70.MouseMove
        Label72_MouseMove(sender, Nothing)
        Label70.Font = New System.Drawing.Font("Traditional Arabic", 11, System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline)
    End Sub

    Private Sub Label100_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Label100.MouseMove
        Label100.Font = New System.Drawing.Font("Traditional Arabic", 11, System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline)
    End Sub

    Private Sub Label133_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Label133.MouseMove
        Label133.Font = New System.Drawing.Font("Traditional Arabic", 11, System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline)
    End Sub

    Private Sub Label137_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Label137.MouseMove
        Label137.Font = New System.Drawing.Font("Traditional Arabic", 11, System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline)
    End Sub

    ''' <summary>
    ''' Sets both labels back to bold, 11-point, with no underline. The sibling handlers call this
    ''' method directly with e as Nothing, which works because e is never read here.
    ''' </summary>
    Private Sub Label72_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Label72.MouseMove
        Label69.Font = New System.Drawing.Font("Traditional Arabic", 11, System.Drawing.FontStyle.Bold)
        Label70.Font = New System.Drawing.Font("Traditional Arabic", 11, System.Drawing.FontStyle.Bold)
    End Sub

    ''' <summary>
    ''' The button does the same thing as clicking Label70, so a keyboard user gets the same action
    ''' as a mouse user.
    ''' </summary>
    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        Label70_Click(sender, e)
    End Sub

    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
        Label70_Click(sender, e)
    End Sub

    ''' <summary>
    ''' When focus arrives by keyboard, the button gets the same hover look as moving the mouse over
    ''' Label70: the pair is reset, then Label70 is underlined.
    ''' </summary>
    Private Sub Button5_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button5.Enter
        Label72_MouseMove(sender, Nothing)
        Label70_MouseMove(sender, Nothing)
    End Sub

    ''' <summary>
    ''' When the button loses focus, the underline is removed from both labels, which copies the
    ''' effect of the mouse leaving onto Label72.
    ''' </summary>
    Private Sub Button5_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button5.Leave
        Label72_MouseMove(sender, Nothing)
    End Sub

    Private Sub Button6_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button6.Enter
        Label72_MouseMove(sender, Nothing)
        Label70_MouseMove(sender, Nothing)
    End Sub

    Private Sub Button6_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button6.Leave
        Label72_MouseMove(sender, Nothing)
    End Sub

    ''' <summary>
    ''' Hides the GroupBox5 warning panel that namenum shows when it finds a duplicate number or
    ''' name.
    ''' </summary>
    Private Sub Label78_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label78.Click
        GroupBox5.Visible = False
    End Sub

    Private Sub Label78_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Label78.MouseMove
        Label78.Font = New System.Drawing.Font("Traditional Arabic", 14, System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline)
    End Sub

    ''' <summary>
    ''' Moving the mouse over Label80 sets Label78 back to regular 14-point. This serves as the
    ''' "mouse left" state for the underline added by Label78_MouseMove.
    ''' </summary>
    Private Sub Label80_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Label80.MouseMove
        Label78.Font = New System.Drawing.Font("Traditional Arabic", 14, System.Drawing.FontStyle.Regular)
    End Sub

    Private Sub Button9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button9.Click
        Label78_Click(sender, e)
    End Sub

    ''' <summary>
    ''' Button9 receives focus when namenum shows the warning. Entering and leaving it copy the
    ''' hover and un-hover fonts of Label78.
    ''' </summary>
    Private Sub Button9_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button9.Enter
        Label78_MouseMove(sender, Nothing)
    End Sub

    Private Sub Button9_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button9.Leave
        Label80_MouseMove(sender, Nothing)
    End Sub

    ''' <summary>
    ''' Builds a child code in des and its depth in level1 from the treetable2 parent whose scom
    ''' equals father_name. With no parent, des becomes "0" followed by g_number and the depth is 1.
    ''' For example, g_number "3" gives des "03" and level1 1. With a parent whose sfraction is
    ''' "0102" and flength is 2, g_number "05" gives des "010205", level 2 and level1 3.
    ''' </summary>
    Sub sfraction(ByVal father_name As String, ByVal g_number As String)
        Try
            Dim sql5 As String
            Dim dbDataSet5 As New DataSet
            Dim sfra As String
            Dim row5 As DataRow
            ' des is cleared before any lookup. If the query fails or finds no parent, des stays
            ' 0, and level1 keeps whatever value it had before.
            des = 0
            Dim datacount5 As Integer
            Dim find_num5 As String
            If father_name = "" Then
                des = "0" & g_number
                level1 = 1
            Else
                find_num5 = TextBox9.Text
                sql5 = "select * from treetable2 where  scom = @scom"
                ' The adapter opens and closes its own connection from CSUD during Fill, so this
                ' lookup does not use the shared oCmd.
                Dim dbDataAdapter5 As New SqlDataAdapter(sql5, CSUD)
                dbDataAdapter5.SelectCommand.Parameters.AddWithValue("@scom", father_name)
                dbDataAdapter5.TableMappings.Add("Table", "treetable2")
                dbDataSet5 = New DataSet()
                dbDataAdapter5.Fill(dbDataSet5)
                Dim myTable5 As DataTable = dbDataSet5.Tables("treetable2")
                ' When several rows share the same scom, the last row returned is used as the
                ' parent. When no row matches, the count gives -1 and Rows(-1) throws. The Catch
                ' below then shows the message and leaves des at 0.
                datacount5 = dbDataSet5.Tables("treetable2").Rows.Count - 1
                row5 = dbDataSet5.Tables("treetable2").Rows(datacount5) 'كود الأب
                sfra = row5("sfraction")
                level = row5("flength")
                level1 = level + 1
                ' The child code is the parent's sfraction string with g_number added to the end;
                ' the digits are not added as numbers.
                des = sfra & g_number
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1509")
        End Try
    End Sub
    ''' <summary>
    ''' Works like sfraction, but looks up the parent in treetable by acom and takes its fraction
    ''' column instead of sfraction. The root rule is the same: a blank father_name gives "0" &amp;
    ''' g_number at level1 1.
    ''' </summary>
    Sub sfraction1(ByVal father_name As String, ByVal g_number As String)
        Try
            Dim sql5 As String
            Dim dbDataSet5 As New DataSet
            Dim sfra As String
            Dim row5 As DataRow
            des = 0
            Dim datacount5 As Integer
            If father_name = "" Then
                des = "0" & g_number
                level1 = 1
            Else
                sql5 = "select * from treetable where  acom = @acom"
                Dim dbDataAdapter5 As New SqlDataAdapter(sql5, CSUD)
                dbDataAdapter5.SelectCommand.Parameters.AddWithValue("@acom", father_name)
                dbDataAdapter5.TableMappings.Add("Table", "treetable")
                dbDataSet5 = New DataSet()
                dbDataAdapter5.Fill(dbDataSet5)
                Dim myTable5 As DataTable = dbDataSet5.Tables("treetable")
                datacount5 = dbDataSet5.Tables("treetable").Rows.Count - 1
                row5 = dbDataSet5.Tables("treetable").Rows(datacount5) 'كود الأب
                sfra = row5("fraction")
                level = row5("flength")
                level1 = level + 1
                des = sfra & g_number
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1510")
        End Try
    End Sub

    ''' <summary>
    ''' Checks every treetable2 row for a number equal to anumber or a trimmed sname equal to aname.
    ''' On a match it writes a message naming the card (scom) into Label79, shows GroupBox5, and
    ''' moves focus to Button9. It sets nu = 1 for a number match and na = 1 for a name match.
    ''' </summary>
    Sub namenum(ByVal anumber As String, ByVal aname As String)
        Try
            Dim sql5 As String
            Dim dbDataSet5 As New DataSet
            Dim row5 As DataRow
            Dim datacount As Integer
            Dim z As String
            sql5 = "select * from treetable2"
            ' A failure in Fill is shown in a plain message box. Execution then goes on, and
            ' reading the missing "treetable2" table afterwards fails into the outer Catch.
            Try
                Dim dbDataAdapter5 As New SqlDataAdapter(sql5, CSUD)
                dbDataAdapter5.TableMappings.Add("Table", "treetable2")
                dbDataSet5 = New DataSet()
                dbDataAdapter5.Fill(dbDataSet5)
            Catch ex As Exception
                MessageBox.Show(ex.Message)
            End Try
            Dim myTable4 As DataTable = dbDataSet5.Tables("treetable2")
            datacount = dbDataSet5.Tables("treetable2").Rows.Count - 1
            For iii = 0 To datacount Step 1
                row5 = dbDataSet5.Tables("treetable2").Rows(iii) 'كود الأب
                ' The loop does not stop at the first match. If several rows clash, Label79 keeps
                ' the text from the last matching row, and nu and na can both end up as 1.
                If row5("snumber") = anumber Then
                    Label79.Text = " الرجاء التأكد من الرقم لأنه مستخدم في البطاقة " & row5("scom")
                    GroupBox5.Visible = True
                    Button9.Select()
                    ' nu and na are only ever set to 1 here and never cleared. A 1 left over from
                    ' an earlier call remains unless the fields are reset before calling.
                    nu = 1
                End If
                ' Only the stored name is trimmed, so aname must be trimmed by the caller for a
                ' name with spaces around it to match.
                z = row5("sname").ToString.Trim
                If z = aname Then
                    Label79.Text = " الرجاء التأكد من الاسم لأنه مستخدم في البطاقة " & row5("scom")
                    GroupBox5.Visible = True
                    Button9.Select()
                    na = 1
                End If
            Next iii
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1511")
        End Try
    End Sub

    ''' <summary>
    ''' Every time the form is activated, the keyboard input language is set to the second installed
    ''' language (index 1), but only when more than one language is installed. With a single
    ''' language, the current language is left unchanged.
    ''' </summary>
    Private Sub Form56_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Activated
        If InputLanguage.InstalledInputLanguages.Count > 1 Then
            InputLanguage.CurrentInputLanguage = InputLanguage.InstalledInputLanguages(1)
        End If
    End Sub


    ''' <summary>
    ''' Inserts eleven values in parameter order. The statement has no column list, so t1..t11 must
    ''' match the table's column order and count exactly, or the server rejects the row. t9 and t11
    ''' are Integers and the rest are Strings.
    ''' </summary>
    Sub insert_record4(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String, ByVal t5 As String, ByVal t6 As String, ByVal t7 As String, ByVal t8 As String, ByVal t9 As Integer, ByVal t10 As String, ByVal t11 As Integer)
        Dim sql4 As String = "insert into " & table_name & " values ( @t1,@t2,@t3,@t4,@t5,@t6,@t7,@t8,@t9,@t10,@t11)"
        Dim oCmd4 As New SqlCommand(sql4, oCmd.Connection)
        oCmd4.Parameters.AddWithValue("@t1", t1)
        oCmd4.Parameters.AddWithValue("@t2", t2)
        oCmd4.Parameters.AddWithValue("@t3", t3)
        oCmd4.Parameters.AddWithValue("@t4", t4)
        oCmd4.Parameters.AddWithValue("@t5", t5)
        oCmd4.Parameters.AddWithValue("@t6", t6)
        oCmd4.Parameters.AddWithValue("@t7", t7)
        oCmd4.Parameters.AddWithValue("@t8", t8)
        oCmd4.Parameters.AddWithValue("@t9", t9)
        oCmd4.Parameters.AddWithValue("@t10", t10)
        oCmd4.Parameters.AddWithValue("@t11", t11)
        For Each prm As SqlParameter In oCmd4.Parameters
            If prm.Value Is Nothing Then prm.Value = ""
        Next
        Try
            oCmd.Connection.Open()
            oCmd4.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1512")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Inserts six values by position, five Strings then an Integer, into a table whose columns
    ''' must appear in that same order.
    ''' </summary>
    Sub insert_record5(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String, ByVal t5 As String, ByVal t6 As Integer)
        Dim sql4 As String = "insert into " & table_name & " values ( @t1,@t2,@t3,@t4,@t5,@t6)"
        Dim oCmd4 As New SqlCommand(sql4, oCmd.Connection)
        oCmd4.Parameters.AddWithValue("@t1", t1)
        oCmd4.Parameters.AddWithValue("@t2", t2)
        oCmd4.Parameters.AddWithValue("@t3", t3)
        oCmd4.Parameters.AddWithValue("@t4", t4)
        oCmd4.Parameters.AddWithValue("@t5", t5)
        oCmd4.Parameters.AddWithValue("@t6", t6)
        For Each prm As SqlParameter In oCmd4.Parameters
            If prm.Value Is Nothing Then prm.Value = ""
        Next
        Try
            oCmd.Connection.Open()
            oCmd4.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1513")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Has the same parameters and SQL as insert_record5. Only the caption code in its error box is
    ''' different.
    ''' </summary>
    Sub insert_record10(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String, ByVal t5 As String, ByVal t6 As Integer)
        Dim sql4 As String = "insert into " & table_name & " values ( @t1,@t2,@t3,@t4,@t5,@t6)"
        Dim oCmd4 As New SqlCommand(sql4, oCmd.Connection)
        oCmd4.Parameters.AddWithValue("@t1", t1)
        oCmd4.Parameters.AddWithValue("@t2", t2)
        oCmd4.Parameters.AddWithValue("@t3", t3)
        oCmd4.Parameters.AddWithValue("@t4", t4)
        oCmd4.Parameters.AddWithValue("@t5", t5)
        oCmd4.Parameters.AddWithValue("@t6", t6)
        For Each prm As SqlParameter In oCmd4.Parameters
            If prm.Value Is Nothing Then prm.Value = ""
        Next
        Try
            oCmd.Connection.Open()
            oCmd4.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1514")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Inserts nine positional values, eight Strings followed by one Integer. The target table must
    ''' have exactly nine columns in that order.
    ''' </summary>
    Sub insert_record6(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String, ByVal t5 As String, ByVal t6 As String, ByVal t7 As String, ByVal t8 As String, ByVal t9 As Integer)
        Dim sql4 As String = "insert into " & table_name & " values ( @t1,@t2,@t3,@t4,@t5,@t6,@t7,@t8,@t9)"
        Dim oCmd4 As New SqlCommand(sql4, oCmd.Connection)
        oCmd4.Parameters.AddWithValue("@t1", t1)
        oCmd4.Parameters.AddWithValue("@t2", t2)
        oCmd4.Parameters.AddWithValue("@t3", t3)
        oCmd4.Parameters.AddWithValue("@t4", t4)
        oCmd4.Parameters.AddWithValue("@t5", t5)
        oCmd4.Parameters.AddWithValue("@t6", t6)
        oCmd4.Parameters.AddWithValue("@t7", t7)
        oCmd4.Parameters.AddWithValue("@t8", t8)
        oCmd4.Parameters.AddWithValue("@t9", t9)
        For Each prm As SqlParameter In oCmd4.Parameters
            If prm.Value Is Nothing Then prm.Value = ""
        Next
        Try
            oCmd.Connection.Open()
            oCmd4.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1515")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Inserts ten positional values, nine Strings followed by one Integer, through the shared oCmd
    ''' connection.
    ''' </summary>
    Sub insert_record7(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String, ByVal t5 As String, ByVal t6 As String, ByVal t7 As String, ByVal t8 As String, ByVal t9 As String, ByVal t10 As Integer)
        Dim sql4 As String = "insert into " & table_name & " values ( @t1,@t2,@t3,@t4,@t5,@t6,@t7,@t8,@t9,@t10)"
        Dim oCmd4 As New SqlCommand(sql4, oCmd.Connection)
        oCmd4.Parameters.AddWithValue("@t1", t1)
        oCmd4.Parameters.AddWithValue("@t2", t2)
        oCmd4.Parameters.AddWithValue("@t3", t3)
        oCmd4.Parameters.AddWithValue("@t4", t4)
        oCmd4.Parameters.AddWithValue("@t5", t5)
        oCmd4.Parameters.AddWithValue("@t6", t6)
        oCmd4.Parameters.AddWithValue("@t7", t7)
        oCmd4.Parameters.AddWithValue("@t8", t8)
        oCmd4.Parameters.AddWithValue("@t9", t9)
        oCmd4.Parameters.AddWithValue("@t10", t10)
        For Each prm As SqlParameter In oCmd4.Parameters
            If prm.Value Is Nothing Then prm.Value = ""
        Next
        Try
            oCmd.Connection.Open()
            oCmd4.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1516")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Inserts a 74-column row of mixed String, Decimal and Integer values in positional order.
    ''' Since the statement has no column list, parameter tN fills the table's Nth column. Changing
    ''' any argument's position or type changes which column receives it.
    ''' </summary>
    Sub insert_record8(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As Decimal, ByVal t5 As Decimal, ByVal t6 As Decimal, ByVal t7 As Decimal, ByVal t8 As Decimal, ByVal t9 As Decimal, ByVal t10 As Decimal, ByVal t11 As Decimal, ByVal t12 As Decimal, ByVal t13 As Decimal, ByVal t14 As Decimal, ByVal t15 As Decimal, ByVal t16 As Decimal, ByVal t17 As Decimal, ByVal t18 As Decimal, ByVal t19 As Decimal, ByVal t20 As Decimal, ByVal t21 As Decimal, ByVal t22 As Integer, ByVal t23 As Decimal, ByVal t24 As Decimal, ByVal t25 As Decimal, ByVal t26 As String, ByVal t27 As Decimal, ByVal t28 As Decimal, ByVal t29 As String, ByVal t30 As String, ByVal t31 As String, ByVal t32 As Decimal, ByVal t33 As Decimal, ByVal t34 As String, ByVal t35 As String, ByVal t36 As Decimal, ByVal t37 As Integer, ByVal t38 As Decimal, ByVal t39 As Decimal, ByVal t40 As Decimal, ByVal t41 As String, ByVal t42 As Decimal, ByVal t43 As String, ByVal t44 As String, ByVal t45 As Integer, ByVal t46 As String, ByVal t47 As String, ByVal t48 As String, ByVal t49 As String, ByVal t50 As String, ByVal t51 As String, ByVal t52 As Integer, ByVal t53 As String, ByVal t54 As Integer, ByVal t55 As String, ByVal t56 As String, ByVal t57 As String, ByVal t58 As String, ByVal t59 As String, ByVal t60 As String, ByVal t61 As String, ByVal t62 As String, ByVal t63 As String, ByVal t64 As String, ByVal t65 As String, ByVal t66 As String, ByVal t67 As String, ByVal t68 As String, ByVal t69 As String, ByVal t70 As String, ByVal t71 As String, ByVal t72 As String, ByVal t73 As String, ByVal t74 As String)
        ' Puts a new command and a new CSUD connection into the shared oCmd. Every later helper
        ' that uses oCmd.Connection works on this new connection, not the one oCmd held before.
        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSUD)
        Dim sql4 As String = "insert into " & table_name & " values ( @t1,@t2,@t3,@t4,@t5,@t6," & _
                     "@t7,@t8,@t9,@t10,@t11,@t12,@t13,@t14,@t15,@t16," & _
                     "@t17,@t18,@t19,@t20,@t21,@t22,@t23,@t24,@t25,@t26," & _
                     "@t27,@t28,@t29,@t30,@t31,@t32,@t33,@t34,@t35,@t36," & _
                     "@t37,@t38,@t39,@t40,@t41,@t42,@t43,@t44,@t45,@t46," & _
                     "@t47,@t48,@t49,@t50,@t51,@t52,@t53,@t54,@t55,@t56," & _
                     "@t57,@t58,@t59,@t60,@t61,@t62,@t63,@t64,@t65,@t66," & _
                     "@t67,@t68,@t69,@t70,@t71,@t72,@t73,@t74)"
        Dim oCmd4 As New SqlCommand(sql4, oCmd.Connection)
        oCmd4.Parameters.AddWithValue("@t1", t1)
        oCmd4.Parameters.AddWithValue("@t2", t2)
        oCmd4.Parameters.AddWithValue("@t3", t3)
        oCmd4.Parameters.AddWithValue("@t4", t4)
        oCmd4.Parameters.AddWithValue("@t5", t5)
        oCmd4.Parameters.AddWithValue("@t6", t6)
        oCmd4.Parameters.AddWithValue("@t7", t7)
        oCmd4.Parameters.AddWithValue("@t8", t8)
        oCmd4.Parameters.AddWithValue("@t9", t9)
        oCmd4.Parameters.AddWithValue("@t10", t10)
        oCmd4.Parameters.AddWithValue("@t11", t11)
        oCmd4.Parameters.AddWithValue("@t12", t12)
        oCmd4.Parameters.AddWithValue("@t13", t13)
        oCmd4.Parameters.AddWithValue("@t14", t14)
        oCmd4.Parameters.AddWithValue("@t15", t15)
        oCmd4.Parameters.AddWithValue("@t16", t16)
        oCmd4.Parameters.AddWithValue("@t17", t17)
        oCmd4.Parameters.AddWithValue("@t18", t18)
        oCmd4.Parameters.AddWithValue("@t19", t19)
        oCmd4.Parameters.AddWithValue("@t20", t20)
        oCmd4.Parameters.AddWithValue("@t21", t21)
        oCmd4.Parameters.AddWithValue("@t22", t22)
        oCmd4.Parameters.AddWithValue("@t23", t23)
        oCmd4.Parameters.AddWithValue("@t24", t24)
        oCmd4.Parameters.AddWithValue("@t25", t25)
        oCmd4.Parameters.AddWithValue("@t26", t26)
        oCmd4.Parameters.AddWithValue("@t27", t27)
        oCmd4.Parameters.AddWithValue("@t28", t28)
        oCmd4.Parameters.AddWithValue("@t29", t29)
        oCmd4.Parameters.AddWithValue("@t30", t30)
        oCmd4.Parameters.AddWithValue("@t31", t31)
        oCmd4.Parameters.AddWithValue("@t32", t32)
        oCmd4.Parameters.AddWithValue("@t33", t33)
        oCmd4.Parameters.AddWithValue("@t34", t34)
        oCmd4.Parameters.AddWithValue("@t35", t35)
        oCmd4.Parameters.AddWithValue("@t36", t36)
        oCmd4.Parameters.AddWithValue("@t37", t37)
        oCmd4.Parameters.AddWithValue("@t38", t38)
        oCmd4.Parameters.AddWithValue("@t39", t39)
        oCmd4.Parameters.AddWithValue("@t40", t40)
        oCmd4.Parameters.AddWithValue("@t41", t41)
        oCmd4.Parameters.AddWithValue("@t42", t42)
        oCmd4.Parameters.AddWithValue("@t43", t43)
        oCmd4.Parameters.AddWithValue("@t44", t44)
        oCmd4.Parameters.AddWithValue("@t45", t45)
        oCmd4.Parameters.AddWithValue("@t46", t46)
        oCmd4.Parameters.AddWithValue("@t47", t47)
        oCmd4.Parameters.AddWithValue("@t48", t48)
        oCmd4.Parameters.AddWithValue("@t49", t49)
        oCmd4.Parameters.AddWithValue("@t50", t50)
        oCmd4.Parameters.AddWithValue("@t51", t51)
        oCmd4.Parameters.AddWithValue("@t52", t52)
        oCmd4.Parameters.AddWithValue("@t53", t53)
        oCmd4.Parameters.AddWithValue("@t54", t54)
        oCmd4.Parameters.AddWithValue("@t55", t55)
        oCmd4.Parameters.AddWithValue("@t56", t56)
        oCmd4.Parameters.AddWithValue("@t57", t57)
        oCmd4.Parameters.AddWithValue("@t58", t58)
        oCmd4.Parameters.AddWithValue("@t59", t59)
        oCmd4.Parameters.AddWithValue("@t60", t60)
        oCmd4.Parameters.AddWithValue("@t61", t61)
        oCmd4.Parameters.AddWithValue("@t62", t62)
        oCmd4.Parameters.AddWithValue("@t63", t63)
        oCmd4.Parameters.AddWithValue("@t64", t64)
        oCmd4.Parameters.AddWithValue("@t65", t65)
        oCmd4.Parameters.AddWithValue("@t66", t66)
        oCmd4.Parameters.AddWithValue("@t67", t67)
        oCmd4.Parameters.AddWithValue("@t68", t68)
        oCmd4.Parameters.AddWithValue("@t69", t69)
        oCmd4.Parameters.AddWithValue("@t70", t70)
        oCmd4.Parameters.AddWithValue("@t71", t71)
        oCmd4.Parameters.AddWithValue("@t72", t72)
        oCmd4.Parameters.AddWithValue("@t73", t73)
        oCmd4.Parameters.AddWithValue("@t74", t74)
        ' The Decimal and Integer arguments can never be Nothing. Only the String arguments can be
        ' turned into empty strings here.
        For Each prm As SqlParameter In oCmd4.Parameters
            If prm.Value Is Nothing Then prm.Value = ""
        Next
        Try
            oCmd.Connection.Open()
            oCmd4.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Drarador 05")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Inserts thirteen positional values that start with two Decimals. As in the other inserts,
    ''' the table's columns must follow this exact order.
    ''' </summary>
    Sub insert_record9(ByVal table_name As String, ByVal t1 As Decimal, ByVal t2 As Decimal, ByVal t3 As String, ByVal t4 As String, ByVal t5 As String, ByVal t6 As Integer, ByVal t7 As String, ByVal t8 As String, ByVal t9 As Integer, ByVal t10 As Integer, ByVal t11 As String, ByVal t12 As String, ByVal t13 As String)
        Dim sql4 As String = "insert into " & table_name & " values ( @t1,@t2,@t3,@t4,@t5,@t6,@t7,@t8,@t9,@t10,@t11,@t12,@t13)"
        Dim oCmd4 As New SqlCommand(sql4, oCmd.Connection)
        oCmd4.Parameters.AddWithValue("@t1", t1)
        oCmd4.Parameters.AddWithValue("@t2", t2)
        oCmd4.Parameters.AddWithValue("@t3", t3)
        oCmd4.Parameters.AddWithValue("@t4", t4)
        oCmd4.Parameters.AddWithValue("@t5", t5)
        oCmd4.Parameters.AddWithValue("@t6", t6)
        oCmd4.Parameters.AddWithValue("@t7", t7)
        oCmd4.Parameters.AddWithValue("@t8", t8)
        oCmd4.Parameters.AddWithValue("@t9", t9)
        oCmd4.Parameters.AddWithValue("@t10", t10)
        oCmd4.Parameters.AddWithValue("@t11", t11)
        oCmd4.Parameters.AddWithValue("@t12", t12)
        oCmd4.Parameters.AddWithValue("@t13", t13)
        For Each prm As SqlParameter In oCmd4.Parameters
            If prm.Value Is Nothing Then prm.Value = ""
        Next
        Try
            oCmd.Connection.Open()
            oCmd4.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Drarador 05")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Inserts four positional values into a table reached through CSQD, not CSUD. It replaces the
    ''' shared oCmd1 with a new connection and opens it before building the command.
    ''' </summary>
    Sub insert_record77(ByVal table_name As String, ByVal t1 As String, ByVal t2 As Integer, ByVal t3 As String, ByVal t4 As String)
        oCmd1 = New SqlCommand
        oCmd1.Connection = New SqlConnection(CSQD)
        oCmd1.Connection.Open()
        Dim cmd As New SqlCommand("", oCmd1.Connection)
        Try
            cmd.CommandText = "insert into " & table_name & " values ( @t1,@t2,@t3,@t4)"
            cmd.Parameters.AddWithValue("@t1", t1)
            cmd.Parameters.AddWithValue("@t2", t2)
            cmd.Parameters.AddWithValue("@t3", t3)
            cmd.Parameters.AddWithValue("@t4", t4)
            For Each prm As SqlParameter In cmd.Parameters
                If prm.Value Is Nothing Then prm.Value = ""
            Next
            cmd.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Drarador 05")
        Finally
            oCmd1.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Removes every row from the named CSQD table, because the statement has no WHERE clause. It
    ''' replaces oCmd1 with a new connection in the same way insert_record77 does.
    ''' </summary>
    Sub delet_record77(ByVal table_name As String)
        oCmd1 = New SqlCommand
        oCmd1.Connection = New SqlConnection(CSQD)
        oCmd1.Connection.Open()
        Dim sql4 As String = "delete from " & table_name
        Dim oCmd4 As New SqlCommand(sql4, oCmd1.Connection)
        Try
            oCmd4.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Drarador 05")
        Finally
            oCmd1.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Sets order_kind to 1 and shows the GroupBox10 confirmation asking whether to add the
    ''' manufacturing order to this form. Focus moves to Button7, so Enter answers the question at
    ''' once.
    ''' </summary>
    Private Sub Label63_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label63.Click
        order_kind = 1
        GroupBox10.Visible = True
        Label97.Text = "هل تريد إضافة أمر التصنيع لهذا النموذج"
        Button7.Select()
    End Sub
    ''' <summary>
    ''' Loads every row of the table named matname. mmed, c_amount, lpay and lsel are read from the
    ''' last row returned, and prof is read from the mmed of the row before it. The query has no
    ''' ORDER BY, so "last" means last in the order the server returns the rows.
    ''' </summary>
    Private Sub bring_data(ByVal matname As String)
        Try
            Dim dbDataSet31 As New DataSet
            Dim row As DataRow
            Dim sql5 As String
            sql5 = "select * from " & matname
            Dim dbDataAdapter31 As New SqlDataAdapter(sql5, CSUD)
            dbDataSet31 = New DataSet
            dbDataAdapter31.Fill(dbDataSet31)
            Dim datacount31 As Integer = dbDataSet31.Tables(0).Rows.Count - 1
            ' An empty table sets all five fields to 0 instead of reading a row.
            If datacount31 < 0 Then
                aamount = 0
                mmed = 0
                lbay = 0
                lsel = 0
                prof = 0
            Else
                row = dbDataSet31.Tables(0).Rows(datacount31)
                mmed = row.Item("mmed")
                aamount = row.Item("c_amount")
                lbay = row.Item("lpay")
                lsel = row.Item("lsel")
                ' With one row, prof is 0. With three rows, mmed and the other current values come
                ' from index 2 and prof comes from the mmed at index 1.
                If datacount31 = 0 Then
                    prof = 0
                Else
                    row = dbDataSet31.Tables(0).Rows(datacount31 - 1)
                    prof = row.Item("mmed")
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1517")
        End Try
    End Sub
    ''' <summary>
    ''' Sets order_kind to 2 and shows the same confirmation panel, this time asking whether to
    ''' complete the manufacturing process for the order. order_kind tells which of the two
    ''' questions is showing.
    ''' </summary>
    Private Sub Label60_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label60.Click
        order_kind = 2
        GroupBox10.Visible = True
        Label97.Text = "هل تريد إكمال عملية تصنيع الأمر"
        Button7.Select()
    End Sub
End Class
