' Runs a database-maintenance form that restores, backs up and drops SQL Server databases, each
' listed by name in a data_base table reached through CSDD. Restore and drop run through the CSMD
' connection, and a backup runs through CSUD after it is rebuilt for the chosen catalog. Dropping
' and backing up are allowed only after the typed user name and password match a row of that
' database's own user_gaid table. Success paths call lod_dw to reload the list. The rest of the
' form handles currency-name syncing, tab and browser navigation, language switching with restart,
' and tahhf1, which rewrites instalment fields on every contract row.
Imports System.Data.SqlClient

Partial Public Class Form132
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' These browser tabs and their address boxes are driven by the SuperTabItem click handlers
    ''' further down.
    ''' </summary>
    Private WithEvents SuperTabControlPanel3 As DevComponents.DotNetBar.SuperTabControlPanel
    Private WithEvents bAddress As DevComponents.DotNetBar.ComboBoxItem
    Private WithEvents axWebBrowser1 As AxSHDocVw.AxWebBrowser
    Private WithEvents AxWebBrowser2 As AxSHDocVw.AxWebBrowser
    Private WithEvents ComboBoxItem3 As DevComponents.DotNetBar.ComboBoxItem
    Private WithEvents AxWebBrowser3 As AxSHDocVw.AxWebBrowser
    Private WithEvents ComboBoxItem2 As DevComponents.DotNetBar.ComboBoxItem

    Private Sub buttonX11_Click(sender As Object, e As EventArgs) Handles buttonX11.Click
        Try
            Dim t As Integer
            Dim ds As New DataSet
            ' Both the selected backup file label and the new database name are required, or
            ' nothing happens.
            If Label28.Text = "" Or TextBoxX1.Text = "" Then Exit Sub
            ' restore_data rethrows, so a failed restore jumps straight to the message below and
            ' no data_base row is added.
            restore_data(TextBoxX1.Text.Trim, OpenFileDialog1.FileName)
            Dim tbl_1 = TextBoxX1.Text.Trim
            strSQL5 = "select * from data_base where dname = @dname"
            Dim DA As New SqlDataAdapter(strSQL5, CSDD)
            DA.SelectCommand.Parameters.AddWithValue("@dname", tbl_1)
            ds = New DataSet
            DA.Fill(ds)
            ' t starts at 0, so an empty result also counts as "not registered". The loop
            ' recompares dname on the client, setting t to 1 on the first exact match.
            For k = 0 To ds.Tables(0).Rows.Count - 1
                If CStr(ds.Tables(0).Rows(k).Item("dname")) = tbl_1 Then
                    t = 1
                    Exit For
                Else
                    t = 0
                End If
            Next
            ' A row is inserted only for a name not already registered, so restoring over an
            ' existing database does not duplicate its entry.
            If t = 0 Then
                insert_record("data_base", TextBoxX1.Text.Trim, "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "")
            End If

            GroupPanel1.Visible = False

            lod_dw()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A3087")
        End Try
    End Sub
    ''' <summary>
    ''' Restores the backup file new_name over database data_name ("with replace"), over its own
    ''' CSMD connection. CommandTimeout is 1000 seconds for long restores. Errors are rethrown for
    ''' the caller to report, and Finally closes the connection either way.
    ''' </summary>
    Public Sub restore_data(ByVal data_name As String, ByVal new_name As String)
        Try
            oCmd = New SqlCommand()
            oCmd.Connection = New SqlConnection(CSMD)
            Dim cmd As SqlCommand = New SqlCommand("", oCmd.Connection)
            oCmd.Connection.Open()

            cmd.CommandText = "RESTORE DATABASE @data_name from disk = @new_name with replace "
            cmd.Parameters.AddWithValue("@data_name", If(data_name, ""))
            cmd.Parameters.AddWithValue("@new_name", If(new_name, ""))
            cmd.CommandTimeout = 1000
            cmd.ExecuteNonQuery()
        Catch ex As Exception
            Throw
        Finally
            If oCmd IsNot Nothing AndAlso oCmd.Connection IsNot Nothing Then oCmd.Connection.Close()
        End Try
    End Sub

    Private Sub ComboBox3_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox3.SelectedIndexChanged
        ' Maps each Arabic currency name to its short code in ComboBox7.
        ' ComboBox7_SelectedIndexChanged holds the reverse table, so both must be edited together
        ' for a pair to round-trip. Unknown text leaves ComboBox7 unchanged.
        If ComboBox3.Text = "ليرة سورية" Then
            ComboBox7.Text = "SP"
        ElseIf ComboBox3.Text = "ليرة لبنانية" Then
            ComboBox7.Text = "LP"
        ElseIf ComboBox3.Text = "درهم اماراتي" Then
            ComboBox7.Text = "AED"
        ElseIf ComboBox3.Text = "ريال سعودي" Then
            ComboBox7.Text = "SR"
        ElseIf ComboBox3.Text = "ريال قطري" Then
            ComboBox7.Text = "QR"
        ElseIf ComboBox3.Text = "دينار كويتي" Then
            ComboBox7.Text = "KD"
        ElseIf ComboBox3.Text = "دينار أردني" Then
            ComboBox7.Text = "JD"
        ElseIf ComboBox3.Text = "دينار ليبي" Then
            ComboBox7.Text = "Libyan dinars"
        ElseIf ComboBox3.Text = "دينار عراقي" Then
            ComboBox7.Text = "Iraqi Dinar"
        ElseIf ComboBox3.Text = "جنيه مصري" Then
            ComboBox7.Text = "LE"
        ElseIf ComboBox3.Text = "دولار" Then
            ComboBox7.Text = "Dollar"
        ElseIf ComboBox3.Text = "يورو" Then
            ComboBox7.Text = "Euro"
        End If
    End Sub

    Private Sub ComboBox7_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox7.SelectedIndexChanged
        If ComboBox7.Text = "SP" Then
            ComboBox3.Text = "ليرة سورية"
        ElseIf ComboBox7.Text = "LP" Then
            ComboBox3.Text = "ليرة لبنانية"
        ElseIf ComboBox7.Text = "AED" Then
            ComboBox3.Text = "درهم اماراتي"
        ElseIf ComboBox7.Text = "SR" Then
            ComboBox3.Text = "ريال سعودي"
        ElseIf ComboBox7.Text = "QR" Then
            ComboBox3.Text = "ريال قطري"
        ElseIf ComboBox7.Text = "KD" Then
            ComboBox3.Text = "دينار كويتي"
        ElseIf ComboBox7.Text = "JD" Then
            ComboBox3.Text = "دينار أردني"
        ElseIf ComboBox7.Text = "Libyan dinars" Then
            ComboBox3.Text = "دينار ليبي"
        ElseIf ComboBox7.Text = "Iraqi Dinar" Then
            ComboBox3.Text = "دينار عراقي"
        ElseIf ComboBox7.Text = "LE" Then
            ComboBox3.Text = "جنيه مصري"
        ElseIf ComboBox7.Text = "Dollar" Then
            ComboBox3.Text = "دولار"
        ElseIf ComboBox7.Text = "Euro" Then
            ComboBox3.Text = "يورو"
        End If
    End Sub

    ''' <summary>
    ''' Shows the restore panel and hides the other panels, so only one operation panel is visible
    ''' at a time.
    ''' </summary>
    Private Sub Label22_Click(sender As Object, e As EventArgs) Handles Label22.Click
        GroupBox4.Visible = False
        Groupbox7.Visible = False
        GroupBox1.Visible = False
        GroupBox2.Visible = False
        GroupPanel1.Visible = True
    End Sub

    Private Sub ButtonX1_Click(sender As Object, e As EventArgs) Handles ButtonX1.Click
        TextBoxX1.Text = ""
        Label28.Text = ""
        GroupPanel1.Visible = False
    End Sub
    ''' <summary>
    ''' Deletes the database in the selected grid row after checking credentials against that
    ''' database's user_gaid table.
    ''' </summary>
    Private Sub ButtonX4_Click(sender As Object, e As EventArgs) Handles ButtonX4.Click
        GroupBox4.Visible = False
        Dim st8 As Integer = DataGridView2.CurrentCell.ColumnIndex
        Dim row03 = DataGridView2.CurrentRow.Index
        Dim a003 As Integer = row03.ToString
        gvisible = 0

        Try
            Me.Cursor = Cursors.WaitCursor
            Dim data_name As String = DataGridView2.Rows(a003).Cells("Column6").Value
            data_base_name = data_name
            oCmd_CSUD = New SqlCommand
            ' CSUD and data_base_name are shared, so later calls that use CSUD now point at the
            ' database being deleted.
            CSUD = BuildUserConnectionString(data_base_name)
            strSQL20 = "select * from user_gaid "
            data_adapter20 = New SqlDataAdapter(strSQL20, CSUD)
            data_set20 = New DataSet
            data_adapter20.Fill(data_set20)
            kk20 = data_set20.Tables(0).Rows.Count - 1
            ' The first row whose uname and upass both equal the trimmed text boxes authorises the
            ' drop. Reaching the last row without a match shows the refusal and exits, skipping
            ' the reload and the clearing below. An empty table gives kk20 = -1, so the loop never
            ' runs and no message appears.
            For i = 0 To kk20
                data_row20 = data_set20.Tables(0).Rows(i)
                Dim t1 As String = data_row20.Item("uname")
                Dim t2 As String = data_row20.Item("upass")
                If t1 = TextBox10.Text.Trim And t2 = TextBox9.Text.Trim Then
                    ' The drop comes before removing the registry row. delet_data3 rethrows, so a
                    ' failed drop leaves the data_base entry in place.
                    delet_data3(data_name)
                    delet_record_D("data_base", data_name)
                    Exit For
                ElseIf i = kk20 Then
                    MsgBox("انت لاتملك صلاحية حذف الملف", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
                    Me.Cursor = Cursors.Default
                    Exit Sub
                End If
            Next i
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1027")
        End Try

        lod_dw()
        Me.Cursor = Cursors.Default

        TextBox10.Text = ""
        TextBox9.Text = ""
    End Sub
    ''' <summary>
    ''' Deletes the rows of table_name whose dname matches t1, through CSDD. The table name is
    ''' concatenated into the SQL, so it must be a known table name. Errors are shown here and not
    ''' rethrown.
    ''' </summary>
    Public Sub delet_record_D(ByVal table_name As String, ByVal t1 As String)
        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSDD)

        Try
            oCmd.Connection.Open()
            Dim strSQL As String = "delete from " & table_name & " where dname = @dname "
            Dim cmd As SqlCommand
            cmd = New SqlCommand(strSQL, oCmd.Connection)
            cmd.Parameters.AddWithValue("@dname", If(t1, ""))
            cmd.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1285")
        Finally
            oCmd.Connection.Close()
        End Try

    End Sub

    ''' <summary>
    ''' Drops database data_name through CSMD. Any failure is shown and then rethrown, so callers
    ''' stop before their next step.
    ''' </summary>
    Public Sub delet_data3(ByVal data_name As String)
        oCmd_del = New SqlCommand
        oCmd_del.Connection = New SqlConnection(CSMD)
        Dim cmd As SqlCommand = New SqlCommand("", oCmd_del.Connection)
        Try
            oCmd_del.Connection.Open()
            cmd.CommandText = 4
            ' Identifiers cannot be parameters, so the name is bracket-quoted and any ] is
            ' doubled. For example, a]b becomes [a]]b] and stays a single name.
            cmd.CommandText = "DROP DATABASE [" & Replace(data_name, "]", "]]") & "]"
            cmd.CommandTimeout = 100000
            cmd.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1028")
            Throw
        Finally
            oCmd_del.Connection.Close()
        End Try
    End Sub
    Private Sub ButtonX2_Click(sender As Object, e As EventArgs) Handles ButtonX2.Click
        GroupBox4.Visible = False
        TextBox10.Text = ""
        TextBox9.Text = ""
    End Sub

    Private Sub Label24_Click(sender As Object, e As EventArgs) Handles Label24.Click
        GroupBox1.Visible = False
        GroupPanel1.Visible = False
        GroupBox4.Visible = False
        GroupBox2.Visible = False
        Groupbox7.Visible = True
    End Sub
    ''' <summary>
    ''' Backs up data_name to the file new_name over CSUD, which ButtonX5 sets to the same catalog
    ''' just before calling. Errors are only shown, so the caller continues as if the backup
    ''' succeeded.
    ''' </summary>
    Public Sub backup_data(ByVal data_name As String, ByVal new_name As String)
        oCmd = New SqlCommand()
        oCmd.Connection = New SqlConnection(CSUD)
        Dim cmd As SqlCommand = New SqlCommand("", oCmd.Connection)
        Try
            oCmd.Connection.Open()

            cmd.CommandText = "backup database @data_name to disk = @new_name"
            cmd.Parameters.AddWithValue("@data_name", If(data_name, ""))
            cmd.Parameters.AddWithValue("@new_name", If(new_name, ""))
            cmd.CommandTimeout = 1000
            cmd.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1255")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Backs up the database named in ComboBox1 to a file chosen by the user, after a credential
    ''' check.
    ''' </summary>
    Private Sub ButtonX5_Click(sender As Object, e As EventArgs) Handles ButtonX5.Click
        Try

            Dim row03 = DataGridView1.CurrentRow.Index
            Dim a003 As Integer = row03.ToString
            Dim sodurl = SaveFileDialog1.ShowDialog()
            If sodurl = Windows.Forms.DialogResult.OK Then
                Dim savefile = SaveFileDialog1.FileName
                TextBox6.Focus()
                data_base_name = ComboBox1.Text
                CSUD = BuildUserConnectionString(data_base_name)
                ' Opening and closing a connection first checks that the catalog is reachable. A
                ' failure lands in the catch below before any query runs.
                Dim cnn_serv As New SqlConnection(CSUD)
                cnn_serv.Open()
                cnn_serv.Close()
                strSQL = "select * from user_gaid where uname = @uname"
                data_adapter = New SqlDataAdapter(strSQL, CSUD)
                data_adapter.SelectCommand.Parameters.AddWithValue("@uname", TextBox6.Text.Trim)
                data_set = New DataSet
                data_adapter.Fill(data_set)
                Dim kk As Integer = data_set.Tables(0).Rows.Count - 1
                ' Only the last row returned for the user name is checked. A name that is found
                ' but has the wrong password exits with no message and leaves the panel open.
                If kk >= 0 Then

                    data_row = data_set.Tables(0).Rows(kk)

                    If TextBox6.Text.Trim = data_row.Item("uname").ToString.Trim And TextBox7.Text.Trim = data_row.Item("upass").ToString.Trim Then
                        Dim y = MessageBox.Show("سيتم الآن اجراء نسخ احتياطي للملف  " & GroupPanel3.Text & " في المسار  " & SaveFileDialog1.FileName, "تنبيه", MessageBoxButtons.OKCancel, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign)
                        ' Cancelling the confirmation exits before the wait cursor is set, so the
                        ' cursor never needs resetting.
                        If y <> Windows.Forms.DialogResult.OK Then
                            Exit Sub
                        End If
                        Me.Cursor = Cursors.WaitCursor
                        backup_data(ComboBox1.Text.Trim, SaveFileDialog1.FileName)
                        Groupbox7.Visible = False
                        Me.Cursor = Cursors.Default
                    End If
                Else
                    MsgBox("الرجاء التأكد من اسم المستخدم أو كلمة السر", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
                    TextBox6.Focus()
                    Exit Sub
                End If
            Else
                ' Cancelling the save dialog closes the backup panel without doing anything.
                Groupbox7.Visible = False
                Groupbox7.SendToBack()
                Me.Cursor = Cursors.Default
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A3089")
        End Try


    End Sub

    ''' <summary>
    ''' Builds a Windows-authenticated connection string for the shared server_name and the given
    ''' catalog, with a 50-second connect timeout. A null server or catalog becomes an empty string.
    ''' </summary>
    Private Function BuildUserConnectionString(ByVal catalog As String) As String
        Dim builder As New SqlConnectionStringBuilder()
        builder.DataSource = If(server_name, "")
        builder.IntegratedSecurity = True
        builder.InitialCatalog = If(catalog, "")
        builder.ConnectTimeout = 50
        Return builder.ConnectionString
    End Function

    Private Sub ButtonX6_Click(sender As Object, e As EventArgs) Handles ButtonX6.Click
        ComboBox1.Text = ""
        TextBox6.Text = ""
        TextBox7.Text = ""
        Groupbox7.Visible = False
    End Sub



    Private Sub SuperTabItem4_Click(sender As Object, e As EventArgs) Handles SuperTabItem4.Click
        ' Each tab click shows the address in its combo box and loads the same address in that
        ' tab's browser.
        bAddress.Text = "http://www.helpdesk.example"
        axWebBrowser1.Navigate("http://www.helpdesk.example")
    End Sub

    Private Sub SuperTabItem5_Click(sender As Object, e As EventArgs) Handles SuperTabItem5.Click
        ComboBoxItem3.Text = "vendor-site.example"
        AxWebBrowser2.Navigate("vendor-site.example")
    End Sub

    Private Sub SuperTabItem2_Click(sender As Object, e As EventArgs) Handles SuperTabItem2.Click
        ComboBoxItem2.Text = "http://vendor-site.example/download.html"
        AxWebBrowser3.Navigate("http://vendor-site.example/download.html")
    End Sub

    ''' <summary>
    ''' Toolbar items reuse existing label handlers. Items 0101 and 0103 both run Label19_Click.
    ''' </summary>
    Private Sub ButtonItem0101_Click(sender As Object, e As EventArgs) Handles ButtonItem0101.Click
        Label19_Click(sender, e)
    End Sub

    Private Sub ButtonItem0102_Click(sender As Object, e As EventArgs) Handles ButtonItem0102.Click
        Label17_Click(sender, e)
    End Sub

    Private Sub ButtonItem0103_Click(sender As Object, e As EventArgs) Handles ButtonItem0103.Click
        Label19_Click(sender, e)
    End Sub

    Private Sub ButtonItem0104_Click(sender As Object, e As EventArgs) Handles ButtonItem0104.Click
        SuperTabControl1.SelectedPanel = SuperTabControlPanel3
    End Sub

    Private Sub ButtonItem0105_Click(sender As Object, e As EventArgs) Handles ButtonItem0105.Click
        GroupBox10.Visible = False
        Dim newFrm = New Form81
        newFrm.Show()
    End Sub

    Private Sub ButtonItem0106_Click(sender As Object, e As EventArgs) Handles ButtonItem0106.Click

    End Sub

    Private Sub ButtonItem0107_Click(sender As Object, e As EventArgs) Handles ButtonItem0107.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' End stops the process at once, unlike ButtonItem0107, which closes only this form.
    ''' </summary>
    Private Sub ButtonItem1_Click(sender As Object, e As EventArgs) Handles ButtonItem1.Click
        End
    End Sub

    Private Sub ButtonItem1503_Click(sender As Object, e As EventArgs) Handles ButtonItem1503.Click
        Dim newFrm = New Form60
        newFrm.Show()
    End Sub

    Private Sub ButtonItem1504_Click(sender As Object, e As EventArgs) Handles ButtonItem1504.Click
        Dim newFrm = New Form107
        newFrm.Show()
    End Sub

    Private Sub CheckBoxItem1_CheckedChanged(sender As Object, e As DevComponents.DotNetBar.CheckBoxChangeEventArgs) Handles CheckBoxItem1.CheckedChanged
        ' Only acts while lviw is 0. CreateSubKey makes sure the settings key exists, because
        ' OpenSubKey would return Nothing for a missing key. The language and close_lan are saved
        ' before Application.Restart so the new instance can read them. CheckBoxItem2 does the
        ' same with "En" and 2.
        If lviw = 0 AndAlso CheckBoxItem1.Checked Then
            dont_bak = 1
            My.Computer.Registry.CurrentUser.CreateSubKey(SettingsKey)
            My.Computer.Registry.CurrentUser.OpenSubKey(SettingsKey, True).SetValue("Program Language", "de")
            close_lan = 1
            SaveSetting("Drarador2004", "Karim_Nader", "close_lan", close_lan)
            AppRestart = True
            Application.Restart()
            CheckBoxItem2.Checked = False
        End If
    End Sub

    Private Sub CheckBoxItem2_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBoxItem2.CheckedChanged
        If lviw = 0 AndAlso CheckBoxItem2.Checked Then
            dont_bak = 1
            My.Computer.Registry.CurrentUser.CreateSubKey(SettingsKey)
            My.Computer.Registry.CurrentUser.OpenSubKey(SettingsKey, True).SetValue("Program Language", "En")
            close_lan = 2
            SaveSetting("Drarador2004", "Karim_Nader", "close_lan", close_lan)
            AppRestart = True
            Application.Restart()
            CheckBoxItem1.Checked = False
        End If
    End Sub

    ''' <summary>
    ''' Recomputes instalment fields for every drarador012 row in taa01 order through update_upr.
    ''' Rows whose taa16 is neither instalment label are skipped.
    ''' </summary>
    Public Sub tahhf1()
        Try
            Dim id0 As Integer
            strSQL44 = "select * from drarador012 order by taa01"
            data_adapter44 = New SqlDataAdapter(strSQL44, CSUD)
            data_set44 = New DataSet
            data_adapter44.Fill(data_set44)
            kk44 = data_set44.Tables(0).Rows.Count - 1
            For id0 = 0 To kk44
                data_row44 = data_set44.Tables(0).Rows(id0)
                If data_row44.Item("taa16") = "قسط واحد" Then
                    Dim t4 As String = data_row44.Item("serial")
                    ' Val turns each field into a number, reading empty or non-numeric text as 0.
                    ' For example, taa21 "100", taa53 "20", taa67 "" and taa54 "5" give mjmw 125,
                    ' which is stored in taa51.
                    mjmw = Val(data_row44.Item("taa21")) + Val(data_row44.Item("taa53")) + Val(data_row44.Item("taa67")) + Val(data_row44.Item("taa54"))
                    update_upr("drarador012", "taa70", data_row44.Item("taa34"), "taa69", "لا بوجد", "taa51", mjmw, "serial", t4)
                ElseIf data_row44.Item("taa16") = "قسطين" Then
                    Dim tsl1 As String
                    Dim t4 As String = data_row44.Item("serial")
                    mjmw = Val(data_row44.Item("taa21")) + Val(data_row44.Item("taa53")) + Val(data_row44.Item("taa67")) + Val(data_row44.Item("taa54"))
                    ' The two-instalment case moves taa34 back 15 days using DateTimePicker2 as a
                    ' scratch value and writes it as yyyy/MM/dd. A value that is not a date
                    ' triggers a message naming the contract, and taa34 is kept unchanged.
                    Try
                        DateTimePicker2.Value = CType(data_row44.Item("taa34"), Date)
                        DateTimePicker2.Value = (DateTimePicker2.Value).AddDays(-15)
                        tsl1 = Format(DateTimePicker2.Value, "yyyy/MM/dd")
                    Catch ex As Exception
                        MsgBox("لم يتم تحديث عقد رقم " & data_row44.Item("taa01"), MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
                        tsl1 = data_row44.Item("taa34")
                    End Try
                    update_upr("drarador012", "taa70", tsl1, "taa69", "قبل خمسة عشر يوم", "taa51", mjmw, "serial", t4)
                End If
            Next id0
            ' Resets the picker after being used as scratch storage in the loop.
            DateTimePicker2.Value = Now
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2936")
        End Try
    End Sub
    ''' <summary>
    ''' Sets three columns (t1, t3, t5) to t2, t4 and t6 on rows where column t7 equals t8, using
    ''' CSUD. Column and table names are concatenated into the SQL, while all four values are bound
    ''' as string parameters, with null becoming an empty string.
    ''' </summary>
    Public Sub update_upr(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String, ByVal t5 As String, ByVal t6 As String, ByVal t7 As String, ByVal t8 As String)
        oCmd = New SqlCommand()
        oCmd.Connection = New SqlConnection(CSUD)
        Dim strSQL As String
        Dim cmd As SqlCommand
        Try
            strSQL = "update " & table_name & " set " & t1 & " = @v2," & t3 & " = @v4," & t5 & " = @v6 where " & t7 & " = @v8"
            cmd = New SqlCommand(strSQL, oCmd.Connection)
            cmd.Parameters.AddWithValue("@v2", If(t2, ""))
            cmd.Parameters.AddWithValue("@v4", If(t4, ""))
            cmd.Parameters.AddWithValue("@v6", If(t6, ""))
            cmd.Parameters.AddWithValue("@v8", If(t8, ""))
            oCmd.Connection.Open()
            cmd.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2937")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
End Class
