' Adds to Form12 the handlers that price the grid's selected row, an account search box, duplicate
' checks against treetable, and SQL helpers that create and fill tables. Table names are always
' bracket-quoted through quote_name, and values in the insert and update helpers go in as
' parameters. Each insert helper builds its own SqlConnection from CSUD and stores it in the
' shared oCmd field. update_record5 reuses that connection, so one of those inserts must run
' before it. Buttons 20 to 23 pass their clicks and focus changes on to label handlers, which swap
' label fonts to mirror mouse hover.
Imports System.Drawing.Printing
Imports Microsoft.Reporting.WinForms
Imports DevComponents.DotNetBar
Imports DevComponents
Imports System.Security.Cryptography
Imports System.Windows.Forms
Imports System.Data
Imports System.Data.SqlClient

Partial Public Class Form12
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Wraps a name in square brackets and doubles any "]" in it, so the name cannot close the
    ''' identifier early. For example, a]b becomes [a]]b]. Nothing is treated as an empty string and
    ''' gives [].
    ''' </summary>
    Private Shared Function quote_name(ByVal name As String) As String
        If name Is Nothing Then name = ""
        Return "[" & name.Replace("]", "]]") & "]"
    End Function

    ''' <summary>
    ''' Returns the profit on one grid row: (row's sale price minus the mmed value of the last row
    ''' in the material's table) times the quantity in column 1. Any failure while reading or
    ''' computing leaves the result at 0.
    ''' </summary>
    Private Function bill_profit(ByVal mat_name As String, ByVal lin_num As Integer) As Decimal
        Dim no As String
        Dim j As String
        Dim d As New DataSet
        ' With an empty material name there is nothing to look up, so the profit is 0 and no query
        ' runs.
        If mat_name = "" Then
            Dim b As Decimal = 0
            bill_profit = b
            Return bill_profit
        End If
        ' The name goes through Modify_table three times, with each result fed into the next call.
        ' The final string is the table that gets read.
        no = Modify_table(mat_name)
        no = Modify_table(no)
        no = Modify_table(no)
        Dim mn As Decimal = 0
        Try
            j = "select * from " & quote_name(no)
            Dim cnn As New SqlConnection(CSUD)
            Dim cmd As New SqlDataAdapter(j, CSUD)
            d = New DataSet
            cmd.Fill(d)

            ' Only the last row's mmed is used. An empty table gives index -1, so Rows(-1) throws,
            ' the Catch absorbs it, and the result stays 0.
            Dim num1 As Integer = d.Tables(0).Rows.Count - 1
            Dim mob1 As Decimal = d.Tables(0).Rows(num1)("mmed")
            ' use_kind picks the price column: 0 reads column 3 and 1 reads column 4. Any other
            ' value adds nothing. Example: price 15, mmed 10 and quantity 4 give (15 - 10) * 4 =
            ' 20.
            If use_kind = 0 Then
                mn = mn + ((DataGrid1.Item(lin_num, 3) - mob1) * DataGrid1.Item(lin_num, 1))
            ElseIf use_kind = 1 Then
                mn = mn + ((DataGrid1.Item(lin_num, 4) - mob1) * DataGrid1.Item(lin_num, 1))

            End If

        Catch ex As Exception

        End Try
        bill_profit = mn

    End Function
    ''' <summary>
    ''' Calls lap_datagrid1 first, then reads row y of the grid and passes that row's first-column
    ''' value to new_matprice.
    ''' </summary>
    Private Sub DataGrid1_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles DataGrid1.MouseUp
        Dim ccompan As String
        Try
            lap_datagrid1()

            ' An empty first cell marks a blank row, so nothing is priced.
            If DataGrid1.Item(y, 0).ToString = "" Then
                Exit Sub
            End If
            ' With use_kind 0 the second argument is fixed at 0. With use_kind 1 it is the row's
            ' column 2 value.
            If use_kind = 0 Then
                new_matprice(DataGrid1.Item(y, 0).ToString, 0)
            ElseIf use_kind = 1 Then
                new_matprice(DataGrid1.Item(y, 0).ToString, DataGrid1.Item(y, 2))
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation, "DorroRio - A4961")
        End Try
    End Sub

    ''' <summary>
    ''' Does the same pricing as the MouseUp handler, but for the row of the current cell. It has no
    ''' Try, so errors reach the caller.
    ''' </summary>
    Public Sub yuu()
        Dim iC As Integer = DataGrid1.CurrentCell.ColumnNumber
        Dim iR As Integer = DataGrid1.CurrentCell.RowNumber
        If DataGrid1.Item(iR, 0).ToString = "" Then
        Else
            If use_kind = 0 Then
                new_matprice(DataGrid1.Item(iR, 0).ToString, 0)
            ElseIf use_kind = 1 Then
                new_matprice(DataGrid1.Item(iR, 0).ToString, DataGrid1.Item(iR, 2))
            End If

        End If

    End Sub

    ''' <summary>
    ''' Escape hides the list and returns focus to the grid.
    ''' </summary>
    Private Sub ListBox10_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ListBox10.KeyPress

        If e.KeyChar = Chr(Keys.Escape) Then
            ListBox10.Visible = False
            DataGrid1.Focus()

        End If
    End Sub

    ''' <summary>
    ''' Clicking the button does exactly what clicking Label84 does.
    ''' </summary>
    Private Sub Button20_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button20.Click
        Call Label84_Click(sender, e)
    End Sub

    Private Sub Button21_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button21.Click
        Call Label85_Click(sender, e)

    End Sub

    ''' <summary>
    ''' Focus changes mirror mouse hover: Label86_MouseMove first resets both fonts, then the
    ''' matching label is made bold and underlined. Passing Nothing for e works because these
    ''' handlers never read it.
    ''' </summary>
    Private Sub Button20_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button20.Enter
        Call Label86_MouseMove(sender, Nothing)
        Call Label84_MouseMove(sender, Nothing)
    End Sub

    Private Sub Button20_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button20.Leave
        Call Label86_MouseMove(sender, Nothing)
    End Sub

    Private Sub Button21_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button21.Enter
        Call Label86_MouseMove(sender, Nothing)
        Call Label85_MouseMove(sender, Nothing)
    End Sub

    Private Sub Button21_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button21.Leave
        Call Label86_MouseMove(sender, Nothing)
    End Sub

    ''' <summary>
    ''' Hides GroupBox12, brings GroupBox13 to the front and copies TextBox2 into TextBox14.
    ''' </summary>
    Private Sub Label84_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Label84.Click
        Call Label86_MouseMove(sender, Nothing)
        GroupBox12.Visible = False
        GroupBox13.Visible = True
        GroupBox13.BringToFront()
        TextBox14.Text = TextBox2.Text
    End Sub

    ''' <summary>
    ''' Hides GroupBox12, clears acount_exist and TextBox2, and puts focus back in TextBox2 for a
    ''' new entry.
    ''' </summary>
    Private Sub Label85_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Label85.Click
        Call Label86_MouseMove(sender, Nothing)
        GroupBox12.Visible = False
        acount_exist = 0
        TextBox2.Text = ""
        TextBox2.Focus()

    End Sub

    ''' <summary>
    ''' Resets both labels first, so only Label84 ends up highlighted.
    ''' </summary>
    Private Sub Label84_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Label84.MouseMove
        Call Label86_MouseMove(sender, e)
        Label84.Font = New Drawing.Font("Traditional Arabic", 14, CType((FontStyle.Bold Or FontStyle.Underline), System.Drawing.FontStyle))
    End Sub

    Private Sub Label85_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Label85.MouseMove
        Call Label86_MouseMove(sender, e)
        Label85.Font = New Drawing.Font("Traditional Arabic", 14, CType((FontStyle.Bold Or FontStyle.Underline), System.Drawing.FontStyle))
    End Sub

    ''' <summary>
    ''' Returns both Label84 and Label85 to the regular style. The other hover handlers call this
    ''' before highlighting.
    ''' </summary>
    Private Sub Label86_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Label86.MouseMove
        Label84.Font = New Drawing.Font("Traditional Arabic", 14, CType((FontStyle.Regular), System.Drawing.FontStyle))
        Label85.Font = New Drawing.Font("Traditional Arabic", 14, CType((FontStyle.Regular), System.Drawing.FontStyle))
    End Sub

    ''' <summary>
    ''' Button22 and Button23 follow the same forwarding pattern as Button20 and Button21, using
    ''' Label89, Label88 and Label90.
    ''' </summary>
    Private Sub Button22_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button22.Click
        Call Label89_Click(sender, e)
    End Sub

    Private Sub Button23_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button23.Click
        Call Label88_Click(sender, e)
    End Sub

    Private Sub Button22_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button22.Enter
        Call Label90_MouseMove(sender, Nothing)
        Call Label89_MouseMove(sender, Nothing)
    End Sub

    Private Sub Button22_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button22.Leave
        Call Label90_MouseMove(sender, Nothing)
    End Sub

    Private Sub Button23_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button23.Enter
        Call Label90_MouseMove(sender, Nothing)
        Call Label88_MouseMove(sender, Nothing)
    End Sub

    Private Sub Button23_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button23.Leave
        Call Label90_MouseMove(sender, Nothing)
    End Sub

    ''' <summary>
    ''' Creates a table with 34 columns. serial is an identity primary key, and the other 33 columns
    ''' are varchar(350). An insert without a column list therefore supplies 33 values in this
    ''' column order. Failures are shown in a message, not thrown.
    ''' </summary>
    Public Sub insert_table1(ByVal table_name As String)
        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSUD)
        Dim objCommand1 As New SqlCommand("", oCmd.Connection)
        Try
            oCmd.Connection.Open()
            objCommand1.CommandText = "create table " & quote_name(table_name) & "(serial int not null Identity (1,1) primary key,debt varchar (350),credit varchar (350),acount varchar (350) not null,declaration varchar (350) not null,dedate varchar (350) not null,bnumber varchar (350),bkind varchar (350) not null,bnote varchar (350),carde varchar (350), orderz varchar (350),amo varchar (350), amla  varchar (350), price  varchar (350),acunt1 varchar (350),acunt2 varchar (350),acunt3 varchar (350),acunt4 varchar (350),acunt5 varchar (350),acunt6 varchar (350),acunt7 varchar (350),acunt8 varchar (350),acunt9 varchar (350),acunt10 varchar (350),acunt11 varchar (350),acunt12 varchar (350),acunt13 varchar (350),acunt14 varchar (350),acunt15 varchar (350),acunt16 varchar (350),acunt17 varchar (350),acunt18 varchar (350),acunt19 varchar (350),acunt20 varchar (350))"

            objCommand1.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation, "DorroRio - A1746")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Inserts 54 values by position into the named table. Errors are shown and then absorbed, so
    ''' the caller cannot tell whether the row was written.
    ''' </summary>
    Public Sub insert_record8(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String, ByVal t5 As String, ByVal t6 As String, ByVal t22 As Integer, ByVal t7 As String, ByVal t8 As Integer, ByVal t9 As String, ByVal t10 As String, ByVal t11 As String, ByVal t12 As String, ByVal t13 As String, ByVal t14 As String, ByVal t15 As String, ByVal t16 As String, ByVal t17 As String, ByVal t18 As String, ByVal t19 As String, ByVal t20 As String, ByVal t21 As String, ByVal t23 As Integer, ByVal t24 As Integer, ByVal t25 As String, ByVal t26 As String, ByVal t27 As String, ByVal t28 As String, ByVal t29 As String, ByVal t30 As String, ByVal t31 As String, ByVal t32 As String, ByVal t33 As String, ByVal t34 As String, ByVal t35 As String, ByVal t36 As String, ByVal t37 As String, ByVal t38 As String, ByVal t39 As String, ByVal t40 As String, ByVal t41 As String, ByVal t42 As String, ByVal t43 As String, ByVal t44 As String, ByVal t45 As String, ByVal t46 As String, ByVal t47 As String, ByVal t48 As String, ByVal t49 As String, ByVal t50 As String, ByVal t51 As String, ByVal t52 As String, ByVal t53 As String, ByVal t54 As String)
        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSUD)

        Dim objCommand1 As New SqlCommand("", oCmd.Connection)
        Try

            oCmd.Connection.Open()
            ' The value order differs from the argument order: t22 comes after t6, and t23 and t24
            ' come after t21. The position in this array, not the argument name, decides which
            ' column gets each value.
            Dim vals() As Object = {t1, t2, t3, t4, t5, t6, t22, t7, t8, t9, t10, t11, t12, t13, t14, t15, t16, t17, t18, t19, t20, t21, t23, t24, t25, t26, t27, t28, t29, t30, t31, t32, t33, t34, t35, t36, t37, t38, t39, t40, t41, t42, t43, t44, t45, t46, t47, t48, t49, t50, t51, t52, t53, t54}
            Dim names(vals.Length - 1) As String
            For k As Integer = 0 To vals.Length - 1
                names(k) = "@p" & k
                ' CStr(...) & "" turns Nothing into an empty string and integers into decimal
                ' text, so every parameter is a non-null string.
                objCommand1.Parameters.AddWithValue(names(k), CStr(vals(k)) & "")
            Next
            ' With no column list, values fill the columns in table order, and SQL Server skips an
            ' identity column.
            objCommand1.CommandText = "insert into " & quote_name(table_name) & " values ( " & String.Join(",", names) & ")"
            objCommand1.ExecuteNonQuery()


        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation, "Drarador 05")
        Finally
            oCmd.Connection.Close()
        End Try

    End Sub
    ''' <summary>
    ''' Inserts 34 values in their declared order. Unlike the other inserts, it rethrows after
    ''' showing the message.
    ''' </summary>
    Public Sub insert_record9(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String, ByVal t5 As String, ByVal t6 As String, ByVal t7 As String, ByVal t8 As String, ByVal t9 As String, ByVal t10 As Integer, ByVal t11 As Integer, ByVal t12 As String, ByVal t13 As String, ByVal t14 As String, ByVal t15 As String, ByVal t16 As String, ByVal t17 As String, ByVal t18 As String, ByVal t19 As String, ByVal t20 As String, ByVal t21 As String, ByVal t22 As String, ByVal t23 As String, ByVal t24 As String, ByVal t25 As String, ByVal t26 As String, ByVal t27 As String, ByVal t28 As String, ByVal t29 As String, ByVal t30 As String, ByVal t31 As String, ByVal t32 As String, ByVal t33 As String, ByVal t34 As String)
        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSUD)
        Dim vals() As Object = {t1, t2, t3, t4, t5, t6, t7, t8, t9, t10, t11, t12, t13, t14, t15, t16, t17, t18, t19, t20, t21, t22, t23, t24, t25, t26, t27, t28, t29, t30, t31, t32, t33, t34}
        Dim names(vals.Length - 1) As String
        Dim objCommand As New SqlCommand("", oCmd.Connection)
        For k As Integer = 0 To vals.Length - 1
            names(k) = "@p" & k
            objCommand.Parameters.AddWithValue(names(k), CStr(vals(k)) & "")
        Next
        Dim a As String = "insert into " & quote_name(table_name) & " values ( " & String.Join(",", names) & ")"
        objCommand.CommandText = a

        Try
            oCmd.Connection.Open()
            objCommand.ExecuteNonQuery()


        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation, "DorroRio - A1755")
            ' Rethrowing lets the caller stop its own work when this insert fails.
            Throw
        Finally

            oCmd.Connection.Close()

        End Try

    End Sub
    ''' <summary>
    ''' Inserts 12 values by position. The integer t12 is sent as text like the rest.
    ''' </summary>
    Public Sub insert_record10(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String, ByVal t5 As String, ByVal t6 As String, ByVal t7 As String, ByVal t8 As String, ByVal t9 As String, ByVal t10 As String, ByVal t11 As String, ByVal t12 As Integer)
        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSUD)
        Dim vals() As Object = {t1, t2, t3, t4, t5, t6, t7, t8, t9, t10, t11, t12}
        Dim names(vals.Length - 1) As String
        Dim objCommand As New SqlCommand("", oCmd.Connection)
        For k As Integer = 0 To vals.Length - 1
            names(k) = "@p" & k
            objCommand.Parameters.AddWithValue(names(k), CStr(vals(k)) & "")
        Next
        Dim a As String = "insert into " & quote_name(table_name) & " values ( " & String.Join(",", names) & ")"
        objCommand.CommandText = a

        Try
            oCmd.Connection.Open()
            objCommand.ExecuteNonQuery()


        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation, "Drarador 05")
        Finally

            oCmd.Connection.Close()

        End Try

    End Sub
    ''' <summary>
    ''' Inserts exactly three values, so the target table must have three non-identity columns.
    ''' </summary>
    Public Sub insert_record12(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String)
        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSUD)
        Dim a As String = "insert into " & quote_name(table_name) & " values ( @p0,@p1,@p2)"
        Dim objCommand As New SqlCommand(a, oCmd.Connection)
        objCommand.Parameters.AddWithValue("@p0", t1 & "")
        objCommand.Parameters.AddWithValue("@p1", t2 & "")
        objCommand.Parameters.AddWithValue("@p2", t3 & "")

        Try
            oCmd.Connection.Open()
            objCommand.ExecuteNonQuery()


        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation, "Drarador 05")
        Finally

            oCmd.Connection.Close()

        End Try

    End Sub
    ''' <summary>
    ''' Sets cchek to the text of t8 on every row whose acom equals t1.
    ''' </summary>
    Public Sub update_record5(ByVal table_name As String, ByVal t8 As Integer, ByVal t1 As String)
        Dim a As String = "update " & quote_name(table_name) & " set  cchek = @cchek where acom = @acom"
        ' Needs oCmd to be set by an earlier insert call, because it reuses that connection
        ' object. If oCmd is still Nothing, this line throws before the Try.
        Dim objCommand As New SqlCommand(a, oCmd.Connection)
        objCommand.Parameters.AddWithValue("@cchek", CStr(t8))
        objCommand.Parameters.AddWithValue("@acom", t1 & "")

        Try
            oCmd.Connection.Open()
            objCommand.ExecuteNonQuery()


        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation, "Drarador 05")
        Finally

            oCmd.Connection.Close()

        End Try
    End Sub

    ''' <summary>
    ''' Reads every treetable row and sets nu to 1 when the number is already used, or na to 1 when
    ''' the name is. Both flags are only ever set to 1 here, so a caller must clear them before
    ''' calling.
    ''' </summary>
    Public Sub namenum1(ByVal anumber As String, ByVal aname As String)
        Dim chk, str1 As String
        Dim i As Integer
        chk = "select * from treetable"

        Dim ds As New DataSet

        Try

            Dim cmd100 As New SqlDataAdapter(chk, CSUD)
            cmd100.TableMappings.Add("Table", "treetable")

            ds = New DataSet
            cmd100.Fill(ds)

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation, "DorroRio - A4962")
            ' Label89_Click then stops as on a used number, and no account is added unchecked.
            nu = 1
            Exit Sub
        End Try
        ' Every clashing row rewrites Label53, so the message names the last clash found. An empty
        ' table runs no iterations and sets neither flag.
        Dim num1 As Integer = ds.Tables("treetable").Rows.Count - 1
        For i = 0 To num1
            data_row = ds.Tables("treetable").Rows(i)


            ' The number is compared exactly. For the name, only the stored value is trimmed
            ' before comparing with aname.
            If data_row("anumber") = anumber Then
                Label53.Text = " الرجاء التأكد من الرقم لأنه مستخدم في الحساب " & data_row("acom")
                GroupBox5.Visible = True
                GroupBox5.BringToFront()
                Button10.Select()
                nu = 1

            End If
            If data_row("aname").ToString.Trim = aname Then
                Label53.Text = " الرجاء التأكد من الاسم لأنه مستخدم في الحساب " & data_row("acom")
                GroupBox5.Visible = True
                GroupBox5.BringToFront()
                Button10.Select()
                na = 1
            End If

        Next

    End Sub


    ''' <summary>
    ''' Searches treetable for accounts whose acom contains the typed text, excluding rows with
    ''' cchek = 1.
    ''' </summary>
    Private Sub TextBox13_Leave(sender As Object, e As EventArgs) Handles TextBox13.Leave
        Dim coma, z, str1 As String
        Dim ds As New DataSet
        coma = TextBox13.Text
        ListBox11.Items.Clear()
        ' "%" on both sides makes this a substring match, and a typed % or _ also acts as a
        ' wildcard. Rows whose cchek is NULL fail cchek <> 1 too, so they are excluded.
        str1 = "select * from treetable where acom like @acom AND cchek <> 1 order by aname asc"


        Try

            Dim displayadapter1 As New SqlDataAdapter(str1, CSUD)
            displayadapter1.SelectCommand.Parameters.AddWithValue("@acom", "%" & coma & "%")
            displayadapter1.TableMappings.Add("Table", "treetable")

            displayadapter1.Fill(ds)
            Dim dt As DataTable = ds.Tables("treetable")
            Dim dv As New DataView(dt)
            ListBox11.Visible = True
            Dim num As Integer = ds.Tables("treetable").Rows.Count - 1
            If num < 0 Then
                ListBox11.Visible = False
                Exit Sub


            End If
            ' A single match fills the box directly. For example, typing "cash" when only "cash
            ' box" matches sets the text to "cash box" with no list shown.
            If num = 0 Then
                data_row = ds.Tables("treetable").Rows(num)
                TextBox13.Text = data_row("acom")
                ListBox11.Visible = False
            End If
            ' Several matches are listed, sorted by aname, and focus moves to the list so a choice
            ' can be made.
            If num > 0 Then
                For i = 0 To num
                    data_row = ds.Tables("treetable").Rows(i)
                    ListBox11.Items.Add(data_row("acom"))
                Next
                ListBox11.Visible = True
                ListBox11.Focus()
            End If


        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation, "DorroRio - A4963")
        End Try

    End Sub

    ''' <summary>
    ''' Copies the chosen account into TextBox13 and hides the list.
    ''' </summary>
    Private Sub ListBox11_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListBox11.DoubleClick
        Dim selectedacount As String
        selectedacount = ListBox11.SelectedItem
        TextBox13.Text = selectedacount
        ListBox11.Visible = False
    End Sub

    ''' <summary>
    ''' When the list holds a single item, entering it picks that item at once. Otherwise the first
    ''' item is preselected.
    ''' </summary>
    Private Sub ListBox11_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListBox11.Enter

        If ListBox11.Items.Count >= 1 Then
            ListBox11.SetSelected(0, True)
            If ListBox11.Items.Count = 1 Then
                ListBox11.SetSelected(0, True)
                TextBox13.Text = ListBox11.SelectedItem()
                ListBox11.Visible = False

            End If
        End If

    End Sub

    ''' <summary>
    ''' Enter accepts the selection the same way a double-click does. Escape closes the list without
    ''' changing the text.
    ''' </summary>
    Private Sub ListBox11_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ListBox11.KeyPress
        If e.KeyChar = Chr(Keys.Escape) Then
            ListBox11.Visible = False
        End If
        If e.KeyChar = Chr(Keys.Enter) Then
            ListBox11_DoubleClick(sender, e)
        End If
    End Sub

    ''' <summary>
    ''' Reruns the same account search as leaving TextBox13.
    ''' </summary>
    Private Sub PictureBox2_Click(sender As Object, e As EventArgs) Handles PictureBox2.Click
        TextBox13_Leave(sender, e)
    End Sub
End Class
