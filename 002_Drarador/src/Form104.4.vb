' Runs an item-entry screen on a SQL Server database. It fills the unit combo boxes from the
' unites table and resets the entry fields to defaults. It stores or removes an item photo in
' lib_ph, keyed by the selected ListView1 row. As the user types into TextBox9, it searches parent
' records in treetable1 and shows the matches in ListBox5. sfraction derives a code and a level
' from the chosen parent, and namenum1, chhek_m and ch_bar_code report names, numbers and codes
' already in use. The methods share form-level fields such as picok, des, level1, nu and na, so
' the order of calls decides what pr_photo and the duplicate checks see.
Option Strict Off
Imports System.Drawing.Printing
Imports System.Data
Imports JbsaPrintDataGridView
Imports System.Data.SqlClient
Imports DevComponents.DotNetBar
Imports System.Runtime.InteropServices
Imports System.Security.Cryptography
Imports System.Drawing.Drawing2D
Imports System.IO

Imports zxing
Imports zxing.Common
Imports zxing.datamatrix
Imports zxing.qrcode
Imports zxing.oned
Imports zxing.aztec
Imports zxing.maxicode
Imports zxing.pdf417
Imports zxing.rss
Imports QRCoder
Partial Public Class Form104
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Rebuilds the unit lists from unites in unumber order, so index i in every list comes from
    ''' the same row. kk23 is the last row index, so an empty table gives -1, the loop never runs
    ''' and the lists stay empty. An error partway through leaves the lists partly filled and shows
    ''' a message.
    ''' </summary>
    Private Sub unites_in()
        Try

            strSQL23 = "select * from unites order by unumber asc"
            data_adapter23 = New SqlClient.SqlDataAdapter(strSQL23, CSUD)
            data_set23 = New DataSet
            data_adapter23.Fill(data_set23)
            kk23 = data_set23.Tables(0).Rows.Count - 1
            ' All six unit lists are cleared here before they are filled again.
            ComboBox8.Items.Clear()
            ComboBox9.Items.Clear()
            ComboBox5.Items.Clear()
            ComboBox3.Items.Clear()
            ComboBox1.Items.Clear()
            ComboBox4.Items.Clear()
            ' Each row adds uname to ComboBox1, 3, 4 and 8 and uname1 to ComboBox9 and 5. For
            ' example, row 0 lands at index 0 of all six lists.
            For i = 0 To kk23
                data_row23 = data_set23.Tables(0).Rows(i)
                combqb1 = data_row23("uname")
                ComboBox1.Items.Add(combqb1)
                ComboBox3.Items.Add(combqb1)
                ComboBox4.Items.Add(combqb1)
                ComboBox8.Items.Add(combqb1)
                ComboBox9.Items.Add(data_row23("uname1"))
                ComboBox5.Items.Add(data_row23("uname1"))
            Next
        Catch ex As Exception
            MsgBox(ex.Message, 48, "DorroRio - A2434")
        End Try
    End Sub

    ''' <summary>
    ''' Resets the form for a new entry: it blanks the text fields, puts zeros in the numeric
    ''' fields, restores the default unit, account and mode texts, loads the placeholder photo and
    ''' refreshes the list through lod_lisv with the text in ToolStripComboBox1.
    ''' </summary>
    Private Sub ToolStripButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton3.Click
        Try

            TextBox12.Text = ""
            TextBox11.Text = ""
            TextBox9.Text = ""
            TextBox21.Text = ""
            TextBox17.Text = ""
            TextBox14.Text = ""
            TextBox57.Text = ""
            TextBox15.Text = ""
            ComboBox10.Text = "بضاعة آخر مدة  -1004"
            ' When ucbop is 0, ComboBox2 gets a fixed mode text and is locked. Otherwise it shows
            ' the other mode text and stays enabled.
            If ucbop = 0 Then
                ComboBox2.Text = "إضافة بقائمة التأكيد"
                ComboBox2.Enabled = False
            Else
                ComboBox2.Text = "إضافة كاملة"

            End If
            ListBox5.Visible = False

            ' unites_in clears the unit lists, so it has to run before the unit texts below are
            ' set, or those texts would be set on lists that are about to be emptied.
            unites_in()
            ComboBox9.Text = ""
            ComboBox5.Text = ""
            ' With Option Strict Off, numbers assigned to Text are converted to strings, so 1
            ' shows as "1".
            TextBox28.Text = 1
            ComboBox3.Text = "قطعة"
            ComboBox8.Text = "قطعة"
            ComboBox9.Text = "Piece"
            ComboBox5.Text = "Piece"
            ComboBox10.Text = "بضاعة آخر مدة  -1004"
            ComboBox10.Text = "بضاعة آخر مدة  -1005"
            TextBox3.Text = 0
            TextBox10.Text = 0
            TextBox2.Text = 0
            TextBox8.Text = 0
            TextBox7.Text = 0
            TextBox6.Text = 0
            TextBox46.Text = "0"
            TextBox53.Text = "0"
            TextBox45.Text = "0"
            TextBox27.Text = "0"
            TextBox24.Text = "0"
            TextBox23.Text = "0"
            TextBox64.Text = "0"
            TextBox65.Text = "0"
            TextBox63.Text = "0"
            TextBox62.Text = "0"
            TextBox61.Text = "0"
            TextBox60.Text = "0"
            TextBox58.Text = 0
            TextBox44.Text = 0
            RadioButton4.Checked = True
            Label54.Text = "قطعة"
            Label47.Text = ""
            ComboBox1.Text = "قطعة"
            ComboBox4.Text = "قطعة"
            TextBox14.Text = 1
            TextBox15.Text = 1
            TextBox1.Text = 0
            TextBox13.Text = 0
            TextBox21.Text = ""
            TextBox17.Text = ""
            TextBox47.Text = ""
            TextBox48.Text = ""
            TextBox49.Text = ""
            TextBox50.Text = ""
            TextBox51.Text = ""
            TextBox52.Text = ""
            TextBox66.Text = ""
            ToolStripLabel3.Text = user_name
            TabControl2.SelectedTab = tabItem1
            ' The placeholder photo wph.jpg is read from the folder held in pp1. A missing file
            ' throws, and the rest of the reset after this point is skipped.
            pht = pp1 + "wph.jpg"
            ' The old image is disposed only after the new one is in place, so PictureBox3 never
            ' shows a disposed image. Image.FromFile keeps its source file locked until the image
            ' is disposed, which is why each replaced image is released.
            Dim oldImg As Image = PictureBox3.Image
            PictureBox3.Image = Image.FromFile(pht)
            If oldImg IsNot Nothing Then oldImg.Dispose()
            ' picok "n" means no new photo was chosen, so a later pr_photo call deletes the stored
            ' photo for the selected item.
            picok = "n"
            lod_lisv(ToolStripComboBox1.Text)
            r_nn = "n"
        Catch ex As Exception
            MsgBox(ex.Message, 48, "DorroRio - A2418")
        End Try
    End Sub
    ''' <summary>
    ''' Syncs lib_ph with the photo state in picok for the item key in the second column of the
    ''' selected ListView1 row. "n" deletes that key's photo rows, "B" leaves them untouched, and
    ''' any other value is treated as a file path whose bytes replace the stored photo.
    ''' </summary>
    Public Sub pr_photo()
        Dim uk As String
        Dim conn2 As SqlConnection
        Dim kk As String
        Try

            conn2 = New SqlConnection(CSUD)
            ' With several rows selected, the key comes from the last one. With none selected, uk
            ' stays Nothing and is bound as an empty string.
            For Each nItem1 As ListViewItem In ListView1.SelectedItems
                uk = nItem1.SubItems(1).Text.Trim
            Next
            If picok = "n" Then

                strSQL5 = "select * from lib_ph where txt = @uk "
                data_adapter5 = New SqlClient.SqlDataAdapter(strSQL5, CSUD)
                data_adapter5.SelectCommand.Parameters.AddWithValue("@uk", If(uk, ""))
                data_set5 = New DataSet
                data_adapter5.Fill(data_set5)
                ' The row count only decides whether a delete is needed. delet_record2 then
                ' removes every lib_ph row whose txt equals uk, not just the last row read here.
                kk5 = data_set5.Tables(0).Rows.Count - 1
                If kk5 >= 0 Then
                    data_row5 = data_set5.Tables(0).Rows(kk5)

                    Call delet_record2("lib_ph", "txt", uk)
                End If

            ElseIf picok <> "B" Then

                ' The delete and the insert run in one transaction on conn2 after the file is
                ' read, so a failed read or insert keeps the old photo.
                Dim cmd As SqlCommand = _
                    New SqlCommand("INSERT INTO lib_ph (photo,txt) VALUES (@photo,@txt)", conn2)
                ' Read the file and convert it to Byte Array
                kk = picok
                ' The whole file is read into a byte array sized to the file's length. A
                ' zero-length file gives an empty array. A missing file throws before the
                ' connection is opened, so the database is not touched.
                Dim fs As FileStream = _
                    New FileStream(kk, FileMode.Open, FileAccess.Read)
                Dim bytImage(fs.Length - 1) As Byte
                fs.Read(bytImage, 0, bytImage.Length)
                fs.Close()
                ' For Image Insertion
                Dim picture As New SqlParameter( _
                      "@photo", SqlDbType.VarBinary, bytImage.Length, _
                      ParameterDirection.Input, False, _
                      0, 0, Nothing, DataRowVersion.Current, bytImage)
                cmd.Parameters.Add(picture)
                cmd.Parameters.AddWithValue("@txt", If(uk, ""))


                ' Nothing is written until the file is read and both commands are built. Deleting
                ' first and inserting inside the same transaction leaves exactly one row for the
                ' key after a commit.
                conn2.Open()
                Dim tran As SqlTransaction = conn2.BeginTransaction()
                Dim dcmd As New SqlCommand("delete from lib_ph where txt = @t2 ", conn2, tran)
                dcmd.Parameters.AddWithValue("@t2", If(uk, ""))
                dcmd.ExecuteNonQuery()
                cmd.Transaction = tran
                cmd.ExecuteNonQuery()
                tran.Commit()
                conn2.Close()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, 48, "DorroRio - A2773")
        Finally
            ' The Finally block closes conn2 on the error path as well. Closing an already closed
            ' connection has no effect.
            If conn2 IsNot Nothing Then conn2.Close()
        End Try
    End Sub
    Sub delet_record2(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String)
        Dim qstring As String
        qstring = "delete from " + table_name + " where " + t1 + " = @t2 "
        Dim qCom = New SqlClient.SqlCommand(qstring, oCmd.Connection)
        qCom.Parameters.AddWithValue("@t2", If(t2, ""))
        Try
            ' The shared oCmd.Connection is opened and closed inside this method, so callers must
            ' not hold it open around the call.
            oCmd.Connection.Open()
            qCom.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, 48, "DorroRio - A2775")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Escape empties TextBox9 and returns focus to it.
    ''' </summary>
    Private Sub TextBox9_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox9.KeyPress
        If e.KeyChar = ChrW(Keys.Escape) Then
            TextBox9.Text = ""
            ' The list is hidden after the text is cleared because clearing raises TextChanged.
            ' Its empty-pattern search '%%' can fill and show ListBox5 again.
            ListBox5.Visible = False
            TextBox9.Select()
            TextBox9.Focus()
            Exit Sub
        End If
        If e.KeyChar = ChrW(Keys.Escape) Then
            ListBox5.Select()
            ListBox5.Focus()
        End If
    End Sub

    ''' <summary>
    ''' When focus leaves TextBox9, the typed text is resolved against parent names (mcom). No match
    ''' clears the text, one match replaces it with the full name, and several matches open ListBox5
    ''' for a choice. For example, "ab" matching only "cab-1" becomes "cab-1".
    ''' </summary>
    Private Sub TextBox9_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox9.Leave
        Try

            If TextBox9.Text = "" Then
                ListBox5.Visible = False
                Exit Sub
            End If
            ListBox5.Items.Clear()
            Dim uk As String
            uk = TextBox9.Text.Trim
            ' AND binds tighter than OR, so this reads (mcom like x AND mchek = 3) OR (mcom like x
            ' AND mchek = 0). Only rows with mchek 3 or 0 are offered, and @uk fills both
            ' patterns.
            strSQL2 = "select * from treetable1 where mcom like '%' + @uk + '%' AND mchek = 3 OR mcom like '%' + @uk + '%' AND mchek = 0 order by mname asc"
            data_adapter2 = New SqlClient.SqlDataAdapter(strSQL2, CSUD)
            data_adapter2.SelectCommand.Parameters.AddWithValue("@uk", uk)
            data_set2 = New DataSet
            data_adapter2.Fill(data_set2)
            kk2 = data_set2.Tables(0).Rows.Count - 1

            If kk2 < 0 Then
                ListBox5.Visible = False
                TextBox9.Text = ""
            ElseIf kk2 = 0 Then
                data_row2 = data_set2.Tables(0).Rows(kk2)
                ' Setting the text raises TextChanged. That search then finds the exact name and
                ' returns early.
                TextBox9.Text = data_row2("mcom")
                ListBox5.Visible = False
            ElseIf kk2 > 0 Then
                For i = 0 To kk2
                    data_row2 = data_set2.Tables(0).Rows(i)
                    ListBox5.Items.Add(data_row2("mcom"))
                Next i
                ListBox5.Visible = True
                ListBox5.BringToFront()
                ' Focusing ListBox5 raises ListBox5_Enter. With two or more items it only selects
                ' the first one, so the user still picks.
                ListBox5.Select()
                ListBox5.Focus()
                ListBox5.SetSelected(0, True)
            End If
        Catch ex As Exception
            MsgBox(ex.Message, 48, "DorroRio - A2429")
        End Try
    End Sub

    ''' <summary>
    ''' Live search while typing. It shows matches but never changes the text or the focus, so
    ''' typing can continue.
    ''' </summary>
    Private Sub TextBox9_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox9.TextChanged

        Try
            ListBox5.Items.Clear()
            Dim uk As String
            uk = TextBox9.Text.Trim
            strSQL2 = "select * from treetable1 where mcom = @uk AND mchek = 3 OR mcom = @uk AND mchek = 0 order by mname asc"
            data_adapter2 = New SqlClient.SqlDataAdapter(strSQL2, CSUD)
            data_adapter2.SelectCommand.Parameters.AddWithValue("@uk", uk)
            data_set2 = New DataSet
            data_adapter2.Fill(data_set2)
            kk2 = data_set2.Tables(0).Rows.Count - 1

            ' An exact name match ends the search. ListBox5 has already been emptied above, but
            ' its visibility is left as it was.
            If kk2 >= 0 Then
                Exit Sub
            End If
            strSQL2 = "select * from treetable1 where mcom like '%' + @uk + '%' AND mchek = 3 OR mcom like '%' + @uk + '%' AND mchek = 0 order by mname asc"
            data_adapter2 = New SqlClient.SqlDataAdapter(strSQL2, CSUD)
            data_adapter2.SelectCommand.Parameters.AddWithValue("@uk", uk)
            data_set2 = New DataSet
            data_adapter2.Fill(data_set2)
            kk2 = data_set2.Tables(0).Rows.Count - 1

            ' The one-match and many-match branches both list the rows and show ListBox5. They
            ' differ only in the loop.
            If kk2 < 0 Then
                ListBox5.Visible = False
            ElseIf kk2 = 0 Then


                data_row2 = data_set2.Tables(0).Rows(kk2)
                ListBox5.Items.Add(data_row2("mcom"))
                ListBox5.Visible = True
                ListBox5.BringToFront()

            ElseIf kk2 > 0 Then
                For i = 0 To kk2
                    data_row2 = data_set2.Tables(0).Rows(i)
                    ListBox5.Items.Add(data_row2("mcom"))
                Next i
                ListBox5.Visible = True
                ListBox5.BringToFront()

            End If


        Catch ex As Exception
            MsgBox(ex.Message, 48, "DorroRio - A2431")
        End Try
    End Sub

    ''' <summary>
    ''' doww is 0 only while TextBox9.Text is being set, so any code that reads it during the
    ''' resulting TextChanged sees 0. Without a selection, the text becomes empty.
    ''' </summary>
    Private Sub ListBox5_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListBox5.DoubleClick
        doww = 0
        TextBox9.Text = ListBox5.SelectedItem
        doww = 1
        ListBox5.Visible = False
    End Sub
    ''' <summary>
    ''' Sets des and level1 for an item placed under father_name. At the top level, des is the
    ''' numeric value of g_number and level1 is 1. Otherwise des is the parent's mfraction text
    ''' followed by g_number, and level1 is the parent's flength plus 1.
    ''' </summary>
    Sub sfraction(ByVal father_name As String, ByVal g_number As String)
        Try


            Dim query3 As String
            Dim anumber As String
            Dim data_set3 As New DataSet
            Dim data_set4 As New DataSet
            des = 0
            ' Val reads leading digits only, so "12a" gives 12 and "" gives 0.
            If father_name = "" Then
                des = Val(g_number)
                level1 = 1
            Else


                query3 = "select * from treetable1 where mcom = @father_name"
                Dim data_adapter3 As New SqlDataAdapter(query3, CSUD)
                data_adapter3.SelectCommand.Parameters.AddWithValue("@father_name", father_name)
                data_set3 = New DataSet()
                data_adapter3.Fill(data_set3)
                Dim kk3 As Integer = data_set3.Tables(0).Rows.Count - 1
                ' If the parent is not found, des stays 0, and level and level1 keep whatever
                ' values they had before.
                If kk3 < 0 Then

                Else
                    ' When several rows share the name, the last one returned supplies mfraction
                    ' and flength.
                    data_row3 = data_set3.Tables(0).Rows(kk3)
                    anumber = data_row3("mfraction")
                    level = data_row3("flength")
                    level1 = level + 1
                    ' This is text concatenation, not addition. With mfraction "12", flength 2 and
                    ' g_number "05", des comes from "1205" and level1 is 3.
                    des = anumber & g_number

                End If

            End If
        Catch ex As Exception
            MsgBox(ex.Message, 48, "DorroRio - A2432")
        End Try
    End Sub
    ''' <summary>
    ''' When ListBox5 gets focus it selects the first item. If it holds exactly one item, that item
    ''' is taken at once into TextBox9, sfraction runs with TextBox12 as the item number, and the
    ''' list is hidden.
    ''' </summary>
    Private Sub ListBox5_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListBox5.Enter
        If ListBox5.Items.Count < 1 Then

        Else
            ListBox5.SetSelected(0, True)

            If ListBox5.Items.Count = 1 Then
                ListBox5.SetSelected(0, True)
                ' Setting TextBox9.Text raises TextChanged, which may refill the list. Hiding it
                ' afterwards keeps it closed.
                TextBox9.Text = ListBox5.SelectedItem
                sfraction(TextBox9.Text.Trim, TextBox12.Text.Trim)
                ListBox5.Visible = False

            End If
        End If
    End Sub
    Private Sub ListBox5_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ListBox5.KeyPress

        ' Enter behaves like a double-click and adopts the selected item.
        If e.KeyChar = ChrW(Keys.Enter) Then
            Call ListBox5_DoubleClick(sender, e)

        End If

        ' Escape only hides the list and leaves TextBox9 as it is.
        If e.KeyChar = ChrW(Keys.Escape) Then
            ListBox5.Visible = False

        End If
    End Sub
    ''' <summary>
    ''' Scans every treetable row for an account with the same anumber or the same trimmed aname.
    ''' Each hit shows a message naming that row's acom and sets nu or na to 1. The method only ever
    ''' sets these flags to 1, so callers reset them before calling it.
    ''' </summary>
    Public Sub namenum1(ByVal anumber As String, ByVal aname As String)
        Try


            Dim query3 As String
            Dim data_set4 As New DataSet
            query3 = "select * from treetable"
            Dim data_adapter4 As New SqlDataAdapter(query3, CSUD)
            data_set4 = New DataSet()
            data_adapter4.Fill(data_set4)
            kk3 = data_set4.Tables(0).Rows.Count - 1
            Dim data_row3 As DataRow

            For kk = 0 To kk3
                data_row3 = data_set4.Tables(0).Rows(kk)
                If data_row3("anumber") = anumber Then
                    MsgBox("الرجاء التأكد من الرقم لأنه مستخدم في الحساب " & data_row3("acom"), vbMsgBoxRight + vbInformation, "تنبيه")
                    nu = 1
                End If

                ' ToString turns a DBNull name into "", so an empty aname matches such rows. aname
                ' itself is not trimmed here, so " x" does not match "x".
                If data_row3("aname").ToString.Trim = aname Then
                    MsgBox("الرجاء التأكد من الاسم لأنه مستخدم في الحساب " & data_row3("acom"), vbInformation + vbMsgBoxRight, "تنبيه")
                    na = 1
                End If
            Next
        Catch ex As Exception
            MsgBox(ex.Message, 48, "DorroRio - A2271")
        End Try
    End Sub
    ''' <summary>
    ''' Returns "y" when a treetable1 row with a different serial already has the name t1, and "n"
    ''' otherwise. The row being edited (serial t2) is excluded. For example, with t1 "Bolt" and t2
    ''' 7, a row with serial 7 gives "n", while a row with serial 9 gives "y". On error it shows a
    ''' message and returns Nothing.
    ''' </summary>
    Public Function chhek_m(ByVal t1 As String, ByVal t2 As Integer)
        Dim chk7 As String
        Try


            query3 = "select * from treetable1 where mname = @t1 and serial <> '" & CStr(t2) & "'"
            data_adapter3 = New SqlClient.SqlDataAdapter(query3, CSUD)
            data_adapter3.SelectCommand.Parameters.AddWithValue("@t1", If(t1, ""))
            data_set3 = New DataSet()
            data_adapter3.Fill(data_set3)
            kk3 = data_set3.Tables(0).Rows.Count - 1
            If kk3 >= 0 Then
                chk7 = "y"
                Return chk7
            Else
                chk7 = "n"
                Return chk7
            End If
        Catch ex As Exception
            MsgBox(ex.Message, 48, "DorroRio - A3056")
        End Try
    End Function

    ''' <summary>
    ''' Checks whether code t1 is already in use across mnumber, trem10 and trem11. ut4 1, 2 or 3
    ''' names the column the code is meant for, and in mode "u" the record with serial serr may keep
    ''' its own value there. The result is "y" when the code is used and "n" otherwise. Any other
    ''' ut4 or t3 value, or an error, returns Nothing.
    ''' </summary>
    Function ch_bar_code(ByVal t1 As String, ByVal serr As Integer, ByVal t3 As String, ByVal ut4 As String)
        Try


            ' Option Strict Off lets the string ut4 compare with the numbers 1, 2 and 3, so "1"
            ' matches here.
            If ut4 = 1 Then
                strSQL191 = "select * from treetable1 where mnumber = @t1 "
                data_adapter191 = New SqlClient.SqlDataAdapter(strSQL191, CSUD)
                data_adapter191.SelectCommand.Parameters.AddWithValue("@t1", If(t1, ""))
                data_set191 = New DataSet
                data_adapter191.Fill(data_set191)
                kk191 = data_set191.Tables(0).Rows.Count - 1
                ' In mode "s", any row with the code in its own column, or any row with it in the
                ' other two columns, makes the code taken.
                If t3 = "s" Then
                    If kk191 >= 0 Then
                        ch_bar_code = "y"
                        Exit Function
                    Else
                        strSQL191 = "select * from treetable1 where trem10 = @t1 or trem11 = @t1 "
                        data_adapter191 = New SqlClient.SqlDataAdapter(strSQL191, CSUD)
                        data_adapter191.SelectCommand.Parameters.AddWithValue("@t1", If(t1, ""))
                        data_set191 = New DataSet
                        data_adapter191.Fill(data_set191)
                        kk191 = data_set191.Tables(0).Rows.Count - 1
                        If kk191 >= 0 Then
                            ch_bar_code = "y"
                            Exit Function
                        Else
                            ch_bar_code = "n"
                            Exit Function
                        End If
                    End If
                ElseIf t3 = "u" Then
                    If kk191 >= 0 Then
                        ' Several rows holding the code mean it is taken; a single row's serial
                        ' is compared.
                        data_row191 = data_set191.Tables(0).Rows(kk191)
                        serial_kk191 = data_row191("serial")
                        ' Exactly one own-column row that is the edited record itself does not
                        ' count. The search then moves to the other two columns, which do not
                        ' exclude serr, so the record's own other code fields count there.
                        If kk191 = 0 AndAlso serial_kk191 = serr Then
                            strSQL191 = "select * from treetable1 where trem10 = @t1 or trem11 = @t1 "
                            data_adapter191 = New SqlClient.SqlDataAdapter(strSQL191, CSUD)
                            data_adapter191.SelectCommand.Parameters.AddWithValue("@t1", If(t1, ""))
                            data_set191 = New DataSet
                            data_adapter191.Fill(data_set191)
                            kk191 = data_set191.Tables(0).Rows.Count - 1
                            If kk191 >= 0 Then
                                ch_bar_code = "y"
                                Exit Function
                            Else
                                ch_bar_code = "n"
                                Exit Function
                            End If
                        Else
                            ch_bar_code = "y"
                            Exit Function
                        End If

                    Else
                        ' With no own-column row, mode "u" falls back to the same check of the
                        ' other two columns as mode "s".
                        strSQL191 = "select * from treetable1 where trem10 = @t1 or trem11 = @t1 "
                        data_adapter191 = New SqlClient.SqlDataAdapter(strSQL191, CSUD)
                        data_adapter191.SelectCommand.Parameters.AddWithValue("@t1", If(t1, ""))
                        data_set191 = New DataSet
                        data_adapter191.Fill(data_set191)
                        kk191 = data_set191.Tables(0).Rows.Count - 1
                        If kk191 >= 0 Then
                            ch_bar_code = "y"
                            Exit Function
                        Else
                            ch_bar_code = "n"
                            Exit Function
                        End If
                    End If
                End If
            ElseIf ut4 = 2 Then
                '**************22222222222222222222222********************




                strSQL191 = "select * from treetable1 where trem10 = @t1 "
                ' For ut4 = 2 the own column is trem10 and the others are mnumber and trem11. For
                ' example, with t3 "u", serr 15 and one trem10 row with serial 15, the result is
                ' "n" unless mnumber or trem11 holds the code.
                data_adapter191 = New SqlClient.SqlDataAdapter(strSQL191, CSUD)
                data_adapter191.SelectCommand.Parameters.AddWithValue("@t1", If(t1, ""))
                data_set191 = New DataSet
                data_adapter191.Fill(data_set191)
                kk191 = data_set191.Tables(0).Rows.Count - 1
                If t3 = "s" Then
                    If kk191 >= 0 Then
                        ch_bar_code = "y"
                        Exit Function
                    Else
                        strSQL191 = "select * from treetable1 where mnumber = @t1 or trem11 = @t1 "
                        data_adapter191 = New SqlClient.SqlDataAdapter(strSQL191, CSUD)
                        data_adapter191.SelectCommand.Parameters.AddWithValue("@t1", If(t1, ""))
                        data_set191 = New DataSet
                        data_adapter191.Fill(data_set191)
                        kk191 = data_set191.Tables(0).Rows.Count - 1
                        If kk191 >= 0 Then
                            ch_bar_code = "y"
                            Exit Function
                        Else
                            ch_bar_code = "n"
                            Exit Function
                        End If
                    End If
                ElseIf t3 = "u" Then
                    If kk191 >= 0 Then
                        data_row191 = data_set191.Tables(0).Rows(kk191)
                        serial_kk191 = data_row191("serial")
                        If kk191 = 0 AndAlso serial_kk191 = serr Then
                            strSQL191 = "select * from treetable1 where mnumber = @t1 or trem11 = @t1 "
                            data_adapter191 = New SqlClient.SqlDataAdapter(strSQL191, CSUD)
                            data_adapter191.SelectCommand.Parameters.AddWithValue("@t1", If(t1, ""))
                            data_set191 = New DataSet
                            data_adapter191.Fill(data_set191)
                            kk191 = data_set191.Tables(0).Rows.Count - 1
                            If kk191 >= 0 Then
                                ch_bar_code = "y"
                                Exit Function
                            Else
                                ch_bar_code = "n"
                                Exit Function
                            End If
                        Else
                            ch_bar_code = "y"
                            Exit Function
                        End If

                    Else
                        strSQL191 = "select * from treetable1 where mnumber = @t1 or trem11 = @t1 "
                        data_adapter191 = New SqlClient.SqlDataAdapter(strSQL191, CSUD)
                        data_adapter191.SelectCommand.Parameters.AddWithValue("@t1", If(t1, ""))
                        data_set191 = New DataSet
                        data_adapter191.Fill(data_set191)
                        kk191 = data_set191.Tables(0).Rows.Count - 1
                        If kk191 >= 0 Then
                            ch_bar_code = "y"
                            Exit Function
                        Else
                            ch_bar_code = "n"
                            Exit Function
                        End If
                    End If
                End If
            ElseIf ut4 = 3 Then
                '*************3333333333333333333333333********************
                strSQL191 = "select * from treetable1 where trem11 = @t1 "
                ' For ut4 = 3 the own column is trem11 and the others are mnumber and trem10,
                ' following the same rules as above.
                data_adapter191 = New SqlClient.SqlDataAdapter(strSQL191, CSUD)
                data_adapter191.SelectCommand.Parameters.AddWithValue("@t1", If(t1, ""))
                data_set191 = New DataSet
                data_adapter191.Fill(data_set191)
                kk191 = data_set191.Tables(0).Rows.Count - 1
                If t3 = "s" Then
                    If kk191 >= 0 Then
                        ch_bar_code = "y"
                        Exit Function
                    Else
                        strSQL191 = "select * from treetable1 where mnumber = @t1 or trem10 = @t1 "
                        data_adapter191 = New SqlClient.SqlDataAdapter(strSQL191, CSUD)
                        data_adapter191.SelectCommand.Parameters.AddWithValue("@t1", If(t1, ""))
                        data_set191 = New DataSet
                        data_adapter191.Fill(data_set191)
                        kk191 = data_set191.Tables(0).Rows.Count - 1
                        If kk191 >= 0 Then
                            ch_bar_code = "y"
                            Exit Function
                        Else
                            ch_bar_code = "n"
                            Exit Function
                        End If
                    End If
                ElseIf t3 = "u" Then
                    If kk191 >= 0 Then
                        data_row191 = data_set191.Tables(0).Rows(kk191)
                        serial_kk191 = data_row191("serial")
                        If kk191 = 0 AndAlso serial_kk191 = serr Then
                            strSQL191 = "select * from treetable1 where mnumber = @t1 or trem10 = @t1 "
                            data_adapter191 = New SqlClient.SqlDataAdapter(strSQL191, CSUD)
                            data_adapter191.SelectCommand.Parameters.AddWithValue("@t1", If(t1, ""))
                            data_set191 = New DataSet
                            data_adapter191.Fill(data_set191)
                            kk191 = data_set191.Tables(0).Rows.Count - 1
                            If kk191 >= 0 Then
                                ch_bar_code = "y"
                                Exit Function
                            Else
                                ch_bar_code = "n"
                                Exit Function
                            End If
                        Else
                            ch_bar_code = "y"
                            Exit Function
                        End If

                    Else
                        strSQL191 = "select * from treetable1 where mnumber = @t1 or trem10 = @t1 "
                        data_adapter191 = New SqlClient.SqlDataAdapter(strSQL191, CSUD)
                        data_adapter191.SelectCommand.Parameters.AddWithValue("@t1", If(t1, ""))
                        data_set191 = New DataSet
                        data_adapter191.Fill(data_set191)
                        kk191 = data_set191.Tables(0).Rows.Count - 1
                        If kk191 >= 0 Then
                            ch_bar_code = "y"
                            Exit Function
                        Else
                            ch_bar_code = "n"
                            Exit Function
                        End If
                    End If
                End If
            End If
        Catch ex As Exception
            ' After an error the function shows a message and returns Nothing, which is neither
            ' "y" nor "n".
            MsgBox(ex.Message, 48, "DorroRio - A3055")
        End Try
    End Function

End Class
