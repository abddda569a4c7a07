' Maintains a currency table from one form: a list view shows every row, selecting a row loads it
' into the text boxes, and toolbar buttons clear, save, delete or close. The field old_na sets the
' mode: empty means the next save inserts a new row, while a name loaded from the list means the
' save updates that row, found by the serial kept in Label4. Saving and deleting both re-check the
' database by name first. Updating the currency whose csymbol is 1 also copies its names into the
' basics and basics1 tables. Most helpers open their own connection from CSUD and close it in
' Finally, while several others reuse whatever connection the field oCmd last held.
Imports System.Data.SqlClient

Imports System.Security.Cryptography
Imports System.Data.OleDb
Public Class Form52
    ''' <summary>
    ''' Colour table handed to the toolbar renderer when the form loads.
    ''' </summary>
    Dim mnuColoring As New MenuColoring
    ''' <summary>
    ''' Adapters, data sets and rows are shared by all methods and replaced on every query, so no
    ''' result survives from one call to the next.
    ''' </summary>
    Dim data_adapter As SqlDataAdapter
    Dim data_adapter2 As SqlDataAdapter
    Dim data_set As New DataSet
    Dim data_set2 As New DataSet
    Dim data_table As DataTable
    Dim Item As New ListViewItem
    Dim data_row As DataRow
    Dim data_row2 As DataRow

    Dim strSQL As String
    Dim strSQL2 As String
    Dim chek As String
    Dim strSQL3 As String
    Dim oCmd As SqlCommand
    Dim kk As Integer
    Dim kk2 As Integer
    Dim i As Integer
    Dim ccnumber As Integer
    Dim cindex As Integer
    Dim action_kind As Integer
    Dim iu, ie As Integer
    Dim sn_0 As Integer
    ''' <summary>
    ''' Name of the currency loaded from the list for editing. An empty string marks new-record
    ''' mode, and updatee finds the row by this name rather than by the edited one.
    ''' </summary>
    Dim old_na As String
    Dim serw, csy As String
    Dim serw2 As String
    Dim serer As Integer


    Private Sub Form52_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try

            ToolStrip1.Renderer = New ToolStripProfessionalRenderer(mnuColoring)

            ' Reuses the New button handler, so the form opens in new-record mode with the list
            ' filled.
            ToolStripButton1_Click(sender, e)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2114")
        End Try
    End Sub

    ''' <summary>
    ''' Deletes every row of the given table whose cname matches t1, sending Nothing as an empty
    ''' string. Errors are shown and swallowed, so callers cannot tell failure from success.
    ''' </summary>
    Sub delet_record(ByVal table_name As String, ByVal t1 As String)
        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSUD)
        Dim strSQL As String = "delete from " & table_name & " where cname = @t1"
        Dim ss As New SqlCommand(strSQL, oCmd.Connection)
        ss.Parameters.AddWithValue("@t1", If(t1, ""))
        Try
            oCmd.Connection.Open()
            ss.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2123")
        Finally
            oCmd.Connection.Close()
        End Try

    End Sub
    ''' <summary>
    ''' Inserts one row by position, so the nine values must follow the table's column order and the
    ''' table must take nine values. It returns False after showing the error, which lets Savee and
    ''' the save button stop before the success message.
    ''' </summary>
    Function insert_record(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String, ByVal t5 As String, ByVal t6 As String, ByVal t7 As String, ByVal t8 As String, ByVal t9 As String) As Boolean
        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSUD)
        Dim strSQL As String = "insert into " & table_name & " values (@t1,@t2,@t3,@t4,@t5,@t6,@t7,@t8,@t9)"
        Dim ss As New SqlCommand(strSQL, oCmd.Connection)
        Dim vals() As String = {t1, t2, t3, t4, t5, t6, t7, t8, t9}
        For n As Integer = 0 To vals.Length - 1
            ss.Parameters.AddWithValue("@t" & CStr(n + 1), If(vals(n), ""))
        Next
        Try
            oCmd.Connection.Open()
            ss.ExecuteNonQuery()
            Return True
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2124")
            Return False
        Finally
            oCmd.Connection.Close()
        End Try

    End Function

    Sub insert_record1(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String, ByVal t5 As String, ByVal t6 As String, ByVal t22 As Integer, ByVal t7 As String, t8 As Integer, ByVal t9 As String, ByVal t10 As String, ByVal t11 As String, ByVal t12 As String, ByVal t13 As String, ByVal t14 As String, ByVal t15 As String, ByVal t16 As String, ByVal t17 As String, ByVal t18 As String, ByVal t19 As String, ByVal t20 As String, ByVal t21 As String, ByVal t23 As Integer, ByVal t24 As Integer)
        Dim oCmd0 As New SqlCommand("", oCmd.Connection)
        Try

            oCmd.Connection.Open()
            Dim vals() As String = {t1, t2, t3, t4, t5, t6, CStr(t22), t7, CStr(t8), t9, t10, t11, t12, t13, t14, t15, t16, t17, t18, t19, t20, t21, CStr(t23), CStr(t24)}
            Dim names(vals.Length - 1) As String
            For n As Integer = 0 To vals.Length - 1
                names(n) = "@p" & CStr(n + 1)
                oCmd0.Parameters.AddWithValue(names(n), If(vals(n), ""))
            Next
            oCmd0.CommandText = "insert into " & table_name & " values ( " & String.Join(",", names) & ")"
            oCmd0.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Drarador 05")
            oCmd.Connection.Close()
        End Try
        oCmd.Connection.Close()

    End Sub
    ''' <summary>
    ''' Drops the named table over oCmd's current connection. Open sits outside the Try, so a
    ''' failure to open reaches the caller unhandled.
    ''' </summary>
    Sub delet_table(ByVal table_name As String)
        Dim oCmd0 As New SqlCommand("", oCmd.Connection)
        oCmd.Connection.Open()
        Try
            oCmd0.CommandText = "drop table " & table_name

            oCmd0.ExecuteNonQuery()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Drarador 05")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Creates a table with an identity serial primary key starting at 1 and thirteen further
    ''' columns, of which acount, declaration, dedate and bkind are not null. Like delet_table, it
    ''' needs oCmd to hold a connection already.
    ''' </summary>
    Sub insert_table2(ByVal table_name As String)
        Dim oCmd0 As New SqlCommand("", oCmd.Connection)
        oCmd.Connection.Open()
        Try
            oCmd0.CommandText = "create table " & table_name & "(serial int not null Identity (1,1) primary key,debt varchar (50),credit varchar (50),acount varchar (200) not null,declaration varchar (350) not null,dedate varchar (20) not null,bnumber varchar (50),bkind varchar (50) not null,bnote varchar (350),carde varchar(MAX), orderz int,amo varchar (50), amla  varchar (50), price  varchar (50) )"
            oCmd0.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Drarador 05")
        End Try
        oCmd.Connection.Close()
    End Sub


    Private Sub MenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub MenuItem3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub MenuItem4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub MenuItem5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub Label10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    ''' <summary>
    ''' Renames through sp_rename with both names passed as parameters, over oCmd's current
    ''' connection.
    ''' </summary>
    Sub rename_table1(ByVal old_table_name As String, ByVal new_table_name As String)
        Dim oCmd0 As New SqlCommand("", oCmd.Connection)
        oCmd.Connection.Open()
        Try
            oCmd0.CommandText = "exec sp_rename @old_name, @new_name"
            oCmd0.Parameters.AddWithValue("@old_name", If(old_table_name, ""))
            oCmd0.Parameters.AddWithValue("@new_name", If(new_table_name, ""))
            oCmd0.ExecuteNonQuery()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation)
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub


    ''' <summary>
    ''' Sets cchek on the row with the given serial. Both values are integers, so the built text
    ''' holds only digits and signs. It uses oCmd's current connection.
    ''' </summary>
    Sub update_record(ByVal table_name As String, ByVal t1 As Integer, ByVal t2 As Integer)
        Dim strSQL As String = "update " & table_name & " set  cchek = '" & CStr(t1) & "' where serial = " & CStr(t2)
        Dim ss As New SqlCommand(strSQL, oCmd.Connection)
        Try
            oCmd.Connection.Open()
            ss.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Drarador 05")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Returns to new-record mode: it clears the fields and defaults the rate to 1 so the save
    ''' check passes when only a name is typed. Delete stays disabled until a row is selected,
    ''' old_na is cleared and the list is reloaded.
    ''' </summary>
    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        Try
            TextBox1.Text = ""
            TextBox2.Text = "1"
            TextBox3.Text = ""
            TextBox4.Text = ""
            TextBox5.Text = ""
            TextBox1.Focus()
            ToolStripButton3.Enabled = False
            old_na = ""
            lod_v()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation, "DorroRio - A2115")

        End Try

    End Sub
    Private Sub ToolStripButton5_Click(sender As Object, e As EventArgs) Handles ToolStripButton5.Click
        Me.Close()
    End Sub

    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        Try

            ' Both name fields blank means there is nothing to save, so it returns without any
            ' message.
            If TextBox3.Text.Trim = "" And TextBox1.Text.Trim = "" Then
                Exit Sub
            End If
            ' The second name defaults to the first. For example, typing "Dollar" with TextBox3
            ' blank saves "Dollar" in both.
            If TextBox3.Text.Trim = "" Then
                TextBox3.Text = TextBox1.Text.Trim
            End If

            If TextBox1.Text = "" Then
                MsgBox("يرجى ادخال اسم عملة", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxSetForeground, "Warning")
                TextBox1.Select()
                TextBox1.Focus()
                TextBox1.SelectAll()
                Exit Sub
            End If
            ' Val reads the leading number, so "abc" gives 0 and is refused, "0" is refused and
            ' "3.75" passes.
            If Val(TextBox2.Text.Trim) <= 0 Or TextBox2.Text.Trim = "" Then
                MsgBox("يرجى ادخال سعر تعادل", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxSetForeground, "Warning")
                TextBox2.Select()
                TextBox2.Focus()
                TextBox2.SelectAll()
                Exit Sub
            End If
            Dim fnane As String = TextBox1.Text.Trim

            ' In new mode, any existing row with this name blocks the insert.
            If old_na = "" Then
                strSQL2 = "select * from currency where cname = @cname "
                data_adapter2 = New SqlDataAdapter(strSQL2, CSUD)
                data_adapter2.SelectCommand.Parameters.AddWithValue("@cname", fnane)
                data_set2 = New DataSet
                data_adapter2.Fill(data_set2)

                kk2 = data_set2.Tables(0).Rows.Count - 1
                If kk2 >= 0 Then
                    MsgBox("اسم العملة مستخدم يرجى التأكد من الاسم", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxSetForeground, "Information")
                    TextBox1.Select()
                    TextBox1.Focus()
                    TextBox1.SelectAll()
                    Exit Sub
                End If
                If Not Savee() Then Exit Sub
                ' After a successful insert the form is reset here, and the success message and
                ' another reload follow below.
                ToolStripButton1_Click(sender, e)
            Else
                ' In edit mode the name may belong to the row being edited, so only a row with a
                ' different serial counts as a clash. Editing serial 3 and keeping its name finds
                ' serial 3 and goes on, while renaming it to the name held by serial 5 is refused.
                strSQL2 = "select * from currency where cname = @cname "
                data_adapter2 = New SqlDataAdapter(strSQL2, CSUD)
                data_adapter2.SelectCommand.Parameters.AddWithValue("@cname", fnane)
                data_set2 = New DataSet
                data_adapter2.Fill(data_set2)

                kk2 = data_set2.Tables(0).Rows.Count - 1
                If kk2 >= 0 Then
                    ' If several rows share the name, only the last one returned is compared.
                    data_row2 = data_set2.Tables(0).Rows(kk2)
                    serer = CInt(data_row2.Item("serial"))
                    If serer <> Val(Label4.Text) Then
                        MsgBox("اسم العملة موجود يرجى التأكد من الاسم", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxSetForeground, "Information")
                        TextBox1.Select()
                        TextBox1.Focus()
                        TextBox1.SelectAll()
                        Exit Sub
                    End If
                Else
                    ' The new name is not in the table, so the serial that the selection handler
                    ' put in Label4 picks the row to update.
                    serer = CInt(Val(Label4.Text))
                End If

                If Not updatee(serer) Then Exit Sub
            End If

            MsgBox("تمت عملية الحفظ بنجاح", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
            lod_v()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation, "DorroRio - A2117")
        End Try

    End Sub
    ''' <summary>
    ''' Writes the form values in column order, with "0" second, three empty strings in positions
    ''' five to seven, and TextBox5 then TextBox4 last. insert_record handles its own database
    ''' errors, so a False result normally comes from there.
    ''' </summary>
    Function Savee() As Boolean
        Try

            Return insert_record("currency", TextBox1.Text.Trim, "0", TextBox2.Text.Trim, TextBox3.Text.Trim, "", "", "", TextBox5.Text.Trim, TextBox4.Text.Trim)

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation, "DorroRio - A2118")
            Return False
        End Try

    End Function

    ''' <summary>
    ''' Rebuilds the list ordered by csymbol with columns cname, unite and cnumber. The selection
    ''' handler reads them back in that order into TextBox1, TextBox3 and TextBox2.
    ''' </summary>
    Sub lod_v()
        Try
            ListView1.Items.Clear()

            strSQL = "select * from currency order by csymbol"

            data_adapter = New SqlDataAdapter(strSQL, CSUD)
            data_set = New DataSet
            data_adapter.Fill(data_set)
            kk = data_set.Tables(0).Rows.Count - 1
            For ie = 0 To kk
                data_row = data_set.Tables(0).Rows(ie)
                Item = ListView1.Items.Add(data_row.Item("cname"))
                Item.SubItems.Add(data_row.Item("unite"))
                Item.SubItems.Add(data_row.Item("cnumber"))
            Next
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation, "DorroRio - A2125")
        End Try
    End Sub

    ''' <summary>
    ''' Looks the row up by old_na, the name before editing, so a rename still finds it. Only
    ''' exactly one match leads to an update. Zero or several rows skip every write and still return
    ''' True.
    ''' </summary>
    Function updatee(ByVal t1 As Integer) As Boolean
        Try

            strSQL = "select * from currency where cname = @cname"
            data_adapter = New SqlDataAdapter(strSQL, CSUD)
            data_adapter.SelectCommand.Parameters.AddWithValue("@cname", If(old_na, ""))
            data_set = New DataSet
            data_adapter.Fill(data_set)
            kk = data_set.Tables(0).Rows.Count - 1
            If kk = 0 Then
                data_row = data_set.Tables(0).Rows(kk)
                csy = CStr(data_row.Item("csymbol"))

                ' csymbol 1 marks the currency that the delete button refuses to remove. For it,
                ' the name, TextBox3 and TextBox5 also go to basics and basics1 and to the
                ' matching variables, before the currency row itself. A non-numeric csymbol makes
                ' CDbl throw, which ends in the Catch and returns False.
                If CDbl(csy) = 1 Then
                    update_record12("basics", "bas42", TextBox1.Text.Trim)
                    bas42 = TextBox1.Text.Trim
                    update_record12("basics1", "bas376", TextBox3.Text.Trim)
                    bas376 = TextBox3.Text.Trim
                    update_record12("basics1", "bas511", TextBox5.Text.Trim)
                    bas511 = TextBox5.Text.Trim
                End If
                Return update_record1("currency", TextBox1.Text.Trim, TextBox2.Text.Trim, TextBox3.Text.Trim, CStr(t1), TextBox5.Text.Trim, TextBox4.Text.Trim)
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation, "DorroRio - A2121")
            Return False
        End Try
        Return True
    End Function

    Function update_record1(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String, ByVal t5 As String, ByVal t6 As String) As Boolean
        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSUD)
        Dim strSQL As String = "update " & table_name & " set  cname = @t1,cnumber = @t2,unite = @t3,curr1 = @t5,curr2 = @t6 where serial = @t4"
        Dim ss As New SqlCommand(strSQL, oCmd.Connection)
        ss.Parameters.AddWithValue("@t1", If(t1, ""))
        ss.Parameters.AddWithValue("@t2", If(t2, ""))
        ss.Parameters.AddWithValue("@t3", If(t3, ""))
        ss.Parameters.AddWithValue("@t5", If(t5, ""))
        ss.Parameters.AddWithValue("@t6", If(t6, ""))
        ss.Parameters.AddWithValue("@t4", If(t4, ""))
        Try
            oCmd.Connection.Open()
            ss.ExecuteNonQuery()
            Return True
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2120")
            Return False
        Finally
            oCmd.Connection.Close()
        End Try
    End Function
    ''' <summary>
    ''' Sets bas42 on the single row whose serial is t2, passing the serial as text.
    ''' </summary>
    Sub update_record11(ByVal table_name As String, ByVal t1 As String, ByVal t2 As Integer)
        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSUD)
        Dim strSQL As String = "update " & table_name & " set  bas42 = @t1 where serial = @t2"
        Dim ss As New SqlCommand(strSQL, oCmd.Connection)
        ss.Parameters.AddWithValue("@t1", If(t1, ""))
        ss.Parameters.AddWithValue("@t2", CStr(t2))
        Try
            oCmd.Connection.Open()
            ss.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2351")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Sets column t1 to t2 on every row of the table, because the statement has no where clause.
    ''' The column name is placed in the text, and only the value is a parameter.
    ''' </summary>
    Sub update_record12(table_name As String, t1 As String, t2 As String)
        Try
            oCmd = New SqlCommand
            oCmd.Connection = New SqlConnection(CSUD)
            Dim strSQL As String = "update " & table_name & " set " & t1 & " = @t2"

            Dim ss As New SqlCommand(strSQL, oCmd.Connection)
            ss.Parameters.AddWithValue("@t2", If(t2, ""))
            oCmd.Connection.Open()
            ss.ExecuteNonQuery()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation, "DorroRio - A2351")

        Finally
            oCmd.Connection.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Also fires when the selection is cleared. Then fanme stays Nothing, TextBox1 goes empty and
    ''' old_na becomes Nothing, which VB compares equal to "", so the next save inserts.
    ''' </summary>
    Private Sub ListView1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListView1.SelectedIndexChanged
        Try
            ToolStripButton3.Enabled = True
            Dim fanme As String

            ' If several rows are selected, the last one's values remain in the boxes.
            For Each Item As ListViewItem In ListView1.SelectedItems
                fanme = Item.SubItems(0).Text.Trim
                TextBox3.Text = Item.SubItems(1).Text.Trim
                TextBox2.Text = Item.SubItems(2).Text.Trim
            Next

            TextBox1.Text = fanme
            old_na = fanme
            strSQL2 = "select * from currency where cname = @cname "
            data_adapter2 = New SqlDataAdapter(strSQL2, CSUD)
            data_adapter2.SelectCommand.Parameters.AddWithValue("@cname", If(old_na, ""))
            data_set2 = New DataSet
            data_adapter2.Fill(data_set2)

            kk2 = data_set2.Tables(0).Rows.Count - 1
            If kk2 >= 0 Then
                data_row2 = data_set2.Tables(0).Rows(kk2)
                ' This serial is what the save handler's edit path compares against and updates.
                Label4.Text = CStr(data_row2.Item("serial"))
                ' When no subunit names are stored, four known currency names get default subunit
                ' names; the Saudi riyal, for example, gets halala. Other currencies keep whatever
                ' the boxes held.
                If data_row2.Item("curr1") = "" Then
                    If old_na = "ريال سعودي" Then
                        TextBox5.Text = "هللة"
                        TextBox4.Text = "HALALA"
                    ElseIf old_na = "ليرة سورية" Then
                        TextBox5.Text = "قرش"
                        TextBox4.Text = "Qirsh"
                    ElseIf old_na = "جنيه مصري" Then
                        TextBox5.Text = "قرش"
                        TextBox4.Text = "Qirsh"
                    ElseIf old_na = "درهم اماراتي" Then
                        TextBox5.Text = "فلس"
                        TextBox4.Text = "Fils"
                    End If
                Else


                    TextBox5.Text = CStr(data_row2.Item("curr1"))
                    TextBox4.Text = CStr(data_row2.Item("curr2"))
                End If

            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation, "DorroRio - A2119")
        End Try
    End Sub

    Private Sub ToolStripButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton3.Click
        Try
            Dim aa As String
            strSQL = "select * from currency where cname = @cname"
            data_adapter = New SqlDataAdapter(strSQL, CSUD)
            data_adapter.SelectCommand.Parameters.AddWithValue("@cname", TextBox1.Text.Trim)
            data_set = New DataSet
            data_adapter.Fill(data_set)
            kk = data_set.Tables(0).Rows.Count - 1

            ' Goes on only if exactly one row has the typed name. Otherwise it returns silently.
            If kk = 0 Then
                data_row = data_set.Tables(0).Rows(kk)
                aa = CStr(data_row.Item("csymbol"))
            Else
                Exit Sub
            End If
            ' The currency with csymbol 1 is the default and cannot be deleted.
            If CDbl(aa) = 1 Then
                MsgBox("لايمكن حذف العملة الافتراضية للملف ", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxSetForeground, "Information")
                Exit Sub
            End If
            Dim rs As DialogResult
            rs = MessageBox.Show("هل تريد حذف العملة بالتأكيد", "تنبيه", MessageBoxButtons.YesNo)
            If rs <> DialogResult.Yes Then Exit Sub
            delet_record("currency", TextBox1.Text)
            ' After deleting, it resets to new-record mode and reloads the list.
            ToolStripButton1_Click(sender, e)

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation, "DorroRio - A2122")

        End Try

    End Sub

End Class
