' Writes and removes journal-voucher rows in SQL Server tables for this form, and drives the path
' that saves an edited voucher. The Label24 and Label25 click handlers only show a confirmation
' panel, or a restriction panel when the demo flags apply. Label55_Click does the save in stages.
' It validates the cash account and cost centre, then checks every grid account and the cash
' account against their limits, and stops with GroupBox10 shown on the first breach. It then
' deletes the old postings for old_number and reinserts them from the grid. insert_record5 and
' insert_record6 put a new connection into the shared oCmd, and the delet_record helpers open and
' close whatever connection oCmd already holds.
#Region "Imports"
Imports System.Data
Imports System.Data.Common
Imports System.Data.SqlClient
Imports System.Drawing.Drawing2D
Imports System.Drawing.Printing
Imports System.Management
Imports System.Drawing.Imaging
Imports JbsaPrintDataGridView
Imports Microsoft.Win32
Imports DevComponents.DotNetBar
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports DevComponents.DotNetBar.Controls
Imports Microsoft.VisualBasic.Compatibility
#End Region
Partial Public Class Form9
    Inherits System.Windows.Forms.Form

    Sub insert_record5(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String, ByVal t5 As String, ByVal t6 As String, ByVal t7 As String, ByVal t8 As String, ByVal t9 As String, ByVal t10 As Integer, ByVal t11 As Integer, ByVal t12 As String, ByVal t13 As String, ByVal t14 As String, ByVal t15 As String, ByVal t16 As String, ByVal t17 As String, ByVal t18 As String, ByVal t19 As String, ByVal t20 As String, ByVal t21 As String, ByVal t22 As String, ByVal t23 As String, ByVal t24 As String, ByVal t25 As String, ByVal t26 As String, ByVal t27 As String, ByVal t28 As String, ByVal t29 As String, ByVal t30 As String, ByVal t31 As String, ByVal t32 As String, ByVal t33 As String, ByVal t34 As String)


        ' Replaces the shared oCmd and gives it a new connection built from CSUD; the delete
        ' helpers later reuse this same connection object.
        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSUD)

        ' t10 and t11 are the only Integer arguments and are sent as text through CStr, so a t10
        ' of 5 is passed as "5".
        Dim values() As String = {t1, t2, t3, t4, t5, t6, t7, t8, t9, CStr(t10), CStr(t11), t12, t13, t14, t15, t16, t17, t18, t19, t20, t21, t22, t23, t24, t25, t26, t27, t28, t29, t30, t31, t32, t33, t34}
        Dim strSQL01 As String = "insert into " & table_name & " values ( "
        ' Builds the placeholder list. k=0 adds "@p0" and k=1 adds ",@p1", so 34 values give
        ' "@p0,@p1,...,@p33" before the closing bracket.
        For k As Integer = 0 To values.Length - 1
            strSQL01 &= If(k = 0, "", ",") & "@p" & k
        Next
        strSQL01 &= ")"
        Dim cmd As New SqlCommand(strSQL01, oCmd.Connection)
        For k As Integer = 0 To values.Length - 1
            ' Each Nothing argument becomes an empty string, so every placeholder gets a value.
            cmd.Parameters.AddWithValue("@p" & k, If(values(k), ""))
        Next

        ' A failed insert only shows a message box and is not rethrown, so the caller goes on with
        ' its next insert. Finally closes the connection either way.
        Try
            oCmd.Connection.Open()
            cmd.ExecuteNonQuery()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1719")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Inserts a row into a three-column table, with the same connection handling and error
    ''' handling as insert_record5.
    ''' </summary>
    Sub insert_record6(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String)


        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSUD)

        Dim strSQL01 As String = "insert into " & table_name & " values ( @t1,@t2,@t3)"
        Dim cmd As New SqlCommand(strSQL01, oCmd.Connection)
        cmd.Parameters.AddWithValue("@t1", If(t1, ""))
        cmd.Parameters.AddWithValue("@t2", If(t2, ""))
        cmd.Parameters.AddWithValue("@t3", If(t3, ""))

        Try
            oCmd.Connection.Open()
            cmd.ExecuteNonQuery()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Drarador 05")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Handles the delete request. When demo1 is 1 and c_dem leaves tajw as "d", it shows
    ''' GroupBox23 instead and disables the add, delete and edit labels and menu items.
    ''' </summary>
    Private Sub Label24_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label24.Click
        If demo1 = 1 Then
            Call c_dem("bond4")
            If tajw = "d" Then
                GroupBox23.Visible = True

                GroupBox23.BringToFront()
                Label20.Enabled = False
                Label24.Enabled = False
                Label25.Enabled = False
                MenuItem2.Enabled = False
                MenuItem4.Enabled = False
                MenuItem7.Enabled = False
                Exit Sub
            End If
        End If
        ' Shows the delete confirmation panel with TextBox1's voucher number added to the prompt,
        ' and puts focus on Button17.
        GroupBox1.Visible = True

        GroupBox1.BringToFront()
        Label37.Text = "هل أنت متأكد من حذف السند" + TextBox1.Text
        Button17.Select()
    End Sub
    ''' <summary>
    ''' Deletes rows where the column named by t1 equals t2 and bkind equals t3. t1 is placed into
    ''' the SQL as a column name, and only the two values are parameters. It uses oCmd.Connection,
    ''' so an earlier call must have set that connection.
    ''' </summary>
    Sub delet_record(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String)


        Dim strSQL01 As String = "delete from " & table_name & " where " & t1 & " = @t2 and bkind= @t3"
        Dim cmd As New SqlCommand(strSQL01, oCmd.Connection)
        cmd.Parameters.AddWithValue("@t2", If(t2, ""))
        cmd.Parameters.AddWithValue("@t3", If(t3, ""))
        Try
            oCmd.Connection.Open()
            cmd.ExecuteNonQuery()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2763")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Same as delet_record but matches only the single column named by t1, with no bkind
    ''' condition.
    ''' </summary>
    Sub delet_record1(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String)


        Dim strSQL01 As String = "delete from " & table_name & " where " & t1 & " = @t2"
        Dim cmd As New SqlCommand(strSQL01, oCmd.Connection)
        cmd.Parameters.AddWithValue("@t2", If(t2, ""))
        Try
            oCmd.Connection.Open()
            cmd.ExecuteNonQuery()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2764")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Same as delet_record with one more condition on the acount column.
    ''' </summary>
    Sub delet_record2(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String)


        Dim strSQL01 As String = "delete from " & table_name & " where " & t1 & " = @t2 and bkind = @t3 and acount = @t4"
        Dim cmd As New SqlCommand(strSQL01, oCmd.Connection)
        cmd.Parameters.AddWithValue("@t2", If(t2, ""))
        cmd.Parameters.AddWithValue("@t3", If(t3, ""))
        cmd.Parameters.AddWithValue("@t4", If(t4, ""))
        Try
            oCmd.Connection.Open()
            cmd.ExecuteNonQuery()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Drarador 05")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Saves the edited journal voucher in this order: validate, run the limit checks, delete the
    ''' old postings, reinsert from the grid, refresh, and re-apply the permission flags.
    ''' </summary>
    Private Sub Label55_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label55.Click
        Try
            ' A blank cash account stops the save before any database work.
            If TextBox3.Text.Trim = "" Then
                MsgBox("الرجاء ادخال حساب النقدية", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
                TextBox3.Select()
                TextBox3.Focus()
                Exit Sub
            End If
            ' Both handlers are called directly. Label56_MouseMove receives Nothing as its event
            ' arguments, so it must not read them.
            DataGrid1_CurrentCellChanged(sender, e)
            Label56_MouseMove(sender, Nothing)
            GroupBox7.Visible = False

            ProgressBar1.Visible = True

            ProgressBar1.Value = 20
            Try
                ' A cost centre found in mklfa with mklfa8 = 0 blocks the save. kk2 is the row
                ' count minus one, so it is -1 when no row matches, and any match aborts.
                strSQL2 = "select * from mklfa where mklfa2 = @mklfa2 and mklfa8 =0"
                data_adapter2 = New SqlDataAdapter(strSQL2, CSUD)
                data_adapter2.SelectCommand.Parameters.AddWithValue("@mklfa2", ComboBox19.Text.Trim)
                data_set2 = New DataSet()
                data_adapter2.Fill(data_set2)
                kk2 = data_set2.Tables(0).Rows.Count - 1
                If kk2 >= 0 Then
                    MsgBox("لايمكن ربط حركة مع مركز كلفة رئيسي الرجاء تغيير الاسم لمركز كلفة فرعي", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
                    Exit Sub
                End If

                ' mklfa runs only after the cost-centre check passes; a failure there hides the
                ' progress bar and ends the save.
                Call mklfa()
            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2913")
                ProgressBar1.Visible = False
                Exit Sub
            End Try
            ' date1 is stored as a string in yyyy/MM/dd form and is passed to every insert below.
            date1 = Format(DateTimePicker1.Value, "yyyy/MM/dd")
            kin = 2
            ProgressBar1.Value = 40
            ListBox6.Items.Clear()
            ' When old_name is set, the serial values of that table's rows for old_number with the
            ' fixed bkind are collected into ListBox6. The name goes through Modify_table three
            ' times, like every table name in this handler.
            If old_name <> "" Then
                Dim tname2 As String
                Dim jj1 As Integer
                tname2 = Modify_table(old_name)
                tname2 = Modify_table(tname2)
                tname2 = Modify_table(tname2)
                strSQL = "select * from " & tname2 + " where bkind = " & "'يومية '" & " and bnumber = @bnumber"
                data_adapter = New SqlDataAdapter(strSQL, CSUD)
                data_adapter.SelectCommand.Parameters.AddWithValue("@bnumber", old_number)
                data_set = New DataSet()
                data_adapter.Fill(data_set)
                kk2 = data_set.Tables(0).Rows.Count - 1
                For jj1 = 0 To kk2
                    data_row = data_set.Tables(0).Rows(jj1)
                    ListBox6.Items.Add(data_row.Item("serial"))
                Next
            End If

            ' ListBox9 gets two entries per grid row, depo then credeb, so row i uses items 2*i
            ' and 2*i+1; for example, row 3 uses items 6 and 7.
            ListBox9.Items.Clear()
            Dim ccoo1 As String
            Dim kk As Integer
            ProgressBar1.Value = 60
            ' If the cell at row lin cannot be read, lin is reduced by one, so the loops below
            ' stop at the last readable row.
            Try
                ccoo1 = DataGrid1.Item(lin, 2).ToString
            Catch ex As Exception
                lin = lin - 1
            End Try

            For i = 0 To lin
                ccoo1 = DataGrid1.Item(i, 2).ToString.Trim
                If ccoo1 <> "" Then
                    strSQL = "select * from treetable where acom = @acom"


                    Dim ds As New DataSet
                    Try
                        Dim da As New SqlDataAdapter(strSQL, CSUD)
                        da.SelectCommand.Parameters.AddWithValue("@acom", ccoo1)
                        da.TableMappings.Add("Table", "treetable")
                        ds = New DataSet

                        da.Fill(ds)

                        kk = ds.Tables("treetable").Rows.Count - 1

                        Dim data_row As DataRow
                        For j = 0 To kk
                            data_row = ds.Tables("treetable").Rows(j)
                            ListBox9.Items.Add(data_row.Item("depo"))
                            ListBox9.Items.Add(data_row.Item("credeb"))
                        Next
                    Catch ex As Exception

                        MessageBox.Show(ex.Message)

                    End Try
                End If
                ' Adds two zeros when the row added no pair, for example when its account is blank
                ' or not found in treetable. This keeps the 2*i indexing lined up.
                If ListBox9.Items.Count < 2 * (i + 1) Then
                    ListBox9.Items.Add(0)
                    ListBox9.Items.Add(0)
                End If
4545:
            Next
            ' Second pass: computes each account's current balance and tests the grid posting
            ' against the limit stored in ListBox9.
            Dim debt1 As Decimal = 0
            Dim credit1 As Decimal = 0
            Dim re1 As Decimal
            Dim re2 As Decimal
            Dim re3 As Decimal
            Dim re11 As Decimal
            For i = 0 To lin
                ccoo1 = DataGrid1.Item(i, 2).ToString.Trim
                ' Blank rows are skipped; their ListBox9 pair is 0,0 anyway.
                If ccoo1 = "" Then Continue For
                debt1 = 0
                credit1 = 0
                ccoo1 = Modify_table(DataGrid1.Item(i, 2).ToString.Trim)
                ccoo1 = Modify_table(ccoo1)
                ccoo1 = Modify_table(ccoo1)
                strSQL = "select * from " + ccoo1
                Dim ds As New DataSet
                Try
                    Dim da As New SqlDataAdapter(strSQL, CSUD)
                    da.TableMappings.Add("Table", "treetable")
                    ds = New DataSet

                    da.Fill(ds)

                    kk = ds.Tables("treetable").Rows.Count - 1

                    Dim data_row As DataRow
                    ' Adds up the account table's credit and debt columns with Val, so re1 is debt
                    ' minus credit.
                    For j = 0 To kk
                        data_row = ds.Tables("treetable").Rows(j)
                        credit1 = credit1 + Val(data_row.Item("credit"))
                        debt1 = debt1 + Val(data_row.Item("debt"))
                    Next
                    re1 = debt1 - credit1

                    re3 = ListBox9.Items(2 * i)
                    ' A limit (depo) of 0 means no check for this account.
                    If re3 = 0 Then Continue For
                    ProgressBar1.Value = 75
                    Label63.Text = "تجاهل وتعديل"
                    ' When credeb is 1, the signed balance is tested. A zero in column 0 means
                    ' column 1 is subtracted; otherwise column 0 is added. For example, re1=500,
                    ' column 0=300 and re3=700 give re11=800, which exceeds 700, so GroupBox10
                    ' shows an excess of 100.
                    If ListBox9.Items(2 * i + 1) = 1 Then

                        If DataGrid1.Item(i, 0) = 0 Then

                            re2 = DataGrid1.Item(i, 1)

                            re11 = re1 - re2

                        Else
                            re2 = DataGrid1.Item(i, 0)

                            re11 = re1 + re2

                        End If
                        If re11 > re3 Then


                            Label73.Text = DataGrid1.Item(i, 2).ToString
                            Label71.Text = re3
                            Label70.Text = re1
                            Label69.Text = re11
                            Label68.Text = re11 - re3

                            GroupBox10.Visible = True

                            GroupBox10.BringToFront()
                            ProgressBar1.Value = 90
                            ProgressBar1.Visible = False
                            Button1.Select()

                            ' Leaves the save without deleting or inserting anything, with
                            ' GroupBox10 showing the account, limit, current balance, new balance
                            ' and excess.
                            Exit Sub

                        End If
                    ElseIf ListBox9.Items(2 * i + 1) = 2 Then

                        ' When credeb is 2, the absolute value is tested. For example, re1=-400, a
                        ' credit of 200 in column 1, and re3=500 give re11=-600; |-600|=600
                        ' exceeds 500, so the excess shown is 100.
                        If DataGrid1.Item(i, 0) = 0 Then

                            re2 = DataGrid1.Item(i, 1)

                            re11 = re1 - re2
                        Else
                            re2 = DataGrid1.Item(i, 0)

                            re11 = re1 + re2
                        End If
                        If Math.Abs(re11) > re3 Then


                            Label73.Text = DataGrid1.Item(i, 2).ToString
                            Label71.Text = re3
                            Label70.Text = Math.Abs(re1)
                            Label69.Text = Math.Abs(re11)
                            Label68.Text = Math.Abs(re11) - re3

                            GroupBox10.Visible = True

                            GroupBox10.BringToFront()
                            ProgressBar1.Value = 90
                            ProgressBar1.Visible = False
                            Button1.Select()

                            Exit Sub

                        End If


                    End If


                Catch ex As Exception
                    MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2765")
                    ProgressBar1.Visible = False
                    Exit Sub
                End Try
            Next
            ' A non-zero gdep means the cash account has a limit. gkin selects the signed test (1)
            ' or the absolute test (2), in the same way credeb does above.
            If gdep <> 0 Then
                ccoo1 = Modify_table(TextBox3.Text.Trim)
                ccoo1 = Modify_table(ccoo1)
                ccoo1 = Modify_table(ccoo1)
                Dim da_cash As New SqlDataAdapter("select * from " + ccoo1, CSUD)
                Dim ds_cash As New DataSet
                da_cash.Fill(ds_cash)
                debt1 = 0
                credit1 = 0
                For Each data_row_cash As DataRow In ds_cash.Tables(0).Rows
                    credit1 = credit1 + Val(data_row_cash.Item("credit"))
                    debt1 = debt1 + Val(data_row_cash.Item("debt"))
                Next
                balance = debt1 - credit1
                ' Each grid row is tested on its own against the same starting cash balance, not
                ' against a running total, and rows with blank accounts are included.
                For i = 0 To lin
                    If gkin = 1 Then
                        If DataGrid1.Item(i, 0) = 0 Then

                            re2 = DataGrid1.Item(i, 1)

                            re11 = balance - re2

                        Else
                            re2 = DataGrid1.Item(i, 0)

                            re11 = balance + re2

                        End If
                        If re11 > gdep Then


                            Label73.Text = TextBox3.Text.Trim
                            Label71.Text = gdep
                            Label70.Text = balance
                            Label69.Text = re11
                            Label68.Text = re11 - gdep

                            GroupBox10.Visible = True

                            GroupBox10.BringToFront()
                            ProgressBar1.Value = 90
                            ProgressBar1.Visible = False
                            Button1.Select()

                            Exit Sub

                        End If
                    ElseIf gkin = 2 Then

                        If DataGrid1.Item(i, 0) = 0 Then

                            re2 = DataGrid1.Item(i, 1)

                            re11 = balance - re2
                        Else
                            re2 = DataGrid1.Item(i, 0)

                            re11 = balance + re2
                        End If
                        If Math.Abs(re11) > gdep Then


                            Label73.Text = TextBox3.Text.Trim
                            Label71.Text = gdep
                            Label70.Text = Math.Abs(balance)
                            Label69.Text = Math.Abs(re11)
                            Label68.Text = Math.Abs(re11) - gdep

                            GroupBox10.Visible = True

                            GroupBox10.BringToFront()
                            ProgressBar1.Value = 90
                            ProgressBar1.Visible = False
                            Button1.Select()

                            Exit Sub

                        End If


                    End If
                Next

            End If
20:
            ' Deletion stage. For each ListBox5 entry, the old postings for old_number are removed
            ' from that account's table, the old_name table and bond4. When ListBox5 is empty,
            ' none of these deletes run.
            ProgressBar1.Value = 40

            For i = 0 To ListBox5.Items.Count - 1
                name1 = ListBox5.Items(i)
                If name1 <> "" Then
                    name1 = Modify_table(ListBox5.Items(i))
                    name1 = Modify_table(name1)
                    name1 = Modify_table(name1)

                    delet_record(name1, "bnumber", old_number, "يومية")

                End If
                If old_name <> "" Then


                    Dim tname2 As String
                    tname2 = Modify_table(old_name)
                    tname2 = Modify_table(tname2)
                    tname2 = Modify_table(tname2)
                    delet_record(tname2, "bnumber", old_number, "يومية")
                End If

                delet_record("bond4", "bnumber", Modify_num(old_number), "يومية")
            Next

            ' daily rows are matched by a bkind made from the fixed kind text, a space, and
            ' old_number.
            delet_record1("daily", "bkind", "يومية " & old_number)
            ProgressBar1.Value = 80
            Dim tname1 As String
            ' Reinsertion stage: each non-blank grid row produces a bond4 row, one row in the
            ' account's table, one in the cash account's table, and two daily rows.
            For i = 0 To lin
                name1 = DataGrid1.Item(i, 2).ToString.Trim


                If name1 <> "" Then

                    name1 = Modify_table(DataGrid1.Item(i, 2).ToString.Trim)
                    name1 = Modify_table(name1)
                    name1 = Modify_table(name1)
                    tname1 = Modify_table(TextBox3.Text.Trim)
                    tname1 = Modify_table(tname1)
                    tname1 = Modify_table(tname1)

                    insert_record1("bond4", Val(DataGrid1.Item(i, 0).ToString), Val(DataGrid1.Item(i, 1).ToString), DataGrid1.Item(i, 2).ToString, DataGrid1.Item(i, 3).ToString, date1, Modify_num(old_number), "يومية", TextBox2.Text, TextBox3.Text, Label18.Text, Label17.Text, Label78.Text, DomainUpDown1.Text, car, orderz, ComboBox19.Text.Trim, ComboBox3.Text, "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "")
                    ' The account's table gets column 1 then column 0, while the cash account's
                    ' table gets column 0 then column 1, so the two sides mirror each other.
                    insert_record(name1, Val(DataGrid1.Item(i, 1).ToString), Val(DataGrid1.Item(i, 0).ToString), DataGrid1.Item(i, 2).ToString, DataGrid1.Item(i, 3).ToString, date1, old_number, "يومية", TextBox2.Text, car, orderz, CInt(0), CInt(0), CInt(0), ComboBox19.Text.Trim, DataGrid1.Item(i, 1).ToString, DataGrid1.Item(i, 0).ToString, bas42, "1", "", "", "", "", "", ComboBox3.Text, "", "", "", "", "", "", "", "", "")
                    insert_record(tname1, Val(DataGrid1.Item(i, 0).ToString), Val(DataGrid1.Item(i, 1).ToString), TextBox3.Text.Trim, DataGrid1.Item(i, 3).ToString, date1, old_number, "يومية", TextBox2.Text, car, orderz, CInt(0), CInt(0), CInt(0), ComboBox19.Text.Trim, DataGrid1.Item(i, 0).ToString, DataGrid1.Item(i, 1).ToString, bas42, "1", "", "", "", "", "", ComboBox3.Text, "", "", "", "", "", "", "", "", "")
                    ' Daily row for the account side, tagged "Daily", "k5" and old_number; it uses
                    ' the same swapped column order as the account-table insert.
                    insert_record5("daily", Val(DataGrid1.Item(i, 1).ToString), Val(DataGrid1.Item(i, 0).ToString), DataGrid1.Item(i, 2).ToString, TextBox2.Text, date1, "يومية " & old_number, "يومية", Label78.Text, DomainUpDown1.Text, car, orderz, CInt(0), CInt(0), CInt(0), ComboBox19.Text.Trim, DataGrid1.Item(i, 1).ToString, DataGrid1.Item(i, 0).ToString, bas42, "1", "Daily", "k5", old_number, "", ComboBox3.Text, "", "", "", "", "", "", "", "", "", "")

                    ' Daily row for the cash side, using column 0 then column 1 as in the
                    ' cash-table insert.
                    insert_record5("daily", Val(DataGrid1.Item(i, 0)), Val(DataGrid1.Item(i, 1)), TextBox3.Text.Trim, TextBox2.Text, date1, "يومية " & old_number, "يومية", Label78.Text, DomainUpDown1.Text, car, orderz, CInt(0), CInt(0), CInt(0), ComboBox19.Text.Trim, DataGrid1.Item(i, 0).ToString, DataGrid1.Item(i, 1).ToString, bas42, "1", "Daily", "k5", old_number, "", ComboBox3.Text, "", "", "", "", "", "", "", "", "", "")

                End If
            Next
            ProgressBar1.Value = 50
            ' get_newlists and then Label54_Click run only after all inserts are done, using this
            ' click's sender and arguments.
            get_newlists(old_number)

            ProgressBar1.Value = 90
            ProgressBar1.Visible = False
            Call Label54_Click(sender, e)

            ' Re-applies permissions. Each zero flag disables its label and menu item, and Label20
            ' with MenuItem7 is also disabled when demo is 1.
            If udailya = 0 Or demo = 1 Then
                Label20.Enabled = False
                MenuItem7.Enabled = False
            End If
            If udailyd = 0 Then
                Label24.Enabled = False
                MenuItem2.Enabled = False
            End If
            If udailyu = 0 Then
                Label25.Enabled = False
                MenuItem4.Enabled = False
            End If
            If udailyp = 0 Then
                Label48.Enabled = False
                MenuItem8.Enabled = False
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4572")
        End Try
    End Sub
    ''' <summary>
    ''' Shows the save-edits confirmation panel GroupBox7, which Label55_Click hides when the save
    ''' goes ahead. It applies the same demo restriction as Label24_Click.
    ''' </summary>
    Private Sub Label25_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label25.Click
        If demo1 = 1 Then
            Call c_dem("bond4")
            If tajw = "d" Then
                GroupBox23.Visible = True

                GroupBox23.BringToFront()
                Label20.Enabled = False
                Label24.Enabled = False
                Label25.Enabled = False
                MenuItem2.Enabled = False
                MenuItem4.Enabled = False
                MenuItem7.Enabled = False
                Exit Sub
            End If
        End If
        GroupBox7.Visible = True

        GroupBox7.BringToFront()
        Label57.Text = "هل تريد بالتأكيد تخزين التعديلات الحالية"
        Button5.Select()
    End Sub
End Class
