' Stores an image file's bytes in the hamzaph table under a text key, and keeps a set of variables
' in step with the controls on this settings form. Check boxes map to 1/0 flags. Each radio-button
' group maps to a small option number, and every button in the group runs the same handler logic.
' Text boxes store trimmed text or a numeric value; when they are empty or zero, they fall back to
' a fixed default that is also written back into the box. Apart from Pr_photo and the list loader
' behind Label210, the handlers touch no database and only update in-memory values.
Imports System.IO
Imports System.Data.SqlClient

Partial Public Class Form72
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Saves the image file at path t1 as the photo for the hamzaph row whose txt equals t2. A null
    ''' t2 is sent as an empty string. A lookup first counts the matching rows, then a separate
    ''' connection runs either an UPDATE or an INSERT with the file bytes.
    ''' </summary>
    Sub Pr_photo(ByVal t1 As String, ByVal t2 As String)
        Try
            ' query3, data_adapter3, data_set3 and kk3 are not local to this method, so their
            ' values outlive the call and are shared with any other code that uses them.
            query3 = "select * from hamzaph where txt = @txt"
            data_adapter3 = New SqlDataAdapter(query3, CSUD)
            data_adapter3.SelectCommand.Parameters.AddWithValue("@txt", If(t2, ""))
            data_set3 = New DataSet
            data_adapter3.Fill(data_set3)
            ' kk3 is the row count minus one, so only exactly one match takes the update path. For
            ' example, zero rows give -1 and two rows give 1, and both of those fall to the INSERT
            ' branch.
            kk3 = data_set3.Tables(0).Rows.Count - 1
            Dim imagepath As String
            If kk3 = 0 Then
                ' In Visual Basic, a string compared to Nothing with = is also true for an empty
                ' string, so both a null path and "" skip the write entirely.
                If t1 = Nothing Then
                Else
                    ' The write uses a fresh connection built from the same connection string, and
                    ' closes it itself, instead of reusing the adapter's connection.
                    Dim sqlconnection1 As New SqlConnection(CSUD)
                    Dim cmd As SqlCommand
                    Dim outFile As FileStream
                    Dim strSql As String
                    strSql = "Update hamzaph set [photo] = @photo Where [txt]=@txt"
                    cmd = New SqlCommand(strSql, sqlconnection1)
                    cmd.Parameters.AddWithValue("@txt", If(t2, ""))
                    imagepath = t1
                    Select Case imagepath
                        Case ""
                        Case Else
                            ' The file is opened read-only. A missing or locked file throws here
                            ' and ends in the outer Catch, so no database write happens.
                            outFile = New FileStream(imagepath, FileMode.Open, FileAccess.Read)
                            ' The array's upper bound is Length - 1, so it holds exactly Length
                            ' bytes. For example, a 2048-byte file gives indices 0 through 2047.
                            Dim photo(outFile.Length - 1) As Byte
                            Dim SqlParam1 As SqlParameter
                            outFile.Read(photo, 0, photo.Length)
                            outFile.Close()
                            ' The photo is passed as a VarBinary parameter sized to the byte
                            ' count, so the bytes are never built into the SQL text.
                            SqlParam1 = New SqlParameter("@photo", SqlDbType.VarBinary, photo.Length, ParameterDirection.Input, False, 0, 0, Nothing, DataRowVersion.Current, photo)
                            cmd.Parameters.Add(SqlParam1)
                    End Select
                    Try
                        ' The Finally block closes the connection even when ExecuteNonQuery
                        ' throws. The exception still goes on to the outer Catch.
                        sqlconnection1.Open()
                        cmd.ExecuteNonQuery()
                    Finally
                        sqlconnection1.Close()
                    End Try
                End If
            Else
                If t1 = Nothing Then
                Else
                    Dim sqlconnection1 As New SqlConnection(CSUD)
                    Dim cmd As SqlCommand
                    Dim outFile As FileStream
                    Dim strSql As String
                    ' The INSERT path runs for zero matches and also for more than one match, so a
                    ' second call with the same key after a duplicate keeps adding rows.
                    strSql = "INSERT INTO hamzaph (photo,txt) VALUES (@photo,@txt)"
                    cmd = New SqlCommand(strSql, sqlconnection1)
                    cmd.Parameters.AddWithValue("@txt", If(t2, ""))
                    imagepath = t1
                    Select Case imagepath
                        Case ""
                        Case Else
                            outFile = New FileStream(imagepath, FileMode.Open, FileAccess.Read)
                            Dim photo(outFile.Length - 1) As Byte
                            Dim SqlParam1 As SqlParameter
                            outFile.Read(photo, 0, photo.Length)
                            outFile.Close()
                            SqlParam1 = New SqlParameter("@photo", SqlDbType.VarBinary, photo.Length, ParameterDirection.Input, False, 0, 0, Nothing, DataRowVersion.Current, photo)
                            cmd.Parameters.Add(SqlParam1)
                    End Select
                    Try
                        sqlconnection1.Open()
                        cmd.ExecuteNonQuery()
                    Finally
                        sqlconnection1.Close()
                    End Try
                End If
            End If
        Catch ex As Exception
            ' Every failure, from file access or SQL, is only shown in a message box and is not
            ' rethrown, so the caller cannot tell whether the photo was stored.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4774")
        End Try
    End Sub


    ''' <summary>
    ''' Clears the shown picture and rebuilds pi1 as a path next to the running assembly. It cuts
    ''' the last 14 characters off the assembly's full path and appends wph.jpg. For example,
    ''' X:\app\ABCDEFGHIJ.exe loses ABCDEFGHIJ.exe and becomes X:\app\wph.jpg. This only points into
    ''' the assembly's folder when the file name is exactly 14 characters long.
    ''' </summary>
    Private Sub Button14_Click(sender As Object, e As EventArgs) Handles Button14.Click
        PictureBox1.Image = Nothing
        pi1 = System.Reflection.Assembly.GetExecutingAssembly.Location
        pi1 = pi1.Substring(0, pi1.Length - 14)
        pi1 &= "wph.jpg"
    End Sub

    Private Sub CheckBox224_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox224.CheckedChanged
        ' The value is stored as the string "1" or "0", not as a number.
        If CheckBox224.Checked = True Then
            rssshow = "1"
        ElseIf CheckBox224.Checked = False Then
            rssshow = "0"
        End If
    End Sub

    ''' <summary>
    ''' All three buttons of this group share this body. When the selection moves, CheckedChanged
    ''' fires on both the button being cleared and the one being set, and both calls compute the
    ''' same value. If none of the three is checked, bas632 keeps its old value.
    ''' </summary>
    Private Sub RadioButton112_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButton112.CheckedChanged
        If RadioButton112.Checked = True Then
            bas632 = 1
        ElseIf RadioButton113.Checked = True Then
            bas632 = 2
        ElseIf RadioButton111.Checked = True Then
            bas632 = 3
        End If
    End Sub

    Private Sub RadioButton113_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButton113.CheckedChanged
        If RadioButton112.Checked = True Then
            bas632 = 1
        ElseIf RadioButton113.Checked = True Then
            bas632 = 2
        ElseIf RadioButton111.Checked = True Then
            bas632 = 3
        End If
    End Sub

    Private Sub RadioButton111_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButton111.CheckedChanged
        If RadioButton112.Checked = True Then
            bas632 = 1
        ElseIf RadioButton113.Checked = True Then
            bas632 = 2
        ElseIf RadioButton111.Checked = True Then
            bas632 = 3
        End If
    End Sub

    ''' <summary>
    ''' Together with the CheckBox259 handler, this keeps at least one of the pair checked. Clearing
    ''' CheckBox270 while CheckBox259 is clear sets CheckBox259, whose own handler then sets bas686
    ''' to 1.
    ''' </summary>
    Private Sub CheckBox270_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox270.CheckedChanged
        If CheckBox270.Checked = True Then
            bas683 = 1
        Else
            bas683 = 0
            ' bas683 is already 0 at this point, even when the other box gets re-checked.
            If CheckBox270.Checked = False And CheckBox259.Checked = False Then CheckBox259.Checked = True
        End If
    End Sub

    Private Sub CheckBox259_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox259.CheckedChanged
        If CheckBox259.Checked = True Then
            bas686 = 1
        Else
            bas686 = 0
            ' This mirrors the CheckBox270 handler. Re-checking CheckBox270 fires its handler,
            ' which sets bas683 back to 1.
            If CheckBox270.Checked = False And CheckBox259.Checked = False Then CheckBox270.Checked = True
        End If
    End Sub

    ''' <summary>
    ''' Each of the following check-box handlers stores a numeric 1 when its box is checked and 0
    ''' when it is not.
    ''' </summary>
    Private Sub CheckBox274_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox274.CheckedChanged
        If CheckBox274.Checked = True Then
            bas689 = 1
        Else
            bas689 = 0
        End If
    End Sub

    Private Sub CheckBox238_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox238.CheckedChanged
        If CheckBox238.Checked = True Then
            bas692 = 1
        Else
            bas692 = 0
        End If
    End Sub

    Private Sub CheckBox272_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox272.CheckedChanged
        If CheckBox272.Checked = True Then
            bas695 = 1
        Else
            bas695 = 0
        End If
    End Sub

    Private Sub CheckBox286_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox286.CheckedChanged
        If CheckBox286.Checked = True Then
            bas779 = 1
        Else
            bas779 = 0
        End If
    End Sub

    Private Sub CheckBox229_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox229.CheckedChanged
        If CheckBox229.Checked = True Then
            bas697 = 1
        Else
            bas697 = 0
        End If
    End Sub

    Private Sub CheckBox242_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox242.CheckedChanged
        If CheckBox242.Checked = True Then
            bas699 = 1
        Else
            bas699 = 0
        End If
    End Sub

    Private Sub CheckBox257_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox257.CheckedChanged
        If CheckBox257.Checked = True Then
            bas702 = 1
        Else
            bas702 = 0
        End If
    End Sub

    Private Sub CheckBox271_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox271.CheckedChanged
        If CheckBox271.Checked = True Then
            bas704 = 1
        Else
            bas704 = 0
        End If
    End Sub

    Private Sub CheckBox231_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox231.CheckedChanged
        If CheckBox231.Checked = True Then
            bas706 = 1
        Else
            bas706 = 0
        End If
    End Sub

    ''' <summary>
    ''' An empty or blank box is refilled with a fixed label text. Setting Text fires this handler
    ''' again, which then stores the label through the non-empty branch, so the box can never be
    ''' left blank.
    ''' </summary>
    Private Sub TextBox238_TextChanged(sender As Object, e As EventArgs) Handles TextBox238.TextChanged
        If TextBox238.Text.Trim <> "" Then
            ' The trimmed text is stored, so surrounding spaces never reach bas684.
            bas684 = TextBox238.Text.Trim
        ElseIf TextBox238.Text.Trim = "" Then
            TextBox238.Text = "رمز المادة"
            bas684 = "رمز المادة"
        End If
    End Sub

    Private Sub TextBox242_TextChanged(sender As Object, e As EventArgs) Handles TextBox242.TextChanged
        If TextBox242.Text.Trim <> "" Then
            bas687 = TextBox242.Text.Trim
        ElseIf TextBox242.Text.Trim = "" Then
            TextBox242.Text = "اسم المادة"
            bas687 = "اسم المادة"
        End If
    End Sub

    Private Sub TextBox234_TextChanged(sender As Object, e As EventArgs) Handles TextBox234.TextChanged
        If TextBox234.Text.Trim <> "" Then
            bas690 = TextBox234.Text.Trim
        ElseIf TextBox234.Text.Trim = "" Then
            TextBox234.Text = "البيان"
            bas690 = "البيان"
        End If
    End Sub

    Private Sub TextBox229_TextChanged(sender As Object, e As EventArgs) Handles TextBox229.TextChanged
        If TextBox229.Text.Trim <> "" Then
            bas693 = TextBox229.Text.Trim
        ElseIf TextBox229.Text.Trim = "" Then
            TextBox229.Text = "الرقم التسلسلي"
            bas693 = "الرقم التسلسلي"
        End If
    End Sub

    Private Sub TextBox231_TextChanged(sender As Object, e As EventArgs) Handles TextBox231.TextChanged
        If TextBox231.Text.Trim <> "" Then
            bas700 = TextBox231.Text.Trim
        ElseIf TextBox231.Text.Trim = "" Then
            TextBox231.Text = "رقم التشغيلة"
            bas700 = "رقم التشغيلة"
        End If
    End Sub

    ''' <summary>
    ''' Val reads only a leading number, so "12abc" gives 12, while "abc", "0" and an empty box all
    ''' give 0. Those values reset the box to 150.
    ''' </summary>
    Private Sub TextBox240_TextChanged(sender As Object, e As EventArgs) Handles TextBox240.TextChanged
        If Val(TextBox240.Text.Trim) <> 0 Then
            bas685 = Val(TextBox240.Text.Trim)
        ElseIf Val(TextBox240.Text.Trim) = 0 Then
            ' Writing "150" re-enters this handler with Val = 150, which stores 150 through the
            ' first branch before the string assignment that follows.
            TextBox240.Text = "150"
            bas685 = "150"
        End If
    End Sub

    ''' <summary>
    ''' This uses the same Val and zero rule as TextBox240, with 250 as the fallback. Clearing the
    ''' box to retype a number refills it at once.
    ''' </summary>
    Private Sub TextBox235_TextChanged(sender As Object, e As EventArgs) Handles TextBox235.TextChanged
        If Val(TextBox235.Text.Trim) <> 0 Then
            bas688 = Val(TextBox235.Text.Trim)
        ElseIf Val(TextBox235.Text.Trim) = 0 Then
            TextBox235.Text = "250"
            bas688 = "250"
        End If
    End Sub

    ''' <summary>
    ''' This follows the same pattern, with a fallback of 200. Negative numbers are non-zero, so
    ''' they are kept.
    ''' </summary>
    Private Sub TextBox239_TextChanged(sender As Object, e As EventArgs) Handles TextBox239.TextChanged
        If Val(TextBox239.Text.Trim) <> 0 Then
            bas691 = Val(TextBox239.Text.Trim)
        ElseIf Val(TextBox239.Text.Trim) = 0 Then
            TextBox239.Text = "200"
            bas691 = "200"
        End If
    End Sub

    ''' <summary>
    ''' Same zero-to-default rule, with 200 as the fallback.
    ''' </summary>
    Private Sub TextBox230_TextChanged(sender As Object, e As EventArgs) Handles TextBox230.TextChanged
        If Val(TextBox230.Text.Trim) <> 0 Then
            bas694 = Val(TextBox230.Text.Trim)
        ElseIf Val(TextBox230.Text.Trim) = 0 Then
            TextBox230.Text = "200"
            bas694 = "200"
        End If
    End Sub

    ''' <summary>
    ''' Same zero-to-default rule, with 70 as the fallback.
    ''' </summary>
    Private Sub TextBox237_TextChanged(sender As Object, e As EventArgs) Handles TextBox237.TextChanged
        If Val(TextBox237.Text.Trim) <> 0 Then
            bas696 = Val(TextBox237.Text.Trim)
        ElseIf Val(TextBox237.Text.Trim) = 0 Then
            TextBox237.Text = "70"
            bas696 = "70"
        End If
    End Sub

    ''' <summary>
    ''' Same zero-to-default rule, with 90 as the fallback.
    ''' </summary>
    Private Sub TextBox274_TextChanged(sender As Object, e As EventArgs) Handles TextBox274.TextChanged
        If Val(TextBox274.Text.Trim) <> 0 Then
            bas780 = Val(TextBox274.Text.Trim)
        ElseIf Val(TextBox274.Text.Trim) = 0 Then
            TextBox274.Text = "90"
            bas780 = "90"
        End If
    End Sub

    ''' <summary>
    ''' Same zero-to-default rule, with 80 as the fallback.
    ''' </summary>
    Private Sub TextBox227_TextChanged(sender As Object, e As EventArgs) Handles TextBox227.TextChanged
        If Val(TextBox227.Text.Trim) <> 0 Then
            bas698 = Val(TextBox227.Text.Trim)
        ElseIf Val(TextBox227.Text.Trim) = 0 Then
            TextBox227.Text = "80"
            bas698 = "80"
        End If
    End Sub

    ''' <summary>
    ''' Same zero-to-default rule, with 150 as the fallback.
    ''' </summary>
    Private Sub TextBox233_TextChanged(sender As Object, e As EventArgs) Handles TextBox233.TextChanged
        If Val(TextBox233.Text.Trim) <> 0 Then
            bas701 = Val(TextBox233.Text.Trim)
        ElseIf Val(TextBox233.Text.Trim) = 0 Then
            TextBox233.Text = "150"
            bas701 = "150"
        End If
    End Sub

    ''' <summary>
    ''' Same zero-to-default rule, with 100 as the fallback.
    ''' </summary>
    Private Sub TextBox232_TextChanged(sender As Object, e As EventArgs) Handles TextBox232.TextChanged
        If Val(TextBox232.Text.Trim) <> 0 Then
            bas703 = Val(TextBox232.Text.Trim)
        ElseIf Val(TextBox232.Text.Trim) = 0 Then
            TextBox232.Text = "100"
            bas703 = "100"
        End If
    End Sub

    ''' <summary>
    ''' Same zero-to-default rule, with 100 as the fallback.
    ''' </summary>
    Private Sub TextBox236_TextChanged(sender As Object, e As EventArgs) Handles TextBox236.TextChanged
        If Val(TextBox236.Text.Trim) <> 0 Then
            bas705 = Val(TextBox236.Text.Trim)
        ElseIf Val(TextBox236.Text.Trim) = 0 Then
            TextBox236.Text = "100"
            bas705 = "100"
        End If
    End Sub

    ''' <summary>
    ''' Same zero-to-default rule, with 100 as the fallback.
    ''' </summary>
    Private Sub TextBox228_TextChanged(sender As Object, e As EventArgs) Handles TextBox228.TextChanged
        If Val(TextBox228.Text.Trim) <> 0 Then
            bas707 = Val(TextBox228.Text.Trim)
        ElseIf Val(TextBox228.Text.Trim) = 0 Then
            TextBox228.Text = "100"
            bas707 = "100"
        End If
    End Sub

    ''' <summary>
    ''' These three buttons share this body: 119 gives 1, 120 gives 2 and 118 gives 3. Firing on
    ''' both the cleared and the newly set button yields the same result.
    ''' </summary>
    Private Sub RadioButton119_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButton119.CheckedChanged
        If RadioButton119.Checked = True Then
            bas708 = 1
        ElseIf RadioButton120.Checked = True Then
            bas708 = 2
        ElseIf RadioButton118.Checked = True Then
            bas708 = 3
        End If
    End Sub

    Private Sub RadioButton120_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButton120.CheckedChanged
        If RadioButton119.Checked = True Then
            bas708 = 1
        ElseIf RadioButton120.Checked = True Then
            bas708 = 2
        ElseIf RadioButton118.Checked = True Then
            bas708 = 3
        End If
    End Sub

    Private Sub RadioButton118_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButton118.CheckedChanged
        If RadioButton119.Checked = True Then
            bas708 = 1
        ElseIf RadioButton120.Checked = True Then
            bas708 = 2
        ElseIf RadioButton118.Checked = True Then
            bas708 = 3
        End If
    End Sub

    ''' <summary>
    ''' There is no default here, so an empty box stores an empty string.
    ''' </summary>
    Private Sub TextBox241_TextChanged(sender As Object, e As EventArgs) Handles TextBox241.TextChanged
        bas709 = TextBox241.Text.Trim
    End Sub

    ''' <summary>
    ''' Besides picking 1, 2 or 3 for bas711, each handler of this group re-reads TextBox243. That
    ''' way bas712 matches the box whenever the option changes, not only when the box is edited.
    ''' </summary>
    Private Sub RadioButton122_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButton122.CheckedChanged
        If RadioButton122.Checked = True Then
            bas711 = 1
        ElseIf RadioButton123.Checked = True Then
            bas711 = 2
        ElseIf RadioButton121.Checked = True Then
            bas711 = 3
        End If
        ' Val turns a non-numeric box into 0. Unlike the boxes above, this one has no fallback.
        bas712 = Val(TextBox243.Text.Trim)
    End Sub

    Private Sub RadioButton123_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButton123.CheckedChanged
        If RadioButton122.Checked = True Then
            bas711 = 1
        ElseIf RadioButton123.Checked = True Then
            bas711 = 2
        ElseIf RadioButton121.Checked = True Then
            bas711 = 3
        End If
        bas712 = Val(TextBox243.Text.Trim)
    End Sub

    Private Sub RadioButton121_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButton121.CheckedChanged
        If RadioButton122.Checked = True Then
            bas711 = 1
        ElseIf RadioButton123.Checked = True Then
            bas711 = 2
        ElseIf RadioButton121.Checked = True Then
            bas711 = 3
        End If
        bas712 = Val(TextBox243.Text.Trim)
    End Sub

    ''' <summary>
    ''' The following check boxes store the strings "1" and "0" rather than numbers.
    ''' </summary>
    Private Sub CheckBox18_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox18.CheckedChanged
        If CheckBox18.Checked = True Then
            bas713 = "1"
        ElseIf CheckBox18.Checked = False Then
            bas713 = "0"
        End If
    End Sub

    Private Sub CheckBox19_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox19.CheckedChanged
        If CheckBox19.Checked = True Then
            bas714 = "1"
        ElseIf CheckBox19.Checked = False Then
            bas714 = "0"
        End If
    End Sub

    Private Sub CheckBox247_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox247.CheckedChanged
        If CheckBox247.Checked = True Then
            bas729 = "1"
        ElseIf CheckBox247.Checked = False Then
            bas729 = "0"
        End If
    End Sub

    Private Sub CheckBox280_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox280.CheckedChanged
        If CheckBox280.Checked = True Then
            bas760 = "1"
        ElseIf CheckBox280.Checked = False Then
            bas760 = "0"
        End If
    End Sub

    Private Sub CheckBox76_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox76.CheckedChanged
        If CheckBox76.Checked = True Then
            bas717 = "1"
        ElseIf CheckBox76.Checked = False Then
            bas717 = "0"
        End If
    End Sub

    ''' <summary>
    ''' Any exception is swallowed, leaving bas712 at its previous value.
    ''' </summary>
    Private Sub TextBox243_TextChanged(sender As Object, e As EventArgs) Handles TextBox243.TextChanged
        Try
            bas712 = Val(TextBox243.Text.Trim)
        Catch ex As Exception

        End Try
    End Sub

    Private Sub Label163_Click(sender As Object, e As EventArgs) Handles Label163.Click

    End Sub

    Private Sub TextBox244_TextChanged(sender As Object, e As EventArgs) Handles TextBox244.TextChanged
        fiushow = TextBox244.Text.Trim
    End Sub

    ''' <summary>
    ''' A non-empty box stores Val of its text, so "abc" stores 0. Only a box whose Text is exactly
    ''' "" gets 100. A box holding only spaces matches neither branch and leaves bas174 unchanged.
    ''' The default is not written back into the box.
    ''' </summary>
    Private Sub TextBox168_TextChanged(sender As Object, e As EventArgs) Handles TextBox168.TextChanged
        If TextBox168.Text.Trim <> "" Then
            bas174 = Val(TextBox168.Text.Trim)
        ElseIf TextBox168.Text = "" Then
            bas174 = "100"
        End If
    End Sub

    ''' <summary>
    ''' A checked box gives a numeric 1, and a cleared box gives 0.
    ''' </summary>
    Private Sub CheckBox289_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox289.CheckedChanged
        If CheckBox289.Checked = True Then
            fnumshow = 1
        Else
            fnumshow = 0
        End If

    End Sub

    Private Sub TextBox275_TextChanged(sender As Object, e As EventArgs) Handles TextBox275.TextChanged
        rbbname = TextBox275.Text.Trim
    End Sub

    ''' <summary>
    ''' A checked box gives a numeric 1, and a cleared box gives 0.
    ''' </summary>
    Private Sub CheckBox276_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox276.CheckedChanged
        If CheckBox276.Checked = True Then
            bas337 = 1
        Else
            bas337 = 0
        End If
    End Sub

    Private Sub CheckBox4_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox4.CheckedChanged
        If CheckBox4.Checked = True Then
            bas747 = "1"
        ElseIf CheckBox4.Checked = False Then
            bas747 = "0"
        End If
    End Sub

    ''' <summary>
    ''' This body checks seven buttons in a fixed order, and the first checked one wins. The mapping
    ''' is 33 to 1, 34 to 2, 37 to 4, 38 to 0, 39 to 5, 53 to 6 and 114 to 7. GroupBox8 is enabled
    ''' only for the first two choices.
    ''' </summary>
    Private Sub RadioButton53_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButton53.CheckedChanged
        If RadioButton33.Checked = True Then
            bas26 = 1
            GroupBox8.Enabled = True
        ElseIf RadioButton34.Checked = True Then
            bas26 = 2
            GroupBox8.Enabled = True
        ElseIf RadioButton37.Checked = True Then
            bas26 = 4
            GroupBox8.Enabled = False
        ElseIf RadioButton38.Checked = True Then
            GroupBox8.Enabled = False
            bas26 = 0
        ElseIf RadioButton39.Checked = True Then
            GroupBox8.Enabled = False
            bas26 = 5
        ElseIf RadioButton53.Checked = True Then
            GroupBox8.Enabled = False
            bas26 = 6
        ElseIf RadioButton114.Checked = True Then
            GroupBox8.Enabled = False
            bas26 = 7
        End If
    End Sub

    ''' <summary>
    ''' This is the same seven-way chain as the RadioButton53 handler, so either event leaves bas26
    ''' and GroupBox8 in the same state.
    ''' </summary>
    Private Sub RadioButton114_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButton114.CheckedChanged
        If RadioButton33.Checked = True Then
            bas26 = 1
            GroupBox8.Enabled = True
        ElseIf RadioButton34.Checked = True Then
            bas26 = 2
            GroupBox8.Enabled = True
        ElseIf RadioButton37.Checked = True Then
            bas26 = 4
            GroupBox8.Enabled = False
        ElseIf RadioButton38.Checked = True Then
            GroupBox8.Enabled = False
            bas26 = 0
        ElseIf RadioButton39.Checked = True Then
            GroupBox8.Enabled = False
            bas26 = 5
        ElseIf RadioButton53.Checked = True Then
            GroupBox8.Enabled = False
            bas26 = 6
        ElseIf RadioButton114.Checked = True Then
            GroupBox8.Enabled = False
            bas26 = 7
        End If
    End Sub

    ''' <summary>
    ''' These three buttons share this body: 115 gives 1, 116 gives 2 and 117 gives 3. When none is
    ''' checked, bas548 keeps its old value.
    ''' </summary>
    Private Sub RadioButton115_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButton115.CheckedChanged
        If RadioButton115.Checked = True Then
            bas548 = 1
        ElseIf RadioButton116.Checked = True Then
            bas548 = 2
        ElseIf RadioButton117.Checked = True Then
            bas548 = 3
        End If

    End Sub

    Private Sub RadioButton116_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButton116.CheckedChanged
        If RadioButton115.Checked = True Then
            bas548 = 1
        ElseIf RadioButton116.Checked = True Then
            bas548 = 2
        ElseIf RadioButton117.Checked = True Then
            bas548 = 3
        End If
    End Sub

    Private Sub RadioButton117_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButton117.CheckedChanged
        If RadioButton115.Checked = True Then
            bas548 = 1
        ElseIf RadioButton116.Checked = True Then
            bas548 = 2
        ElseIf RadioButton117.Checked = True Then
            bas548 = 3
        End If
    End Sub

    ''' <summary>
    ''' Reloads ListBox27 with the acom column from treetable, for rows where aend is '1' and cchek
    ''' is '0' or '1', sorted by aname.
    ''' </summary>
    Private Sub Label210_Click(sender As Object, e As EventArgs) Handles Label210.Click
        ListBox27.Items.Clear()
        ' In SQL, AND binds tighter than OR, so the condition reads as two whole aend-and-cchek
        ' pairs.
        query1 = "select * from treetable where aend = '1' AND cchek = '0' OR aend = '1' AND cchek = '1' order by aname asc"
        data_adapter1 = New SqlDataAdapter(query1, CSUD)
        data_set1 = New DataSet
        data_adapter1.Fill(data_set1)
        ' With zero rows, k is -1 and the loop does not run, so the cleared list is not shown or
        ' brought to the front.
        k = data_set1.Tables(0).Rows.Count - 1
        ' The string "0" is converted to the integer 0 for the loop start.
        For l = "0" To k
            data_row = data_set1.Tables(0).Rows(l)
            ListBox27.Items.Add(data_row.Item("acom"))
            ' Showing the list and bringing it to the front inside the loop makes it visible only
            ' when at least one row was added.
            ListBox27.Visible = True
            ListBox27.BringToFront()
        Next
        ' Focus goes back to TextBox226 with the caret at the end of its text and nothing
        ' selected, so typing continues after the existing text.
        TextBox226.Focus()
        TextBox226.SelectionStart = TextBox226.Text.Length
        TextBox226.SelectionLength = "0"

    End Sub

    ''' <summary>
    ''' The trimmed display text of the selection is stored.
    ''' </summary>
    Private Sub ComboBox50_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox50.SelectedIndexChanged
        bas488 = ComboBox50.Text.Trim
    End Sub

    ''' <summary>
    ''' The strings "1" and "0" are stored.
    ''' </summary>
    Private Sub CheckBox222_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox222.CheckedChanged
        If CheckBox222.Checked = True Then
            bas595 = "1"
        ElseIf CheckBox222.Checked = False Then
            bas595 = "0"
        End If
    End Sub

    ''' <summary>
    ''' The selection text is stored as it is, without trimming, unlike ComboBox50.
    ''' </summary>
    Private Sub ComboBox51_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox51.SelectedIndexChanged
        bas778 = ComboBox51.Text
    End Sub

End Class
