' Runs a membership-card editor over libraa08. It prepares a blank card numbered one past the
' highest taa01, loads existing cards through the number box, the navigation buttons or a
' phone/name search, and saves the card either as a new row or as an update of the loaded one. The
' boi field picks the save path: 'n' after the reset in ToolStripButton1_Click and 'o' after a
' load. bba holds the card number that update and delete act on, so a card must be loaded before
' it can be edited or deleted. A new card is written to libraa08 and drarador027 by positional
' parameterised inserts, an edit updates both rows, and a delete removes only the libraa08 row;
' each open, exit, save, update and delete first writes a log row through Insert_record_user.
Imports System.Data.SqlClient
''' <summary>
''' This is the membership-card screen. It numbers cards through taa01 in libraa08, mirrors each
''' card into a customer row in drarador027, and logs every action to libraa21.
''' </summary>
Public Class Form198
    ''' <summary>
    ''' Color table handed to the ToolStripProfessionalRenderer of both tool strips in Form198_Load.
    ''' </summary>
    Dim mnuColoring As New MenuColoring
    ''' <summary>
    ''' Adapters, data sets and rows are grouped by query. Set 1 serves the next-number lookup in
    ''' ToolStripButton1_Click, set 2 serves saave, set 3 serves lookups by phone or number and the
    ''' search list, and set 4 serves first/last/next navigation. Each use replaces the data set
    ''' with a new one before Fill, so nothing carries over between queries.
    ''' </summary>
    Dim data_adapter5 As SqlDataAdapter
    Dim data_adapter4 As SqlDataAdapter
    Dim data_adapter3 As SqlDataAdapter
    Dim data_adapter2 As SqlDataAdapter
    Dim data_adapter1 As SqlDataAdapter
    Dim data_set5 As New DataSet
    Dim data_set4 As New DataSet
    Dim data_set3 As New DataSet
    Dim data_set2 As New DataSet
    Dim data_set1 As New DataSet
    Dim data_row5 As DataRow
    Dim data_row4 As DataRow
    Dim data_row3 As DataRow
    Dim data_row2 As DataRow
    Dim data_row1 As DataRow
    Dim strSQL5 As String
    Dim strSQL4 As String
    Dim strSQL3 As String
    Dim strSQL2 As String
    Dim strSQL1 As String
    ''' <summary>
    ''' Each kk holds Rows.Count - 1 of its data set. A value of -1 means the query returned no
    ''' rows, and any value of 0 or more is the index of the last row.
    ''' </summary>
    Dim kk5 As Integer
    Dim kk4 As Integer
    Dim kk3 As Integer
    Dim kk2 As Integer
    Dim kk1 As Integer
    ''' <summary>
    ''' Next card number computed by ToolStripButton1_Click for display; saave works out its own
    ''' number again at the moment it writes.
    ''' </summary>
    Dim taab As Integer
    ''' <summary>
    ''' Number of the card on screen. It is the taa01 key that updatee and delet_record1 act on, and
    ''' every reset or load copies it from ToolStripTextBox1.
    ''' </summary>
    Dim bba As Integer
    ''' <summary>
    ''' Save mode: 'n' after ToolStripButton1_Click resets the form, 'o' after lod_card or a list
    ''' double-click loads a card. ToolStripButton2_Click inserts on 'n' and updates on 'o'.
    ''' </summary>
    Dim boi As String
    ''' <summary>
    ''' Name parts split from TextBox1 by ToolStripButton2_Click: ll_4 is the text after the last
    ''' space and ll_5 the text before it. They feed the first two name columns of drarador027 and
    ''' are cleared by every reset.
    ''' </summary>
    Dim ll_4 As String
    Dim ll_5 As String
    ''' <summary>
    ''' Reused to hold the row just added to ListView1 so its subitems can be appended to it.
    ''' </summary>
    Dim Item As New ListViewItem

    Private Sub ToolStripButton11_Click(sender As Object, e As EventArgs) Handles ToolStripButton11.Click
        ' Closing raises FormClosing, which writes the exit log row.
        Me.Close()
    End Sub

    Private Sub ToolStripButton1_Click(sender As Object, e As EventArgs) Handles ToolStripButton1.Click
        Try
            ' Resets the form for a new card. The number is one past the highest taa01, or 1 when
            ' the table is empty, and the mode becomes 'n' so that Save inserts. Example: a
            ' highest taa01 of 41 shows 42.
            ToolStripLabel4.Text = user_name
            strSQL1 = "select top 1 * from libraa08 order by taa01 DESC"
            data_adapter1 = New SqlDataAdapter(strSQL1, CSUD)
            data_set1 = New DataSet
            data_adapter1.Fill(data_set1)
            kk1 = data_set1.Tables(0).Rows.Count - 1
            If kk1 >= 0 Then
                data_row1 = data_set1.Tables(0).Rows(kk1)
                ' Val reads the leading digits of taa01, so a non-numeric value yields 0 and the
                ' next number becomes 1.
                taab = Val(data_row1.Item("taa01"))
                taab = taab + 1
            Else
                taab = 1
            End If
            ToolStripTextBox1.Text = taab
            bba = ToolStripTextBox1.Text
            boi = "n"
            ToolStripLabel5.Visible = False
            ' The date shown here is stored as taa02 in yyyy/MM/dd form.
            Label8.Text = Format(Now(), "yyyy/MM/dd")
            TextBox1.Text = ""
            TextBox32.Text = ""
            ' Defaults for the four value fields come from bas659 to bas662. Setting TextBox3 and
            ' TextBox4 fires their TextChanged handlers, which overwrite Label41 with the
            ' quotient, so Label41 is assigned after them to keep bas661.
            TextBox3.Text = bas659
            TextBox4.Text = bas660
            Label41.Text = bas661
            TextBox2.Text = bas662
            ' The value fields can be edited only when bas658 is '1'; otherwise they keep the
            ' defaults just set.
            If bas658 = "1" Then
                TextBox3.Enabled = True
                TextBox4.Enabled = True
                Label41.Enabled = True
                TextBox2.Enabled = True
                TextBox5.Enabled = True
            Else
                TextBox3.Enabled = False
                TextBox4.Enabled = False
                Label41.Enabled = False
                TextBox2.Enabled = False
                TextBox5.Enabled = False
            End If
            TextBox5.Text = "0"
            TextBox6.Text = bas244
            TextBox7.Text = ""
            ll_5 = ""
            ll_4 = ""
            ' moubb198 carries a phone number set before the form opens. It is used once and
            ' cleared, and focus then goes to the name box instead of the phone box.
            If moubb198 = "" Then
                TextBox31.Text = ""
                TextBox31.Select()
                TextBox31.Focus()
            Else
                TextBox31.Text = moubb198
                moubb198 = ""
                TextBox1.Select()
                TextBox1.Focus()
            End If

            Label2.Text = bas42
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4205")
        End Try
    End Sub

    Private Sub Form98_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        Try
            ' Writes the exit log row. The exception is swallowed, so a logging failure does not
            ' stop the form from closing.
            Insert_record_user("libraa21", 1, Format(Now(), "yyyy/MM/dd"), Format(Now(), "hh:mm tt"), Format(Now(), "HH:mm"), user_name, "خروج", "Exit", "بطاقات عضوية", "Membership cards", reselw, rsbar, "", Drarador_PC_Name, Drarador_IP_Address, tarkhname, "", "", "", "", "", "", "", "", "", "")
        Catch ex As Exception

        End Try
    End Sub

    Private Sub Form198_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            ToolStrip1.Renderer = New ToolStripProfessionalRenderer(mnuColoring)
            ToolStrip2.Renderer = New ToolStripProfessionalRenderer(mnuColoring)
            ' The open log is written before the reset, so it is recorded even if the next-number
            ' query then fails.
            Insert_record_user("libraa21", 1, Format(Now(), "yyyy/MM/dd"), Format(Now(), "hh:mm tt"), Format(Now(), "HH:mm"), user_name, "دخول", "Open", "بطاقات عضوية", "Membership cards", reselw, rsbar, "", Drarador_PC_Name, Drarador_IP_Address, tarkhname, "", "", "", "", "", "", "", "", "", "")
            ' Starts the form on a blank new card by running the reset handler directly.
            ToolStripButton1_Click(sender, e)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4206")
        End Try
    End Sub

    Private Sub ToolStripButton2_Click(sender As Object, e As EventArgs) Handles ToolStripButton2.Click
        Try
            ' The phone must be longer than 8 characters after trimming. Example: '12345678' is
            ' rejected and '123456789' passes.
            If TextBox31.Text.Trim.Length <= 8 Then
                MsgBox("الرجاء التحقق من رقم الجوال", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
                TextBox31.Select()
                TextBox31.Focus()
                Exit Sub
            End If
            If TextBox1.Text.Trim = "" Then
                MsgBox("الرجاء ادخال اسم العميل", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
                TextBox1.Select()
                TextBox1.Focus()
                Exit Sub
            End If

            ' Only OK continues; Cancel exits without logging or saving.
            If MessageBox.Show("هل تريد حفظ المعلومات بالتأكيد", "تنبيه", MessageBoxButtons.OKCancel, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign) = Windows.Forms.DialogResult.OK Then
            Else
                Exit Sub
            End If
            '*******************
            Dim cccc As Integer
            Dim ddd As Integer
            Dim nnn As Integer
            Dim mm As String
            ' Splits the trimmed name at its last space by scanning backwards from the last
            ' character. Example: 'Ali Hassan Omar' has cccc = 14; indexes 14 down to 11 build
            ' ll_4 = 'Omar', index 10 is a space, so ll_5 = mm.Substring(0, 10) = 'Ali Hassan'.
            cccc = TextBox1.Text.Trim.Length - 1
            mm = TextBox1.Text.Trim
            Dim ss As String
            ll_5 = ""
            ll_4 = ""
            For nnn = 0 To cccc
                If nnn = 0 Then
                    ddd = cccc
                Else
                    ddd = ddd - 1
                End If
                ss = mm.Substring(ddd, 1)
                If ss = " " Then
                    ll_5 = mm.Substring(0, ddd)
                    Exit For
                Else
                    ll_4 = ss & ll_4
                End If
            Next
            ' No space was found, so the whole name was collected in ll_4. It moves to ll_5 and
            ' ll_4 is emptied. Example: 'Omar' gives ll_5 = 'Omar' and ll_4 = ''.
            If ll_5 = "" Then
                ll_5 = ll_4
                ll_4 = ""
            End If
            '*******************
888:
            If boi = "n" Then
                ' ----------------
                strSQL3 = "select * from libraa08 where taa05 = '" & Val(TextBox31.Text.Trim) & "' "
                data_adapter3 = New SqlDataAdapter(strSQL3, CSUD)
                data_set3 = New DataSet
                data_adapter3.Fill(data_set3)
                kk3 = data_set3.Tables(0).Rows.Count - 1
                If kk3 >= 0 Then
                    data_row3 = data_set3.Tables(0).Rows(kk3)
                    MsgBox("الرجاء التحقق من رقم الجوال لانه مستخدم في بطاقة عضوية رقم " & data_row3.Item("taa01") & " " & data_row3.Item("taa01"), MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
                    Exit Sub
                End If
                ' ----------------
                saave()
                ToolStripButton1_Click(sender, e)
            ElseIf boi = "o" Then
                ' Edit mode needs a positive card number in bba.
                If bba <= 0 Then
                    Exit Sub
                End If
                ' ----------------
                strSQL3 = "select * from libraa08 where taa05 = @taa05 "
                data_adapter3 = New SqlDataAdapter(strSQL3, CSUD)
                data_adapter3.SelectCommand.Parameters.AddWithValue("@taa05", TextBox31.Text.Trim)
                data_set3 = New DataSet
                data_adapter3.Fill(data_set3)
                kk3 = data_set3.Tables(0).Rows.Count - 1
                If kk3 >= 0 Then
                    data_row3 = data_set3.Tables(0).Rows(kk3)
                    If data_row3.Item("taa01") <> bba Then
                        MsgBox("الرجاء التحقق من رقم الجوال لانه مستخدم في بطاقة عضوية رقم " & data_row3.Item("taa01"), MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
                        Exit Sub
                    End If
                End If
                ' ----------------
                updatee(bba)
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4207")
        End Try
    End Sub
    Sub saave()
        Try
            ' Works out the new number the same way as the reset, but from a full ordered read at
            ' save time, so it can differ from the number on screen if cards were added in
            ' between. bb_1 is a String, and late binding makes bb_1 + 1 add numerically, e.g.
            ' '41' becomes '42'.
            strSQL2 = "select * from libraa08 order by taa01"
            data_adapter2 = New SqlDataAdapter(strSQL2, CSUD)
            data_set2 = New DataSet
            data_adapter2.Fill(data_set2)
            kk2 = data_set2.Tables(0).Rows.Count - 1
            Dim bb_1 As String
            If kk2 >= 0 Then
                data_row2 = data_set2.Tables(0).Rows(kk2)
                bb_1 = Val(data_row2.Item("taa01"))
                bb_1 = bb_1 + 1
            Else
                bb_1 = 1
            End If

            ' The save is logged with the new number before the inserts, so the log row exists
            ' even if an insert then fails.
            Insert_record_user("libraa21", 1, Format(Now(), "yyyy/MM/dd"), Format(Now(), "hh:mm tt"), Format(Now(), "HH:mm"), user_name, "اضافة", "ٍSave", "بطاقات عضوية", "Membership cards", reselw, rsbar, bb_1, Drarador_PC_Name, Drarador_IP_Address, tarkhname, "", "", "", "", "", "", "", "", "", "")


            ' The 30 values map in order onto the columns that updatee names taa01 to taa30:
            ' number, date, user, name, Val of the phone, TextBox32, TextBox3, TextBox4, Label41,
            ' TextBox2, two blanks, TextBox5, TextBox6, TextBox7 and then blanks. The numeric
            ' fields pass through Val.
            insert_record001("libraa08", bb_1, Label8.Text, ToolStripLabel4.Text, TextBox1.Text.Trim, Val(TextBox31.Text.Trim), TextBox32.Text.Trim, Val(TextBox3.Text.Trim), Val(TextBox4.Text.Trim), Val(Label41.Text.Trim), Val(TextBox2.Text.Trim), "", "", Val(TextBox5.Text.Trim), TextBox6.Text, TextBox7.Text.Trim, "", "", "", "", "", "", "", "", "", "", "", "", "", "", "")

            ' This is a positional insert of 100 values into drarador027. The first-name part (ll_5),
            ' last-name part (ll_4) and full name fill positions 1 to 3, and the phone fills
            ' position 9. Moving an argument shifts it into another column.
            insert_record_drarador027("drarador027", ll_5, ll_4, TextBox1.Text.Trim, "", "", "العملاء", "", Val(TextBox31.Text.Trim), "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", TextBox32.Text.Trim, "", "", "", "", "", "", "", TextBox6.Text, "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", TextBox7.Text.Trim, "", "", "", "", "", "", "", "", user_name, Label8.Text, "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "")

            ' Both insert helpers catch and report their own errors, so this message is shown
            ' after they return whatever their outcome.
            MsgBox("تم اضافة البطاقة بنجاح", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4208")
        End Try
    End Sub
    Public Sub insert_record_drarador027(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String, ByVal t5 As String, ByVal t6 As String, ByVal t7 As String, _
                                       ByVal t8 As String, ByVal t9 As String, ByVal t10 As String, ByVal t11 As String, ByVal t12 As String, ByVal t13 As String, ByVal t14 As String, ByVal t15 As String, _
                                       ByVal t16 As String, ByVal t17 As String, ByVal t18 As String, ByVal t19 As String, ByVal t20 As String, ByVal t21 As String, ByVal t22 As String, ByVal t23 As String, _
                                       ByVal t24 As String, ByVal t25 As String, ByVal t26 As String, ByVal t27 As String, ByVal t28 As String, ByVal t29 As String, ByVal t30 As String, ByVal t31 As String, _
                                       ByVal t32 As String, ByVal t33 As String, ByVal t34 As String, ByVal t35 As String, ByVal t36 As String, ByVal t37 As String, ByVal t38 As String, ByVal t39 As String, _
                                       ByVal t40 As String, ByVal t41 As String, ByVal t42 As String, ByVal t43 As String, ByVal t44 As String, ByVal t45 As String, ByVal t46 As String, ByVal t47 As String, _
                                       ByVal t48 As String, ByVal t49 As String, ByVal t50 As String, ByVal t51 As String, ByVal t52 As String, ByVal t53 As String, ByVal t54 As String, ByVal t55 As String, _
                                       ByVal t56 As String, ByVal t57 As String, ByVal t58 As String, ByVal t59 As String, ByVal t60 As String, ByVal t61 As String, ByVal t62 As String, ByVal t63 As String, _
                                       ByVal t64 As String, ByVal t65 As String, ByVal t66 As String, ByVal t67 As String, ByVal t68 As String, ByVal t69 As String, ByVal t70 As String, ByVal t71 As String, _
                                       ByVal t72 As String, ByVal t73 As String, ByVal t74 As String, ByVal t75 As String, ByVal t76 As String, ByVal t77 As String, ByVal t78 As String, ByVal t79 As String, _
                                       ByVal t80 As String, ByVal t81 As String, ByVal t82 As String, ByVal t83 As String, ByVal t84 As String, ByVal t85 As String, ByVal t86 As String, ByVal t87 As String, _
                                       ByVal t88 As String, ByVal t89 As String, ByVal t90 As String, ByVal t91 As String, ByVal t92 As String, ByVal t93 As String, ByVal t94 As String, ByVal t95 As String, _
                                       ByVal t96 As String, ByVal t97 As String, ByVal t98 As String, ByVal t99 As String, ByVal t100 As String)
        ' ----------------------------*-**--------**---------------------------
        oCmd = New SqlCommand
        ' oCmd only carries the connection while the statement runs on cmd. The connection is
        ' closed in Finally whether or not the insert ran.
        oCmd.Connection = New SqlConnection(CSUD)
        ' ----------------------------*--------*-**---------------------------
        Dim values() As String = {t1, t2, t3, t4, t5, t6, t7, t8, t9, t10, t11, t12, t13, t14, t15, t16, t17, t18, t19, t20, _
                                  t21, t22, t23, t24, t25, t26, t27, t28, t29, t30, t31, t32, t33, t34, t35, t36, t37, t38, t39, t40, _
                                  t41, t42, t43, t44, t45, t46, t47, t48, t49, t50, t51, t52, t53, t54, t55, t56, t57, t58, t59, t60, _
                                  t61, t62, t63, t64, t65, t66, t67, t68, t69, t70, t71, t72, t73, t74, t75, t76, t77, t78, t79, t80, _
                                  t81, t82, t83, t84, t85, t86, t87, t88, t89, t90, t91, t92, t93, t94, t95, t96, t97, t98, t99, t100}
        ' Builds 'insert into T values ( @t1,@t2,...,@t100)' with no column list, so the table
        ' must have exactly 100 columns in this order. Only the values are parameters; table_name
        ' goes into the text as given.
        Dim SQL As String = "insert into " & table_name & " values ( "
        For i As Integer = 0 To values.Length - 1
            If i > 0 Then SQL &= ","
            SQL &= "@t" & (i + 1)
        Next
        SQL &= ")"
        ' ----------------------------
        Dim cmd As New SqlCommand(SQL, oCmd.Connection)
        For i As Integer = 0 To values.Length - 1
            ' A Nothing value is sent as an empty string. Every parameter is a string, and the
            ' server converts it to the column type.
            cmd.Parameters.AddWithValue("@t" & (i + 1), If(values(i), ""))
        Next
        Try
            oCmd.Connection.Open()
            cmd.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - R1027")
        Finally
            oCmd.Connection.Close()
        End Try
        ' ----------------------------
    End Sub
    Private Sub ListView1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ListView1.SelectedIndexChanged
    End Sub

    ''' <summary>
    ''' This is the same positional insert as insert_record_drarador027, but with 30 values. Each
    ''' parameter is added in the same loop that writes its placeholder.
    ''' </summary>
    Public Sub insert_record001(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String, ByVal t5 As String, ByVal t6 As String, ByVal t7 As String, _
                                   ByVal t8 As String, ByVal t9 As String, ByVal t10 As String, ByVal t11 As String, ByVal t12 As String, ByVal t13 As String, ByVal t14 As String, ByVal t15 As String, _
                                   ByVal t16 As String, ByVal t17 As String, ByVal t18 As String, ByVal t19 As String, ByVal t20 As String, ByVal t21 As String, ByVal t22 As String, ByVal t23 As String, _
                                   ByVal t24 As String, ByVal t25 As String, ByVal t26 As String, ByVal t27 As String, ByVal t28 As String, ByVal t29 As String, ByVal t30 As String)
        '*****************************
        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSUD)
        ' The command starts with empty text. Parameters are added while their placeholders are
        ' written, and CommandText is set only once the list is complete.
        Dim cmd As New SqlCommand("", oCmd.Connection)
        Try
            ' The connection opens before the SQL is built, so a connection failure is reported
            ' with A4209 before any value is handled.
            oCmd.Connection.Open()
            Dim values() As String = {t1, t2, t3, t4, t5, t6, t7, t8, t9, t10, t11, t12, t13, t14, t15, _
                                      t16, t17, t18, t19, t20, t21, t22, t23, t24, t25, t26, t27, t28, t29, t30}
            Dim SQL As String = "insert into " & table_name & " values ( "
            For i As Integer = 0 To values.Length - 1
                If i > 0 Then SQL &= ","
                SQL &= "@t" & (i + 1)
                cmd.Parameters.AddWithValue("@t" & (i + 1), If(values(i), ""))
            Next
            cmd.CommandText = SQL & ")"
            cmd.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4209")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' This updates the card row keyed by taa01 = t1, then the customer row in drarador027. The
    ''' customer row is found by phone: taa08 is the where column in update_record02, so the phone
    ''' itself is never changed there.
    ''' </summary>
    Sub updatee(ByVal t1 As Integer)
        Try
            ' The update is logged with the card number before either update runs.
            Insert_record_user("libraa21", 1, Format(Now(), "yyyy/MM/dd"), Format(Now(), "hh:mm tt"), Format(Now(), "HH:mm"), user_name, "تعديل", "ٍUpdate", "بطاقات عضوية", "Membership cards", reselw, rsbar, t1, Drarador_PC_Name, Drarador_IP_Address, tarkhname, "", "", "", "", "", "", "", "", "", "")

            ' Keys on taa01 = t1 and rewrites taa02 to taa30 in the same order saave inserts them.
            ' TextBox3 and TextBox4 are sent as trimmed text here, while saave passed them through
            ' Val.
            update_record01("libraa08", "taa01", t1, "taa02", Label8.Text, "taa03", ToolStripLabel4.Text, "taa04", TextBox1.Text.Trim, "taa05", Val(TextBox31.Text.Trim), "taa06", TextBox32.Text.Trim, "taa07", TextBox3.Text.Trim, "taa08", TextBox4.Text.Trim, "taa09", Val(Label41.Text.Trim), "taa10", Val(TextBox2.Text.Trim), "taa11", "", "taa12", "", "taa13", Val(TextBox5.Text.Trim), "taa14", TextBox6.Text, "taa15", TextBox7.Text.Trim, "taa16", "", "taa17", "", "taa18", "", "taa19", "", "taa20", "", "taa21", "", "taa22", "", "taa23", "", "taa24", "", "taa25", "", "taa26", "", "taa27", "", "taa28", "", "taa29", "", "taa30", "")

            ' saave passes the phone as the eighth insert value, the column matched here as taa08.
            ' The phone goes through Val in both places, so the stored and matched forms agree.
            ' The match uses the phone now in TextBox31.
            update_record02("drarador027", "taa08", Val(TextBox31.Text.Trim), "taa01", ll_5, "taa02", ll_4, "taa03", TextBox1.Text.Trim, "taa06", "العملاء", "taa24", TextBox32.Text.Trim, "taa75", ToolStripLabel4.Text, "taa32", TextBox6.Text.Trim, "taa66", TextBox7.Text.Trim)

            MsgBox("تم تعديل البطاقة بنجاح", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4211")
        End Try
    End Sub
    Public Sub update_record01(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String, ByVal t5 As String, ByVal t6 As String, ByVal t7 As String, ByVal t8 As String, ByVal t9 As String, _
                                        ByVal t10 As String, ByVal t11 As String, ByVal t12 As String, ByVal t13 As String, ByVal t14 As String, ByVal t15 As String, ByVal t16 As String, ByVal t17 As String, ByVal t18 As String, ByVal t19 As String, _
                                        ByVal t20 As String, ByVal t21 As String, ByVal t22 As String, ByVal t23 As String, ByVal t24 As String, ByVal t25 As String, ByVal t26 As String, ByVal t27 As String, ByVal t28 As String, ByVal t29 As String, _
                                        ByVal t30 As String, ByVal t31 As String, ByVal t32 As String, ByVal t33 As String, ByVal t34 As String, ByVal t35 As String, ByVal t36 As String, ByVal t37 As String, ByVal t38 As String, ByVal t39 As String, _
                                        ByVal t40 As String, ByVal t41 As String, ByVal t42 As String, ByVal t43 As String, ByVal t44 As String, ByVal t45 As String, ByVal t46 As String, ByVal t47 As String, ByVal t48 As String, ByVal t49 As String, _
                                        ByVal t50 As String, ByVal t51 As String, ByVal t52 As String, ByVal t53 As String, ByVal t54 As String, ByVal t55 As String, ByVal t56 As String, ByVal t57 As String, ByVal t58 As String, ByVal t59 As String, _
                                        ByVal t60 As String)
        '*********
        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSUD)
        ' After table_name come the key column (t1), the key value (t2), then name/value pairs. In
        ' fields, even indexes are column names and the next index holds their value, and each
        ' parameter is named by the even index. From updatee this builds 'update libraa08 set
        ' taa02 = @v0,taa03 = @v2,...,taa30 = @v56 where taa01 = @key': 29 pairs from 58 entries.
        Dim fields() As String = {t3, t4, t5, t6, t7, t8, t9, t10, t11, t12, t13, t14, t15, t16, t17, t18, t19, t20, _
                                  t21, t22, t23, t24, t25, t26, t27, t28, t29, t30, t31, t32, t33, t34, t35, t36, t37, t38, t39, t40, _
                                  t41, t42, t43, t44, t45, t46, t47, t48, t49, t50, t51, t52, t53, t54, t55, t56, t57, t58, t59, t60}
        Dim SQL As String = "update " & table_name & " set "
        For i As Integer = 0 To fields.Length - 1 Step 2
            If i > 0 Then SQL &= ","
            SQL &= fields(i) & " = @v" & i
        Next
        ' Column names are placed into the SQL text as passed; only the values travel as
        ' parameters.
        SQL &= " where " & t1 & " = @key"
        '*********
        Dim cmd As New SqlCommand(SQL, oCmd.Connection)
        For i As Integer = 0 To fields.Length - 1 Step 2
            cmd.Parameters.AddWithValue("@v" & i, If(fields(i + 1), ""))
        Next
        ' The key value is sent as a string, and the server compares it with the key column.
        cmd.Parameters.AddWithValue("@key", If(t2, ""))
        Try
            oCmd.Connection.Open()
            cmd.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4474")
        Finally
            oCmd.Connection.Close()
        End Try
        '*********    
    End Sub
    Public Sub update_record02(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String, ByVal t5 As String, ByVal t6 As String, ByVal t7 As String, ByVal t8 As String, ByVal t9 As String, _
                                              ByVal t10 As String, ByVal t11 As String, ByVal t12 As String, ByVal t13 As String, ByVal t14 As String, ByVal t15 As String, ByVal t16 As String, ByVal t17 As String, ByVal t18 As String)
        '*********
        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSUD)
        ' Fixed shape of eight set pairs and one where pair. The odd arguments from t3 are column
        ' names and the even ones after them are their values, while t1 = @t2 selects the rows.
        ' Every row whose t1 column equals t2 is updated.
        Dim SQL As String = "update " & table_name & " set " & t3 & " = @t4," & t5 & " = @t6," & _
                                                                   t7 & " = @t8," & t9 & " = @t10," & t11 & " = @t12," & _
                                                                   t13 & " = @t14," & t15 & " = @t16," & t17 & " = @t18" & _
                                                                   " where " & t1 & " = @t2"
        '*********
        Dim cmd As New SqlCommand(SQL, oCmd.Connection)
        cmd.Parameters.AddWithValue("@t2", If(t2, ""))
        cmd.Parameters.AddWithValue("@t4", If(t4, ""))
        cmd.Parameters.AddWithValue("@t6", If(t6, ""))
        cmd.Parameters.AddWithValue("@t8", If(t8, ""))
        cmd.Parameters.AddWithValue("@t10", If(t10, ""))
        cmd.Parameters.AddWithValue("@t12", If(t12, ""))
        cmd.Parameters.AddWithValue("@t14", If(t14, ""))
        cmd.Parameters.AddWithValue("@t16", If(t16, ""))
        cmd.Parameters.AddWithValue("@t18", If(t18, ""))
        Try
            oCmd.Connection.Open()
            cmd.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4475")
        Finally
            oCmd.Connection.Close()
        End Try
        '*********    
    End Sub
    Public Sub delet_record1(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String)
        '*********
        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSUD)
        ' Removes every row whose column t1 equals t2; only the value is parameterised.
        Dim SQL As String = "delete from " & table_name & " where " & t1 & " = @t2 "
        '*********
        Dim cmd As New SqlCommand(SQL, oCmd.Connection)
        cmd.Parameters.AddWithValue("@t2", If(t2, ""))
        Try
            oCmd.Connection.Open()
            cmd.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4210")
        Finally
            oCmd.Connection.Close()
        End Try
        '*********    
    End Sub
    Public Sub lod_card(ByVal t1 As Integer)
        Try

            ' Numbers below 1 become 1, so pressing Previous on card 1 reloads card 1.
            If t1 <= 0 Then
                t1 = 1
            End If
            ' The mode becomes edit even when no row is found, so a later Save takes the update
            ' path with bba set to t1.
            boi = "o"
            ' t1 is an Integer, so the text built here contains only its digits.
            strSQL3 = "select * from libraa08 where taa01 = '" & t1 & "' "
            data_adapter3 = New SqlDataAdapter(strSQL3, CSUD)
            data_set3 = New DataSet
            data_adapter3.Fill(data_set3)
            kk3 = data_set3.Tables(0).Rows.Count - 1
            ' Fills the form from the stored row. TextBox3 and TextBox4 are set before Label41, so
            ' the stored taa09 replaces the quotient their TextChanged handlers compute.
            If kk3 >= 0 Then
                data_row3 = data_set3.Tables(0).Rows(kk3)

                ToolStripTextBox1.Text = Val(data_row3.Item("taa01"))
                bba = ToolStripTextBox1.Text
                ToolStripLabel4.Text = data_row3.Item("taa03")
                ToolStripLabel5.Visible = False
                TextBox31.Text = data_row3.Item("taa05")
                TextBox1.Text = data_row3.Item("taa04")
                TextBox32.Text = data_row3.Item("taa06")


                TextBox3.Text = data_row3.Item("taa07")

                TextBox4.Text = data_row3.Item("taa08")
                Label41.Text = data_row3.Item("taa09")
                TextBox2.Text = data_row3.Item("taa10")
                Label8.Text = data_row3.Item("taa02")
                TextBox5.Text = data_row3.Item("taa13")
                TextBox6.Text = data_row3.Item("taa14")
                TextBox7.Text = data_row3.Item("taa15")

            Else
                ' No card has this number. The number is kept, the form is blanked with the
                ' current user, today's date and bas244, and ToolStripLabel5 is shown.
                ToolStripTextBox1.Text = t1
                bba = ToolStripTextBox1.Text
                ToolStripLabel4.Text = user_name
                ToolStripLabel5.Visible = True
                TextBox31.Text = ""
                TextBox1.Text = ""
                TextBox32.Text = ""
                TextBox3.Text = ""

                TextBox4.Text = ""
                Label41.Text = ""
                TextBox2.Text = ""
                TextBox5.Text = 0
                Label8.Text = Format(Now(), "yyyy/MM/dd")
                TextBox6.Text = bas244
                TextBox7.Text = ""

            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4212")
        End Try
    End Sub

    Private Sub ToolStripButton6_Click(sender As Object, e As EventArgs) Handles ToolStripButton6.Click
        Try
            ' First card: the lowest taa01 is row 0 of the ordered read. An empty table falls back
            ' to a new-card reset.
            strSQL4 = "select * from libraa08 order by taa01"
            data_adapter4 = New SqlDataAdapter(strSQL4, CSUD)
            data_set4 = New DataSet
            data_adapter4.Fill(data_set4)
            kk4 = data_set4.Tables(0).Rows.Count - 1
            If kk4 >= 0 Then
                data_row4 = data_set4.Tables(0).Rows(0)
                Dim yy As Integer = data_row4.Item("taa01")
                lod_card(yy)
            Else
                ToolStripButton1_Click(sender, e)
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4213")
        End Try

    End Sub
    Private Sub ToolStripButton9_Click(sender As Object, e As EventArgs) Handles ToolStripButton9.Click
        Try
            ' Last card: the highest taa01 is the last row of the ordered read, with the same
            ' fallback for an empty table.
            strSQL4 = "select * from libraa08 order by taa01"
            data_adapter4 = New SqlDataAdapter(strSQL4, CSUD)
            data_set4 = New DataSet
            data_adapter4.Fill(data_set4)
            kk4 = data_set4.Tables(0).Rows.Count - 1
            If kk4 >= 0 Then
                data_row4 = data_set4.Tables(0).Rows(kk4)
                Dim yy As Integer = data_row4.Item("taa01")
                lod_card(yy)
            Else
                ToolStripButton1_Click(sender, e)
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4214")
        End Try
    End Sub

    Private Sub ToolStripButton7_Click(sender As Object, e As EventArgs) Handles ToolStripButton7.Click
        ' Previous is the shown number minus 1. A gap in the numbering therefore loads the blank
        ' form that lod_card shows for a missing number.
        Dim yy As Integer = Val(ToolStripTextBox1.Text.Trim) - 1
        lod_card(yy)
    End Sub

    Private Sub ToolStripButton8_Click(sender As Object, e As EventArgs) Handles ToolStripButton8.Click
        Try
            ' Next loads the shown number + 1 only if it does not exceed the highest taa01.
            ' Example: a highest of 10 with 10 shown gives 10 >= 11, false, so nothing loads. On
            ' an empty table yy stays 0, so nothing loads either.
            Dim yy As Integer
            strSQL4 = "select * from libraa08 order by taa01"
            data_adapter4 = New SqlDataAdapter(strSQL4, CSUD)
            data_set4 = New DataSet
            data_adapter4.Fill(data_set4)
            kk4 = data_set4.Tables(0).Rows.Count - 1
            If kk4 >= 0 Then
                data_row4 = data_set4.Tables(0).Rows(kk4)
                yy = Val(data_row4.Item("taa01"))
            End If
            If yy >= Val(ToolStripTextBox1.Text.Trim) + 1 Then
                lod_card(Val(ToolStripTextBox1.Text.Trim) + 1)
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4215")
        End Try
    End Sub

    Private Sub ToolStripButton3_Click(sender As Object, e As EventArgs) Handles ToolStripButton3.Click
        Try
            ' Cancel exits before anything is logged or deleted.
            If MessageBox.Show("هل تريد حذف البطاقة بالتأكيد", "تنبيه", MessageBoxButtons.OKCancel, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign) = Windows.Forms.DialogResult.OK Then
            Else
                Exit Sub
            End If
            ' The delete log carries bba, the number last loaded or reset.
            Insert_record_user("libraa21", 1, Format(Now(), "yyyy/MM/dd"), Format(Now(), "hh:mm tt"), Format(Now(), "HH:mm"), user_name, "حذف", "Delete", "بطاقات عضوية", "Membership cards", reselw, rsbar, bba, Drarador_PC_Name, Drarador_IP_Address, tarkhname, "", "", "", "", "", "", "", "", "", "")

            ' Only the libraa08 row is removed. The drarador027 customer row and the form contents
            ' stay as they are.
            delet_record1("libraa08", "taa01", bba)
            MsgBox("تم حذف البطاقة بنجاح", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4216")
        End Try
    End Sub

    Private Sub ToolStripTextBox1_Click(sender As Object, e As EventArgs) Handles ToolStripTextBox1.Click

    End Sub

    Private Sub ToolStripTextBox1_KeyPress(sender As Object, e As KeyPressEventArgs) Handles ToolStripTextBox1.KeyPress
        ' Enter (character 13) loads the typed number.
        If e.KeyChar = Chr(13) Then
            lod_card(Val(ToolStripTextBox1.Text.Trim))
        End If
    End Sub

    Private Sub ToolStripTextBox1_Leave(sender As Object, e As EventArgs) Handles ToolStripTextBox1.Leave
        ' Leave also fires when the number was not edited, so moving focus off the box reloads the
        ' card and switches boi to 'o'. If that number has no row, as with the fresh number after
        ' a reset, the fields are blanked.
        lod_card(Val(ToolStripTextBox1.Text.Trim))
    End Sub


    Private Sub TextBox3_TextChanged(sender As Object, e As EventArgs) Handles TextBox3.TextChanged
        Try
            ' Label41 shows TextBox4 divided by TextBox3, and Val turns non-numeric text into 0.
            ' Example: 100 and 4 give 25. Val returns a Double, so a zero divisor produces
            ' Infinity or NaN text rather than an exception.
            Label41.Text = Val(TextBox4.Text.Trim) / Val(TextBox3.Text.Trim)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4469")
        End Try
    End Sub

    Private Sub TextBox4_TextChanged(sender As Object, e As EventArgs) Handles TextBox4.TextChanged
        Try
            ' Same quotient as TextBox3_TextChanged, so editing either operand updates Label41.
            Label41.Text = Val(TextBox4.Text.Trim) / Val(TextBox3.Text.Trim)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4470")
        End Try
    End Sub

    Private Sub TextBox2_TextChanged(sender As Object, e As EventArgs) Handles TextBox2.TextChanged
        ' Values above 100 are cleared outright; for example, 150 empties the box while 100 stays.
        If Val(TextBox2.Text.Trim) > 100 Then
            TextBox2.Text = ""
        End If
    End Sub

    Private Sub ToolStripButton4_Click(sender As Object, e As EventArgs) Handles ToolStripButton4.Click

    End Sub

    Private Sub TextBox8_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextBox8.KeyPress
        ' Escape (character 27) hides the result list and clears the search text.
        If e.KeyChar = Chr(27) Then
            ListView1.Visible = False
            TextBox8.Text = ""
        End If
    End Sub
    Private Sub TextBox8_TextChanged(sender As Object, e As EventArgs) Handles TextBox8.TextChanged
        Try
            Dim kkk As Integer
            Dim X_2 As String
            kkk = 1
            ListView1.Items.Clear()
            X_2 = TextBox8.Text.Trim
            ' A search starts at five characters after trimming; shorter text hides the list.
            If X_2 = "" Or X_2.Length < 5 Then
                ListView1.Items.Clear()
                ListView1.Visible = False
                Exit Sub
            End If
            ' A leading zero is dropped to match phones stored through Val, which loses leading
            ' zeros. Example: '0501234' searches for '501234'.
            If X_2.Substring(0, 1) = "0" Then
                X_2 = X_2.Substring(1, X_2.Length - 1)
            End If
            ' One parameter serves both LIKE tests, matching anywhere in the phone (taa05) or the
            ' name (taa04).
            strSQL3 = "select * from libraa08 where taa05 like '%' + @search + '%' or taa04 like '%' + @search + '%' "
            data_adapter3 = New SqlDataAdapter(strSQL3, CSUD)
            data_adapter3.SelectCommand.Parameters.AddWithValue("@search", X_2)
            data_set3 = New DataSet
            data_adapter3.Fill(data_set3)
            kk3 = data_set3.Tables(0).Rows.Count - 1
            If kk3 >= 0 Then
                For cx As Integer = 0 To kk3
                    data_row3 = data_set3.Tables(0).Rows(cx)
                    ' Columns are card number, phone and name. The key and double-click handlers
                    ' read them by these positions.
                    Item = ListView1.Items.Add(data_row3.Item("taa01"))
                    Item.SubItems.Add(data_row3.Item("taa05"))
                    Item.SubItems.Add(data_row3.Item("taa04"))
                Next

                Try
                    For nn As Integer = 0 To ListView1.Items.Count - 1
                        ' kkk alternates between 1 and 2 to stripe the rows AliceBlue and Ivory.
                        If kkk = 1 Then
                            ListView1.Items.Item(nn).BackColor = Color.AliceBlue
                            kkk = 2
                        ElseIf kkk = 2 Then
                            ListView1.Items.Item(nn).BackColor = Color.Ivory
                            kkk = 1
                        End If
                    Next
                    kkk = 1
                Catch ex As Exception

                End Try

                ListView1.Visible = True
                ListView1.BringToFront()
            Else
                ListView1.Visible = False
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4687")
        End Try
    End Sub

    Private Sub ListView1_Enter(sender As Object, e As EventArgs) Handles ListView1.Enter

        ' Selecting the first row on entry gives the Enter key a row to act on without a click.
        If ListView1.Items.Count >= 1 Then
            ListView1.Items.Item(0).Selected = True
        End If

    End Sub
    Private Sub ListView1_KeyPress(sender As Object, e As KeyPressEventArgs) Handles ListView1.KeyPress
        Try
            Dim jjj_1 As String
            ' Clearing TextBox8 also runs TextBox8_TextChanged, which clears and hides the list
            ' again.
            If e.KeyChar = Chr(27) Then
                ListView1.Visible = False
                TextBox8.Text = ""
            ElseIf e.KeyChar = Chr(13) Then

                ' When several rows are selected, the last selected one is used.
                For Each li As ListViewItem In ListView1.SelectedItems
                    jjj_1 = li.SubItems(0).Text.Trim
                Next

                ' Only numbers above 1 are loaded. For any other value, including card 1, the list
                ' just closes.
                If Val(jjj_1) > 1 Then
                    lod_card(jjj_1)
                    ListView1.Visible = False
                    TextBox8.Text = ""
                Else
                    ListView1.Visible = False
                    TextBox8.Text = ""
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4688")
        End Try

    End Sub

    Private Sub ListView1_MouseDoubleClick(sender As Object, e As MouseEventArgs) Handles ListView1.MouseDoubleClick
        Try
            Dim jjj As String
            Dim jjj_1 As String
            Dim jjj_2 As String
            ' Takes the number, phone and name of the last selected row; only the phone is used
            ' for the lookup.
            For Each li As ListViewItem In ListView1.SelectedItems
                jjj = li.SubItems(0).Text.Trim
                jjj_1 = li.SubItems(1).Text.Trim
                jjj_2 = li.SubItems(2).Text.Trim
            Next
            boi = "o"
            ' The card is found by phone, not by number. When several cards share the phone, the
            ' last returned row is shown.
            strSQL3 = "select * from libraa08 where taa05 = @taa05 "
            data_adapter3 = New SqlDataAdapter(strSQL3, CSUD)
            data_adapter3.SelectCommand.Parameters.AddWithValue("@taa05", If(jjj_1, ""))
            data_set3 = New DataSet
            data_adapter3.Fill(data_set3)
            kk3 = data_set3.Tables(0).Rows.Count - 1
            If kk3 >= 0 Then
                data_row3 = data_set3.Tables(0).Rows(kk3)
                ' Same field fill as lod_card, with TextBox3 and TextBox4 set before Label41 so
                ' the stored taa09 stays.
                ToolStripTextBox1.Text = Val(data_row3.Item("taa01"))
                bba = ToolStripTextBox1.Text
                ToolStripLabel4.Text = data_row3.Item("taa03")
                ToolStripLabel5.Visible = False
                TextBox31.Text = data_row3.Item("taa05")
                TextBox1.Text = data_row3.Item("taa04")
                TextBox32.Text = data_row3.Item("taa06")
                TextBox3.Text = data_row3.Item("taa07")
                TextBox4.Text = data_row3.Item("taa08")
                Label41.Text = data_row3.Item("taa09")
                TextBox2.Text = data_row3.Item("taa10")
                Label8.Text = data_row3.Item("taa02")
                TextBox5.Text = data_row3.Item("taa13")
                TextBox6.Text = data_row3.Item("taa14")
                TextBox7.Text = data_row3.Item("taa15")
            Else
                ToolStripTextBox1.Text = ""
                bba = ToolStripTextBox1.Text
                ToolStripLabel4.Text = user_name
                ToolStripLabel5.Visible = True
                TextBox31.Text = ""
                TextBox1.Text = ""
                TextBox32.Text = ""
                TextBox3.Text = ""
                TextBox4.Text = ""
                Label41.Text = ""
                TextBox2.Text = ""
                TextBox5.Text = 0
                Label8.Text = Format(Now(), "yyyy/MM/dd")
                TextBox6.Text = bas244
                TextBox7.Text = ""
            End If
            ' Clearing the search text also empties the list through TextBox8_TextChanged.
            TextBox8.Text = ""
            ListView1.Visible = False
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A5009")
        End Try

    End Sub
End Class
