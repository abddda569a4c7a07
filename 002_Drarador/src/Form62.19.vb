' Resolves names typed into TextBox4 and TextBox56 against treetable and shows the candidates in
' ListBox3 and ListBox5. It also holds shared helpers: an existence check, two positional INSERT
' builders, a code-and-depth calculator for new tree entries, and two TreeView expand toggles.
' Each lookup first runs an exact match on acom and stops when exactly one row matches. Otherwise
' it runs a substring LIKE search and branches on the row count minus one (kk2): below zero means
' none, zero means one, above zero means several. The handlers share form-level query fields
' (strSQL2, data_adapter2, data_set2, data_row2, kk2 and their 1 and 3 counterparts), so a nested
' call overwrites the caller's results, for example a Text assignment that raises TextChanged.
Imports DevComponents.DotNetBar2
Imports System.Net.Mail
Imports Microsoft.Reporting.WinForms
Imports System.Data.SqlClient
Imports System.Math
Imports System.Drawing.Printing
Imports System.ComponentModel
Imports System.Drawing
Imports System.Security.Permissions
Imports System.Globalization.DateTimeFormatInfo
Partial Public Class Form62
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "


#End Region

    ''' <summary>
    ''' Runs when focus leaves TextBox4 and settles its value. A unique exact match is kept as
    ''' typed, a unique substring match replaces the text, and several matches are listed in
    ''' ListBox3 with focus moved there. With no match the user stays in the box with the text
    ''' selected.
    ''' </summary>
    Private Sub TextBox4_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox4.Leave
        Try

            Dim name_text4 As String = TextBox4.Text.Trim()
            ' Cleared before any exit, so the early returns below leave ListBox3 empty without
            ' changing its visibility.
            ListBox3.Items.Clear()


            ' Both conditions are needed to exit. With empty text but the list still open, the
            ' search continues with an empty value, and LIKE '%%' then matches every row whose
            ' cchek is 0 or 1.
            If name_text4 = "" And ListBox3.Visible = False Then
                Exit Sub
            End If

            ' AND binds tighter than OR, so this reads (acom = value AND cchek = 0) OR (acom =
            ' value AND cchek = 1).
            strSQL2 = "select * from treetable where acom = @acom AND cchek = 0 OR acom = @acom AND cchek = 1 order by aname asc"
            data_adapter2 = New SqlDataAdapter(strSQL2, CSUD)
            data_adapter2.SelectCommand.Parameters.AddWithValue("@acom", name_text4)
            data_set2 = New DataSet
            data_adapter2.Fill(data_set2)
            kk2 = data_set2.Tables(0).Rows.Count - 1
            ' kk2 is the row count minus one, so 0 means exactly one exact match, and the typed
            ' name is accepted unchanged; two or more exact rows fall through to the substring
            ' search.
            If kk2 = 0 Then Exit Sub
            ' Substring search. If two rows contain the typed text, kk2 = 1 and the list opens
            ' with both names.
            strSQL2 = "select * from treetable where acom like '%' + @acom + '%' AND cchek = 0 OR acom like '%' + @acom + '%' AND cchek = 1 order by aname asc"
            data_adapter2 = New SqlDataAdapter(strSQL2, CSUD)
            data_adapter2.SelectCommand.Parameters.AddWithValue("@acom", name_text4)
            data_set2 = New DataSet
            data_adapter2.Fill(data_set2)
            kk2 = data_set2.Tables(0).Rows.Count - 1

            ' Nothing contains the text, so the list is hidden and the whole text is selected so
            ' that the next keystroke replaces it.
            If kk2 < 0 Then
                ListBox3.Visible = False
                TextBox4.Select()
                TextBox4.Focus()
                TextBox4.SelectAll()
            ElseIf kk2 = 0 Then
                data_row2 = data_set2.Tables(0).Rows(kk2)
                ' Writing Text raises TextBox4_TextChanged, which reruns the lookup on the full
                ' name and may show the list; the next line hides it afterwards.
                TextBox4.Text = data_row2("acom")
                ListBox3.Visible = False

            ElseIf kk2 > 0 Then
                For i = 0 To kk2
                    data_row2 = data_set2.Tables(0).Rows(i)
                    ListBox3.Items.Add(data_row2("acom"))
                Next
                ListBox3.Visible = True
                ListBox3.BringToFront()
                ' Focus moves into the list so the user can pick an entry with the keyboard.
                ListBox3.Select()

            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1997")
        End Try
    End Sub

    ''' <summary>
    ''' Live lookup run on every edit. Unlike the Leave handler it never rewrites the text, because
    ''' writing Text here would raise this same event again, so even a single substring match is
    ''' only offered in the list.
    ''' </summary>
    Private Sub TextBox4_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox4.TextChanged
        Try

            Dim name_text4 As String = TextBox4.Text.Trim()
            ListBox3.Items.Clear()
            If name_text4 <> "" Then

                strSQL2 = "select * from treetable where acom = @acom AND cchek = '0' OR acom = @acom AND cchek = '1' order by aname asc"
                data_adapter2 = New SqlDataAdapter(strSQL2, CSUD)
                data_adapter2.SelectCommand.Parameters.AddWithValue("@acom", name_text4)
                data_set2 = New DataSet
                data_adapter2.Fill(data_set2)
                kk2 = data_set2.Tables(0).Rows.Count - 1
                ' One exact match ends the search with ListBox3 emptied by the Clear above.
                If kk2 = 0 Then Exit Sub

                strSQL2 = "select * from treetable where acom like '%' + @acom + '%' AND cchek = 0 OR acom like '%' + @acom + '%' AND cchek = 1 order by aname asc"
                data_adapter2 = New SqlDataAdapter(strSQL2, CSUD)
                data_adapter2.SelectCommand.Parameters.AddWithValue("@acom", name_text4)
                data_set2 = New DataSet
                data_adapter2.Fill(data_set2)

                kk2 = data_set2.Tables(0).Rows.Count - 1

                ' No candidates: the caret stays at the end so typing continues, and the list is
                ' hidden.
                If kk2 < 0 Then
                    TextBox4.Focus()
                    TextBox4.SelectionStart = TextBox4.Text.Length
                    TextBox4.SelectionLength = 0
                    ListBox3.Visible = False
                ElseIf kk2 = 0 Then
                    data_row2 = data_set2.Tables(0).Rows(kk2)
                    ' A single substring hit is shown as a one-entry list rather than completed
                    ' into the box.
                    ListBox3.Items.Add(data_row2("acom"))

                    ListBox3.Visible = True
                    ListBox3.BringToFront()

                ElseIf kk2 > 0 Then
                    For i = 0 To kk2
                        data_row2 = data_set2.Tables(0).Rows(i)
                        ListBox3.Items.Add(data_row2("acom"))
                    Next

                    ListBox3.Visible = True
                    ListBox3.BringToFront()
                End If
            Else
                ' Empty or whitespace-only text hides the list.
                ListBox3.Visible = False
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1996")
        End Try
    End Sub


    ''' <summary>
    ''' Opens the picker for TextBox4. With text present it reruns the live search; with the box
    ''' empty it lists every treetable row whose aend is '2' and whose cchek is 0 or 1.
    ''' </summary>
    Private Sub Label40_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Label40.Click
        Try

            If TextBox4.Text.Trim() <> "" Then
                TextBox4_TextChanged(sender, e)
            Else

                ListBox3.Items.Clear()
                query1 = "select * from treetable where aend = '2' AND cchek = 0 OR aend = '2' AND cchek = 1 order by aname asc"
                data_adapter1 = New SqlDataAdapter(query1, CSUD)
                data_set1 = New DataSet
                data_adapter1.Fill(data_set1)

                ' kk1 is the count minus one, so 3 rows run the loop for j = 0 to 2. With no rows
                ' the body never runs and ListBox3 keeps its earlier visibility.
                kk1 = data_set1.Tables(0).Rows.Count - 1
                ListBox3.Items.Clear()
                For j As Integer = 0 To kk1
                    data_row1 = data_set1.Tables(0).Rows(j)
                    ListBox3.Items.Add(data_row1("acom"))

                    ListBox3.Visible = True
                    ListBox3.BringToFront()

                Next
            End If
            ' Focus returns to the text box with the caret at the end, so the user can keep typing
            ' while the list stays open.
            TextBox4.Focus()
            TextBox4.SelectionStart = TextBox4.Text.Length
            TextBox4.SelectionLength = 0

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A5433")
        End Try
    End Sub
    ''' <summary>
    ''' Enter commits the text through the same logic as leaving the box; Escape closes ListBox5 and
    ''' empties TextBox56.
    ''' </summary>
    Private Sub TextBox56_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox56.KeyPress


        If e.KeyChar = ChrW(Keys.Enter) Then
            TextBox56_Leave(sender, e)

        End If

        If e.KeyChar = ChrW(Keys.Escape) Then

            If ListBox5.Visible = True Then
                ListBox5.Visible = False

            ElseIf ListBox5.Visible = True Then
                ListBox5.Visible = False
            End If
            ' Clearing the text raises TextBox56_TextChanged, which sees an empty value and also
            ' hides ListBox5.
            TextBox56.Text = ""


        End If

    End Sub


    ''' <summary>
    ''' Applies the settling logic of TextBox4_Leave to TextBox56, with ListBox5 as its candidate
    ''' list; it also runs when Enter is pressed in the box.
    ''' </summary>
    Private Sub TextBox56_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox56.Leave

        Try

            Dim name_text56 As String = TextBox56.Text.Trim()
            ListBox5.Items.Clear()

            If name_text56 = "" And ListBox5.Visible = False Then
                Exit Sub
            End If

            strSQL2 = "select * from treetable where acom = @acom AND cchek = 0 OR acom = @acom AND cchek = 1 order by aname asc"
            data_adapter2 = New SqlDataAdapter(strSQL2, CSUD)
            data_adapter2.SelectCommand.Parameters.AddWithValue("@acom", name_text56)
            data_set2 = New DataSet
            data_adapter2.Fill(data_set2)
            kk2 = data_set2.Tables(0).Rows.Count - 1
            ' Exactly one exact acom match: the text is kept as typed and the search stops.
            If kk2 = 0 Then Exit Sub
            strSQL2 = "select * from treetable where acom like '%' + @acom + '%' AND cchek = 0 OR acom like '%' + @acom + '%' AND cchek = 1 order by aname asc"
            data_adapter2 = New SqlDataAdapter(strSQL2, CSUD)
            data_adapter2.SelectCommand.Parameters.AddWithValue("@acom", name_text56)
            data_set2 = New DataSet
            data_adapter2.Fill(data_set2)
            kk2 = data_set2.Tables(0).Rows.Count - 1

            If kk2 < 0 Then
                ListBox5.Visible = False
                TextBox56.Select()
                TextBox56.Focus()
                TextBox56.SelectAll()
            ElseIf kk2 = 0 Then
                data_row2 = data_set2.Tables(0).Rows(kk2)
                ' Completes the unique substring match. The Text assignment raises
                ' TextBox56_TextChanged before the next line hides the list.
                TextBox56.Text = data_row2("acom")
                ListBox5.Visible = False

            ElseIf kk2 > 0 Then
                For i = 0 To kk2
                    data_row2 = data_set2.Tables(0).Rows(i)
                    ListBox5.Items.Add(data_row2("acom"))
                Next
                ListBox5.Visible = True
                ListBox5.BringToFront()
                ' Several matches: focus moves into ListBox5, whose Enter handler preselects the
                ' first item.
                ListBox5.Select()

            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A5436")
        End Try
    End Sub

    ''' <summary>
    ''' Live lookup for TextBox56 that mirrors TextBox4_TextChanged: it lists candidates and never
    ''' changes the typed text.
    ''' </summary>
    Private Sub TextBox56_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox56.TextChanged
        Try

            Dim name_text56 As String = TextBox56.Text.Trim()
            ListBox5.Items.Clear()

            If name_text56 <> "" Then

                strSQL2 = "select * from treetable where acom = @acom AND cchek = '0' OR acom = @acom AND cchek = '1' order by aname asc"
                data_adapter2 = New SqlDataAdapter(strSQL2, CSUD)
                data_adapter2.SelectCommand.Parameters.AddWithValue("@acom", name_text56)
                data_set2 = New DataSet
                data_adapter2.Fill(data_set2)
                kk2 = data_set2.Tables(0).Rows.Count - 1
                ' A single exact match ends the search with ListBox5 emptied.
                If kk2 = 0 Then Exit Sub

                strSQL2 = "select * from treetable where acom like '%' + @acom + '%' AND cchek = 0 OR acom like '%' + @acom + '%' AND cchek = 1 order by aname asc"
                data_adapter2 = New SqlDataAdapter(strSQL2, CSUD)
                data_adapter2.SelectCommand.Parameters.AddWithValue("@acom", name_text56)
                data_set2 = New DataSet
                data_adapter2.Fill(data_set2)

                kk2 = data_set2.Tables(0).Rows.Count - 1

                If kk2 < 0 Then
                    TextBox56.Focus()
                    TextBox56.SelectionStart = TextBox56.Text.Length
                    TextBox56.SelectionLength = 0
                    ListBox5.Visible = False
                ElseIf kk2 = 0 Then
                    data_row2 = data_set2.Tables(0).Rows(kk2)
                    ListBox5.Items.Add(data_row2("acom"))
                    ListBox5.Visible = True
                    ListBox5.BringToFront()

                ElseIf kk2 > 0 Then
                    For i = 0 To kk2
                        data_row2 = data_set2.Tables(0).Rows(i)
                        ListBox5.Items.Add(data_row2("acom"))
                    Next
                    ListBox5.Visible = True
                    ListBox5.BringToFront()
                End If
            Else
                ListBox5.Visible = False
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A5435")
        End Try
    End Sub


    ''' <summary>
    ''' Picker for TextBox56 with the same behaviour as Label40_Click, using ListBox5.
    ''' </summary>
    Private Sub Label196_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Label196.Click
        Try


            If TextBox56.Text.Trim() <> "" Then
                TextBox56_TextChanged(sender, e)
            Else

                ListBox5.Items.Clear()
                query1 = "select * from treetable where aend = '2' AND cchek = 0 OR aend = '2' AND cchek = 1 order by aname asc"
                data_adapter1 = New SqlDataAdapter(query1, CSUD)
                data_set1 = New DataSet
                data_adapter1.Fill(data_set1)

                kk1 = data_set1.Tables(0).Rows.Count - 1
                ListBox5.Items.Clear()
                ' The list is made visible only once at least one row has been added.
                For j As Integer = 0 To kk1
                    data_row1 = data_set1.Tables(0).Rows(j)
                    ListBox5.Items.Add(data_row1("acom"))
                    ListBox5.Visible = True
                    ListBox5.BringToFront()

                Next
            End If
            TextBox56.Focus()
            TextBox56.SelectionStart = TextBox56.Text.Length
            TextBox56.SelectionLength = 0

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A5434")
        End Try
    End Sub


    ''' <summary>
    ''' Copies the chosen entry into TextBox56. That assignment raises TextChanged, which may refill
    ''' and show ListBox5, so the list is hidden afterwards.
    ''' </summary>
    Private Sub ListBox5_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListBox5.DoubleClick


        TextBox56.Text = ListBox5.SelectedItem
        ListBox5.Visible = False

        TextBox56.Select()
        TextBox56.Focus()


    End Sub

    ''' <summary>
    ''' Preselects the first entry whenever the list gains focus, so pressing Enter right away
    ''' accepts it instead of finding no selection.
    ''' </summary>
    Private Sub ListBox5_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListBox5.Enter
        If Me.ListBox5.Items.Count >= 1 Then
            Me.ListBox5.SetSelected(0, True)
        End If
    End Sub

    Private Sub ListBox5_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ListBox5.KeyPress


        ' Enter accepts the selection just as a double-click would.
        If e.KeyChar = ChrW(Keys.Enter) Then

            ListBox5_DoubleClick(sender, e)

        End If

        ' Escape leaves the list without changing the text and selects the text for retyping.
        If e.KeyChar = ChrW(Keys.Escape) Then

            ListBox5.Visible = False
            TextBox56.Focus()
            TextBox56.SelectAll()

        End If
    End Sub
    ''' <summary>
    ''' Returns "y" when any treetable row has t1 as its aname or its acom, and "n" otherwise; a
    ''' Nothing t1 is sent as an empty string. After a database error it shows a message and returns
    ''' Nothing, since neither value was assigned.
    ''' </summary>
    Public Function chhek_k(ByVal t1 As String)
        Try

            strSQL3 = "select * from treetable where aname = @t1 or acom = @t1 "
            data_adapter3 = New SqlDataAdapter(strSQL3, CSUD)
            data_adapter3.SelectCommand.Parameters.AddWithValue("@t1", If(t1, ""))
            data_set3 = New DataSet()
            data_adapter3.Fill(data_set3)
            kk3 = data_set3.Tables(0).Rows.Count() - 1
            If kk3 >= 0 Then
                chhek_k = "y"
                Exit Function
            Else
                chhek_k = "n"
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A3194")
        End Try

    End Function
    ''' <summary>
    ''' Inserts one row of 71 values into table_name without a column list, so the values must line
    ''' up with the table's columns in order. Numeric arguments are converted with CStr and every
    ''' value is sent as a string parameter, leaving conversion to SQL Server. Nothing strings
    ''' become empty strings, and errors are shown in a message box, not rethrown.
    ''' </summary>
    Public Sub insert_record5(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String, ByVal t5 As String, ByVal t6 As Integer, ByVal t7 As Integer, ByVal t8 As String,
                             ByVal t9 As String, ByVal t10 As String, ByVal t11 As String, ByVal t12 As String, ByVal t13 As Integer, ByVal t14 As Integer, ByVal t15 As Integer, ByVal t16 As Integer,
                              ByVal t17 As Integer, ByVal t18 As Integer, ByVal t19 As Integer, ByVal t20 As Integer, ByVal t21 As Integer, ByVal t22 As Decimal, ByVal t23 As Decimal, ByVal t24 As Decimal,
                             ByVal t25 As Decimal, ByVal t26 As Decimal, ByVal t27 As Decimal, ByVal t28 As Decimal, ByVal t29 As Decimal, ByVal t30 As Decimal, ByVal t31 As Decimal,
                           ByVal t32 As Decimal, ByVal t33 As Decimal, ByVal t34 As Decimal, ByVal t35 As Decimal, ByVal t36 As Decimal, ByVal t37 As Decimal, ByVal t38 As Decimal, ByVal t39 As Decimal, ByVal t40 As Integer, ByVal t41 As Integer, ByVal t42 As String, ByVal t43 As String, ByVal t44 As Decimal,
                             ByVal t45 As String,
                             ByVal t46 As String,
                             ByVal t47 As String,
                             ByVal t48 As String,
                             ByVal t49 As String,
                             ByVal t50 As String, ByVal t51 As String,
                             ByVal t52 As String,
                             ByVal t53 As String,
                             ByVal t54 As String,
                             ByVal t55 As String,
                             ByVal t56 As String,
                             ByVal t57 As String, ByVal t58 As String,
                             ByVal t59 As String,
                             ByVal t60 As String,
                             ByVal t61 As String,
                             ByVal t62 As String, ByVal t63 As String, ByVal t64 As String, ByVal t65 As String, ByVal t66 As String, ByVal t67 As String, ByVal t68 As String, ByVal t69 As String, ByVal t70 As String, ByVal t71 As String)
        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSUD)
        ' The array order defines the positions: t1 becomes @p1 and t71 becomes @p71.
        Dim values() As String = {t1, t2, t3, t4, t5, CStr(t6), CStr(t7), t8, t9, t10, t11, t12, CStr(t13), CStr(t14), CStr(t15), CStr(t16), CStr(t17), CStr(t18), CStr(t19), CStr(t20), CStr(t21), CStr(t22), CStr(t23), CStr(t24), CStr(t25), CStr(t26), CStr(t27), CStr(t28), CStr(t29), CStr(t30), CStr(t31), CStr(t32), CStr(t33), CStr(t34), CStr(t35), CStr(t36), CStr(t37), CStr(t38), CStr(t39), CStr(t40), CStr(t41), t42, t43, CStr(t44), t45, t46, t47, t48, t49, t50, t51, t52, t53, t54, t55, t56, t57, t58, t59, t60, t61, t62, t63, t64, t65, t66, t67, t68, t69, t70, t71}
        Dim strsql As String = "insert into " & table_name & " values ( @p1"
        ' Builds the placeholders from the array length, producing @p1,@p2 and so on up to @p71,
        ' so they stay in step with the array.
        For p As Integer = 2 To values.Length
            strsql &= ",@p" & p
        Next
        strsql &= ")"

        Dim oCommand As New SqlCommand(strsql, oCmd.Connection)
        For p As Integer = 1 To values.Length
            oCommand.Parameters.AddWithValue("@p" & p, If(values(p - 1), ""))
        Next
        Try
            oCmd.Connection.Open()
            oCommand.ExecuteNonQuery()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2246")
        Finally
            ' The connection is closed whether or not the insert succeeded.
            oCmd.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Ten-value counterpart of insert_record5 with a fixed placeholder list, so table_name's
    ''' columns must accept these ten values in order.
    ''' </summary>
    Public Sub insert_record6(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String, ByVal t5 As String, ByVal t6 As String,
                             ByVal t7 As String,
                             ByVal t8 As String,
                             ByVal t9 As String, ByVal t10 As String)
        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSUD)
        Dim values() As String = {t1, t2, t3, t4, t5, t6, t7, t8, t9, t10}
        Dim strsql As String = "insert into " & table_name & " values ( @p1,@p2,@p3,@p4,@p5,@p6,@p7,@p8,@p9,@p10)"

        Dim oCommand As New SqlCommand(strsql, oCmd.Connection)
        For p As Integer = 1 To values.Length
            oCommand.Parameters.AddWithValue("@p" & p, If(values(p - 1), ""))
        Next
        Try
            oCmd.Connection.Open()
            oCommand.ExecuteNonQuery()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4612")
        Finally

            oCmd.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Derives the code (des) and depth (level1) for a new tree entry numbered g_number under
    ''' father_name. With no parent the code is "000" plus the number at depth 1, so g_number "7"
    ''' gives "0007". With a parent found in treetable1 by mcom, the parent's mfraction is the
    ''' prefix and the depth is its flength plus one, so mfraction "0007", flength 1 and g_number
    ''' "3" give "00073" at depth 2.
    ''' </summary>
    Public Sub sfractionx(ByVal father_name As String, ByVal g_number As String)
        Try
            des = 0
            If father_name = "" Then
                des = "000" & g_number
                level1 = 1
            Else
                strSQL3 = "select * from treetable1 where mcom = @mcom"
                data_adapter3 = New SqlDataAdapter(strSQL3, CSUD)
                data_adapter3.SelectCommand.Parameters.AddWithValue("@mcom", father_name)
                data_set3 = New DataSet
                data_adapter3.Fill(data_set3)
                kk3 = data_set3.Tables(0).Rows.Count - 1
                If kk3 >= 0 Then
                    ' If several rows share the same mcom, the last one returned is used.
                    data_row3 = data_set3.Tables(0).Rows(kk3)
                    Dim ff As String = data_row3("mfraction")
                    level = data_row3("flength")
                    level1 = level + 1
                    des = ff & g_number

                Else
                    ' Parent not found: a single "0" prefix is used, and level1 copies whatever
                    ' value level already holds rather than a value read here.
                    des = "0" & g_number
                    level1 = level
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2244")
        End Try
    End Sub
    Private Sub DataGrid1_Navigate(ByVal sender As Object, ByVal ne As System.Windows.Forms.NavigateEventArgs)

    End Sub

    ''' <summary>
    ''' ExpandAll opens every level, then Toggle collapses each second-level node. Each click
    ''' therefore leaves the roots open and their children closed, whatever the prior state.
    ''' </summary>
    Private Sub Label61_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Label61.Click
        Dim aNode As TreeNode
        TreeView1.ExpandAll()
        For Each aNode In TreeView1.Nodes
            aNode.Expand()
        Next

        For Each aNode In TreeView1.Nodes
            For Each bNode As TreeNode In aNode.Nodes
                bNode.Toggle()
            Next bNode
        Next

        nb = Not nb
    End Sub

    ''' <summary>
    ''' Opens the top two levels, then flips each third-level node: open ones close and closed ones
    ''' open. Without an ExpandAll here, repeated clicks alternate that level.
    ''' </summary>
    Private Sub Label24_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Label24.Click
        Dim aNode As TreeNode


        For Each aNode In TreeView1.Nodes
            aNode.Expand()
        Next aNode

        For Each aNode In TreeView1.Nodes
            For Each bNode As TreeNode In aNode.Nodes
                bNode.Expand()
            Next bNode
        Next

        For Each aNode In TreeView1.Nodes
            For Each bNode As TreeNode In aNode.Nodes
                For Each cNode As TreeNode In bNode.Nodes
                    cNode.Toggle()
                Next cNode
            Next bNode
        Next
        nb = Not nb
    End Sub


End Class
