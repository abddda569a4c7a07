' Form241 sets up the purchase returns invoice window in the handler wired to Process1.Exited. It
' sets the title by language, restores the search mode from the registry and logs the opening. It
' fills the account combo boxes from treetable, stops if no stores exist, and shows controls and
' grid columns according to shared settings. Finally it either starts a new bill or loads the bill
' whose number was left in the shared `number` variable. Get_number gives the next bill number for
' a table. Mklfa adds a typed ComboBox19 entry to the mklfa table through Insert_record101 when it
' is not already there, then reloads the list.
Partial Public Class Form241
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Mklfa uses these for its lookups: kk20 holds the last row index (Rows.Count - 1), so it is
    ''' -1 when a query returns nothing.
    ''' </summary>
    Public data_adapter20 As SqlClient.SqlDataAdapter
    Public data_row20 As DataRow
    Public query20 As String
    Public kk20 As Integer
    ''' <summary>
    ''' Taken from the shared `number` at load; 0 means open a blank new bill, and a positive value
    ''' means load that bill.
    ''' </summary>
    Public now_number_bill241 As Integer

    ''' <summary>
    ''' Written by Get_number: the highest stored bnumber plus one, or 1 when the table has no rows.
    ''' </summary>
    Public new_number As Integer
    Dim d As Decimal
    Dim dd As String
    Dim serch_name1 As String

    Friend WithEvents ToolStrip2 As System.Windows.Forms.ToolStrip
    Friend WithEvents ToolStripTextBox1 As System.Windows.Forms.ToolStripTextBox
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents ComboBox3 As System.Windows.Forms.ComboBox
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents ComboBox19 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox4 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox1 As System.Windows.Forms.ComboBox
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents ComboBox11 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox7 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox10 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox9 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox8 As System.Windows.Forms.ComboBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents Column30 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column50 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column51 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column52 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column31 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column33 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column34 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column35 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column36 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column37 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column38 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column39 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column40 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column41 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column42 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column45 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column46 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column47 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column48 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column20 As System.Windows.Forms.DataGridViewTextBoxColumn

    Private Sub Process1_Exited(sender As Object, e As System.EventArgs) Handles Process1.Exited
        Try

            Me.ToolStrip1.Renderer = New ToolStripProfessionalRenderer(mnuColoring3)
            Me.ToolStrip2.Renderer = New ToolStripProfessionalRenderer(mnuColoring3)


            ' "1" and "3" both give the Arabic title and "2" the English one; any other value
            ' leaves the designer title in place.
            If close_lan = "1" Or close_lan = "3" Then
                Me.Text = "فاتورة مرتجع المشتريات " & comp_name

            ElseIf close_lan = "2" Then
                Me.Text = "Purchases Returns Invoice " & comp_name

            End If


            ' This flag stays 1 while setup runs and returns to 0 after the last column toggle.
            Form_Load241 = 1

            ' The stored mode is only accepted as "1", "2" or "3". Anything else, including the
            ' empty default, is written back as 1 and also copied into the shared serch1.
            serch_name1 = GetSetting("Drarador", "ranom", "flat55", "")

            If serch_name1 = "1" Or serch_name1 = "2" Or serch_name1 = "3" Then

            Else
                SaveSetting("Drarador", "ranom", "flat55", 1)

                serch1 = "1"
                serch_name1 = "1"

            End If

            If serch_name1 = "1" Then
                RadioButton6.Checked = True

            ElseIf serch_name1 = "2" Then
                RadioButton7.Checked = True

            ElseIf serch_name1 = "3" Then
                RadioButton8.Checked = True


            End If

            ' Records an "Open" audit entry with the date, both 12-hour and 24-hour times, the
            ' user, the PC name and the IP address.
            Call Insert_record_user("libraa21", 1, Format(Now(), "yyyy/MM/dd"), Format(Now(), "hh:mm tt"), Format(Now(), "HH:mm"), user_name, "دخول", "Open", "فواتير مرتجع المشتريات", "Purchases Returns Invoice", reselw, rsbar, "", Drarador_PC_Name, Drarador_IP_Address, tarkhname, "", "", "", "", "", "", "", "", "", "")

            ' An empty `number` becomes 0 so CInt does not fail. The shared value is then cleared
            ' so the next opening does not reuse it; for example "15" gives now_number_bill241 =
            ' 15.
            If number = "" Then
                number = 0

            End If


            now_number_bill241 = CInt(number)
            number = ""
            Call ToolStripCombo2()

            Call Lod_c4()

            Try
                ComboBox7.Items.Clear()
                ComboBox8.Items.Clear()
                ComboBox9.Items.Clear()

                ' The first list, rows with aend '3' and cchek '0' in fraction order, fills
                ' ComboBox7, ComboBox8 and ComboBox9 with the acom column.
                strSQL2 = "select * from treetable where aend = '3' AND cchek = '0' order by fraction "

                data_adapter2 = New SqlClient.SqlDataAdapter(strSQL2, CSUD)

                data_set2 = New DataSet
                data_adapter2.Fill(data_set2)
                kk2 = data_set2.Tables(0).Rows.Count - 1

                For I As Integer = 0 To kk2
                    data_row2 = data_set2.Tables(0).Rows(I)

                    ComboBox7.Items.Add(data_row2.Item("acom"))

                    ComboBox8.Items.Add(data_row2.Item("acom"))
                    ComboBox9.Items.Add(data_row2.Item("acom"))
                Next

            Catch ex As Exception

                MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4895")

            End Try
            ' ComboBox9 is cleared again here, so its final list comes from this broader query.
            ' AND binds tighter than OR, so it matches aend '3' with cchek 0, plus aend '1' with
            ' cchek 0 or 1.
            Try
                ComboBox9.Items.Clear()
                ComboBox11.Items.Clear()


                strSQL2 = "select * from treetable where aend = '3' AND cchek = 0 or aend = '1' AND cchek = 0 or aend = '1' AND cchek = 1 order by fraction "

                data_adapter2 = New SqlClient.SqlDataAdapter(strSQL2, CSUD)

                data_set2 = New DataSet
                data_adapter2.Fill(data_set2)
                kk2 = data_set2.Tables(0).Rows.Count - 1

                For I As Integer = 0 To kk2
                    data_row2 = data_set2.Tables(0).Rows(I)

                    ComboBox9.Items.Add(data_row2.Item("acom"))

                    ComboBox11.Items.Add(data_row2.Item("acom"))
                Next

            Catch ex As Exception

                MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A5229")

            End Try
            ' Default account texts are set only after both lists are filled, so each one lands on
            ' an already loaded list.
            ComboBox7.Text = m_rebuy
            ComboBox8.Text = m_fdis_r
            ComboBox11.Text = bas40
            ComboBox9.Text = m_tran_rb
            ComboBox10.Text = repaybox

            ComboBox4.Text = repaybox
            ComboBox1.Text = repayw

            ' Stores are read only to check that at least one exists; the rows themselves are not
            ' used here.
            strSQL2 = "select * from stores1 order by sdef asc"

            data_adapter2 = New SqlClient.SqlDataAdapter(strSQL2, CSUD)

            data_set2 = New DataSet
            data_adapter2.Fill(data_set2)
            kk2 = data_set2.Tables(0).Rows.Count - 1

            ' With no stores it shows a notice, closes this form, sets the shared stor to 1, opens
            ' Form62 and skips the rest of setup.
            If kk2 < 0 Then
                MsgBox("عذراً يجب تعريف مستودعات ", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
                Dim vFrm2 = New Form62
                Me.Close()

                stor = 1
                vFrm2.Show()

                Exit Sub
            End If

            Call Lode_comb2()
            Call Lode_comb3()
            ' Only "0" hides and "1" shows the ComboBox3 group; other values keep the designer
            ' visibility.
            If aml = "0" Then

                ComboBox3.Visible = False
                TextBox1.Visible = False
                Label3.Visible = False
                Label9.Visible = False

            ElseIf aml = "1" Then

                ComboBox3.Visible = True
                TextBox1.Visible = True
                Label3.Visible = True
                Label9.Visible = True

            End If
            ' Both an empty value and "0" hide the Column20 group and ComboBox11. "1" shows them
            ' and fixes Column20 at 70 pixels wide.
            If bas653 = "" Or bas653 = "0" Then

                Column20.Visible = False
                Label25.Visible = False
                Label16.Visible = False


                Label32.Visible = False
                ComboBox11.Visible = False

            ElseIf bas653 = "1" Then

                Label32.Visible = True
                ComboBox11.Visible = True

                Column20.Visible = True
                Column20.Width = 70

                Label25.Visible = True
                Label16.Visible = True

            End If
            If fnumshow = "1" Then

                Panel1.Visible = True

            Else

                Panel1.Visible = False

            End If

            ' A positive number is placed in ToolStripTextBox1 and its Leave handler is called,
            ' which loads that bill. Zero goes through the new-bill button handler, and a negative
            ' number triggers neither.
            If now_number_bill241 = 0 Then
                Call ToolStripButton1_Click(sender, e)
            ElseIf now_number_bill241 > 0 Then
                ToolStripTextBox1.Text = now_number_bill241
                Call ToolStripTextBox1_Leave(sender, e)
            End If

            ' When rbbar is 1, the keyboard switches to the first or second installed input
            ' language by bas23. Index 1 needs at least two installed languages, or the exception
            ' reaches the outer Catch. Otherwise focus goes to TextBox2.
            If rbbar = 1 Then
                If bas23 = 0 Then
                    InputLanguage.CurrentInputLanguage = InputLanguage.InstalledInputLanguages(0)

                ElseIf bas23 = 1 Then
                    InputLanguage.CurrentInputLanguage = InputLanguage.InstalledInputLanguages(1)
                End If
            Else

                TextBox2.Focus()

            End If
            ' Each of bas311 to bas329 governs one grid column: "1" shows it, and any other value,
            ' empty included, hides it.
            If bas311 = "1" Then

                Column30.Visible = True
            Else
                Column30.Visible = False
            End If
            If bas312 = "1" Then

                Column50.Visible = True
            Else
                Column50.Visible = False
            End If
            If bas313 = "1" Then

                Column51.Visible = True
            Else
                Column51.Visible = False
            End If
            If bas314 = "1" Then

                Column52.Visible = True
            Else
                Column52.Visible = False
            End If

            If bas315 = "1" Then

                Column31.Visible = True
            Else
                Column31.Visible = False
            End If
            If bas316 = "1" Then

                Column33.Visible = True
            Else
                Column33.Visible = False
            End If
            If bas317 = "1" Then

                Column34.Visible = True
            Else
                Column34.Visible = False
            End If
            If bas318 = "1" Then

                Column35.Visible = True
            Else
                Column35.Visible = False
            End If

            If bas319 = "1" Then

                Column36.Visible = True
            Else
                Column36.Visible = False
            End If
            If bas320 = "1" Then

                Column37.Visible = True
            Else
                Column37.Visible = False
            End If
            If bas321 = "1" Then

                Column38.Visible = True
            Else
                Column38.Visible = False
            End If
            If bas322 = "1" Then

                Column39.Visible = True
            Else
                Column39.Visible = False
            End If
            If bas323 = "1" Then

                Column40.Visible = True
            Else
                Column40.Visible = False
            End If
            If bas324 = "1" Then

                Column41.Visible = True
            Else
                Column41.Visible = False
            End If

            If bas325 = "1" Then

                Column42.Visible = True
            Else
                Column42.Visible = False
            End If
            If bas326 = "1" Then

                Column45.Visible = True
            Else
                Column45.Visible = False
            End If
            If bas327 = "1" Then

                Column46.Visible = True
            Else
                Column46.Visible = False
            End If
            If bas328 = "1" Then

                Column47.Visible = True
            Else
                Column47.Visible = False
            End If
            If bas329 = "1" Then

                Column48.Visible = True
            Else
                Column48.Visible = False
            End If

            Form_Load241 = 0

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A5226")
        End Try
    End Sub


    ''' <summary>
    ''' table_name is joined into the SQL text, so it must name a table with a bnumber column.
    ''' Sorting descending with TOP 1 returns at most the single highest row.
    ''' </summary>
    Private Sub Get_number(ByVal table_name As String)

        Try
            Dim data_set11 As DataSet
            data_set11 = New DataSet
            Dim k11 As Integer
            Dim qur11 As String
            Dim data_adapter11 As SqlClient.SqlDataAdapter

            qur11 = "select top 1 * from " & table_name & " order by bnumber DESC"

            data_adapter11 = New SqlClient.SqlDataAdapter(qur11, CSUD)

            data_set11 = New DataSet
            data_adapter11.Fill(data_set11)

            k11 = data_set11.Tables(0).Rows.Count - 1

            If k11 < 0 Then
                new_number = 1
                Exit Sub
            End If

            ' With TOP 1, k11 can only be 0 here. For example, a highest bnumber of 41 gives
            ' new_number 42, and a non-numeric bnumber makes Val return 0, giving 1.
            data_row1 = data_set11.Tables(0).Rows(k11)
            new_number = Val(data_row1.Item("bnumber")) + 1

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A5242")
        End Try
    End Sub

    ''' <summary>
    ''' Mklfa does nothing for blank text. When the trimmed ComboBox19 text already exists as mklfa2
    ''' with mklfa8 = 1, nothing is inserted.
    ''' </summary>
    Sub Mklfa()
        Dim tt1, tt2, tt3 As String

        Try

            tt1 = ComboBox19.Text.Trim
            If tt1 = "" Then Exit Sub

            query20 = "select * from mklfa where mklfa2 = @mklfa2 and mklfa8 =1"

            data_adapter20 = New SqlClient.SqlDataAdapter(query20, CSUD)
            data_adapter20.SelectCommand.Parameters.AddWithValue("@mklfa2", tt1)
            data_set20 = New DataSet
            data_adapter20.Fill(data_set20)

            kk20 = data_set20.Tables(0).Rows.Count - 1
            If kk20 < 0 Then

                ' The next id comes from the last row when rows are sorted by the length of mklfa4
                ' and then by mklfa4 itself. That order puts digit codes in numeric order, so "10"
                ' sorts after "9". The new id is that row's mklfa1 plus one, and 1 when no row has
                ' mklfa3 = '1'.
                strSQL1 = "select * from mklfa where mklfa3 ='1' order by len(mklfa4), mklfa4"
                data_adapter1 = New SqlClient.SqlDataAdapter(strSQL1, CSUD)
                data_set1 = New DataSet
                data_adapter1.Fill(data_set1)
                kk1 = data_set1.Tables(0).Rows.Count - 1

                If kk1 >= 0 Then
                    data_row1 = data_set1.Tables(0).Rows(kk1)
                    tt2 = data_row1.Item("mklfa1") + 1
                Else
                    tt2 = 1
                End If

                ' Pads the code to three characters: 7 gives "007", 42 gives "042", 123 stays
                ' "123" and 1000 stays "1000".
                If tt2 <= 9 Then
                    tt3 = "00" & tt2
                ElseIf (tt2 <= 99) Then
                    tt3 = "0" & tt2
                Else
                    tt3 = tt2
                End If
                ' Inserts the new id, the typed name in both name positions, the padded code, and
                ' a combined text. For example, id 7 and name X give "7 X X".
                Insert_record101("mklfa", tt2, tt1, 1, tt3, 0, "", 1, 1, "", tt1, "", tt2 & " " & tt1 & " " & tt1, "", "", "", "", "", "", "", "")

                ' The reload lists every row with mklfa8 = 1 by name. A blank first item is added
                ' only when at least one row exists, so the user can clear the choice.
                query20 = "select * from mklfa where mklfa8 =1 order by mklfa2 asc"

                data_adapter20 = New SqlClient.SqlDataAdapter(query20, CSUD)
                data_set20 = New DataSet
                data_adapter20.Fill(data_set20)
                kk20 = data_set20.Tables(0).Rows.Count - 1
                ComboBox19.Items.Clear()
                For I As Integer = 0 To kk20
                    data_row20 = data_set20.Tables(0).Rows(I)
                    If I = 0 Then
                        ComboBox19.Items.Add("")
                    End If
                    ComboBox19.Items.Add(data_row20.Item("mklfa2"))
                Next
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A5263")
        End Try

    End Sub
    ''' <summary>
    ''' The insert is positional, so table_name must have exactly 20 columns in this order. Each
    ''' call opens its own connection and closes it in Finally. A failure is shown as a message and
    ''' not rethrown, so Mklfa still goes on to reload the list.
    ''' </summary>
    Public Sub Insert_record101(ByVal table_name As String, ByVal t1 As Integer, ByVal t2 As String, ByVal t3 As Integer, ByVal t4 As String, ByVal t5 As String, ByVal t6 As String, ByVal t7 As String, ByVal t8 As String, ByVal t9 As String,
                                   ByVal t10 As String, ByVal t11 As String, ByVal t12 As String, ByVal t13 As String, ByVal t14 As String, ByVal t15 As String, ByVal t16 As String, ByVal t17 As String, ByVal t18 As String, ByVal t19 As String, ByVal t20 As String)
        oCmd = New SqlClient.SqlCommand

        oCmd.Connection = New SqlClient.SqlConnection(CSUD)

        Dim strSQL As String = "insert into " & table_name & " values ( @t1,@t2,@t3,@t4,@t5,@t6,@t7,@t8,@t9,@t10,@t11,@t12,@t13,@t14,@t15,@t16,@t17,@t18,@t19,@t20)"
        Dim cmd As SqlClient.SqlCommand = New SqlClient.SqlCommand(strSQL, oCmd.Connection)
        ' The integer arguments are turned into strings so that all 20 values can share one loop.
        ' SQL Server converts the string parameters to the column types, and If(values(p), "")
        ' sends an empty string where an argument is Nothing.
        Dim values() As String = {CStr(t1), t2, CStr(t3), t4, t5, t6, t7, t8, t9, t10, t11, t12, t13, t14, t15, t16, t17, t18, t19, t20}
        For p As Integer = 0 To values.Length - 1
            cmd.Parameters.AddWithValue("@t" & (p + 1), If(values(p), ""))
        Next
        Try
            oCmd.Connection.Open()
            cmd.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A5264")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub


End Class
