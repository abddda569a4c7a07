' Holds Form12's SQL Server write helpers and a few label click handlers. Each update or delete
' helper builds the statement text, puts the string arguments in as parameters and runs the
' command on the connection of the form's own oCmd field. Each helper opens that shared connection
' for one command and closes it afterwards, so the connection must be closed whenever a helper is
' called. Errors go to a message box and are not raised again, so the caller cannot tell that a
' write failed. The click handlers show or hide group boxes, or pass control to other handlers in
' the form.
Imports System.Data.SqlClient

Partial Public Class Form12
    Inherits System.Windows.Forms.Form

    Private Sub Label65_Click(sender As System.Object, e As System.EventArgs) Handles Label65.Click
        ' Passes Nothing as the event arguments, so the called handler must not rely on mouse
        ' data. Label64_Click below does exactly the same thing.
        Label67_MouseMove(sender, Nothing)
        GroupBox7.Visible = False
    End Sub

    Private Sub Label64_Click(sender As System.Object, e As System.EventArgs) Handles Label64.Click
        Label67_MouseMove(sender, Nothing)
        GroupBox7.Visible = False
    End Sub
    ''' <summary>
    ''' Updates debt, credit and four text columns. The WHERE clause needs an exact match on column
    ''' t7 against t8, and column t9 must contain t10 anywhere in it. A t10 of "12" matches "12",
    ''' "A12" and "120", so more than one row can change.
    ''' </summary>
    Public Sub update_record1(ByVal table_name As String, ByVal t1 As Decimal, ByVal t2 As Decimal, ByVal t3 As String, _
                                   ByVal t4 As String, ByVal t5 As String, ByVal t6 As String, ByVal t7 As String, ByVal t8 As Integer, ByVal t9 As String, ByVal t10 As String)
        ' Table and column names cannot be SQL parameters, so they are spliced in as given. The
        ' Decimal values go in as quoted text formatted with the invariant culture, and the Integer
        ' value as quoted text formatted with the current culture.
        Dim StrSql As String = "update " & table_name & " set  " & _
                           "debt = '" & t1.ToString(System.Globalization.CultureInfo.InvariantCulture) & "'" & ", " & _
                           "credit = '" & t2.ToString(System.Globalization.CultureInfo.InvariantCulture) & "'" & ", " & _
                           "acount = @t3" & ", " & _
                           "declaration = @t4" & ", " & _
                           "dedate = @t5" & ", " & _
                           "bnote = @t6" & _
                           " where " & t7 & " = " & "'" & t8 & "' and " & t9 & " like" & "'%' + @t10 + '%'"
        ' The local oCmd hides the form field of the same name, and it borrows only that field's
        ' connection. Each Me.oCmd here refers to the shared field.
        Dim oCmd As New SqlCommand(StrSql, Me.oCmd.Connection)
        ' If(x, "") turns Nothing into an empty string, so these parameters never send a database
        ' null. A null t10 becomes '%%', which matches every non-null value in column t9.
        oCmd.Parameters.AddWithValue("@t3", If(t3, ""))
        oCmd.Parameters.AddWithValue("@t4", If(t4, ""))
        oCmd.Parameters.AddWithValue("@t5", If(t5, ""))
        oCmd.Parameters.AddWithValue("@t6", If(t6, ""))
        oCmd.Parameters.AddWithValue("@t10", If(t10, ""))
        Try
            ' If the connection is already open, Open throws. The Catch then shows the message,
            ' and Finally still closes the connection.
            Me.oCmd.Connection.Open()
            oCmd.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Drarador 05")
            ' Finally still runs after Exit Sub, so the connection closes on both success and
            ' failure.
            Exit Sub
        Finally
            Me.oCmd.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Parameters t1 to t43 fill the SET columns in the order written, and t44 names the key
    ''' column. The text arguments are sent as parameters, with Nothing turned into "". The Integer
    ''' and Decimal arguments are pasted in as quoted text that SQL Server has to convert.
    ''' </summary>
    Public Sub update_record(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As Integer, _
                                   ByVal t4 As Decimal, ByVal t5 As Decimal, ByVal t6 As Integer, ByVal t7 As Decimal, ByVal t8 As Decimal, ByVal t9 As Integer, ByVal t10 As Decimal, ByVal t11 As Decimal, _
                                   ByVal t12 As Integer, ByVal t13 As Decimal, ByVal t14 As Decimal, ByVal t15 As Integer, ByVal t16 As Decimal, ByVal t17 As Decimal, ByVal t18 As Integer _
                                   , ByVal t19 As Decimal, ByVal t20 As Decimal, ByVal t21 As Integer, _
                                   ByVal t22 As Integer, ByVal t23 As Integer, ByVal t24 As Decimal, ByVal t25 As String, ByVal t26 As Decimal, ByVal t27 As Integer, ByVal t28 As String, ByVal t29 As String, _
                                   ByVal t30 As Decimal, ByVal t31 As Decimal, ByVal t32 As String, ByVal t33 As String, ByVal t34 As Decimal, ByVal t35 As String, ByVal t36 As Decimal, ByVal t37 As Decimal, ByVal t38 As Decimal _
                                  , ByVal t39 As String, ByVal t40 As Integer, ByVal t41 As String, ByVal t42 As String, ByVal t43 As Integer, ByVal t44 As String, _
                                   ByVal t45 As String, ByVal t46 As String)
        ' Here each Decimal goes through & and so uses the current culture, unlike update_record1.
        ' For example, 12.5 becomes '12,5' under a culture whose decimal separator is a comma. The
        ' table and column names are pasted in as given.
        Dim StrSql As String = "update " & table_name & " set  " & _
                           "acount = @t1" & ", " & _
                           "material = @t2" & ", " & _
                           "amo1 = '" & t3 & "'" & ", " & _
                           "ppu1 = '" & t4 & "'" & ", " & _
                           "sum1 = '" & t5 & "'" & ", " & _
                           "amo2 = '" & t6 & "'" & ", " & _
                           "ppu2 = '" & t7 & "'" & ", " & _
                           "sum2 = '" & t8 & "'" & ", " & _
                           "amo3 = '" & t9 & "'" & ", " & _
                           "ppu3 = '" & t10 & "'" & ", " & _
                           "sum3 = '" & t11 & "'" & ", " & _
                           "amo4 = '" & t12 & "'" & ", " & _
                           "ppu4 = '" & t13 & "'" & ", " & _
                           "sum4 = '" & t14 & "'" & ", " & _
                           "amo5 = '" & t15 & "'" & ", " & _
                           "ppu5 = '" & t16 & "'" & ", " & _
                           "sum5 = '" & t17 & "'" & ", " & _
                           "amo6 = '" & t18 & "'" & ", " & _
                           "ppu6 = '" & t19 & "'" & ", " & _
                           "sum6 = '" & t20 & "'" & ", " & _
                           "kind = '" & t21 & "'" & ", " & _
                           "a_out = '" & t22 & "'" & ", " & _
                           "a_in = '" & t23 & "'" & ", " & _
                           "ppu = '" & t24 & "'" & ", " & _
                           "s_house = @t25" & ", " & _
                           "discount = '" & t26 & "'" & ", " & _
                           "c_amount = '" & t27 & "'" & ", " & _
                           "bdate = @t28" & ", " & _
                           "payway = @t29" & ", " & _
                           "price = '" & t30 & "'" & ", " & _
                           "mmed = '" & t31 & "'" & ", " & _
                           "declaration = @t32" & ", " & _
                           "scubnum = @t33" & ", " & _
                           "fdiscount = '" & t34 & "'" & ", " & _
                           "diskind = @t35" & ", " & _
                           "msum = '" & t36 & "'" & ", " & _
                           "profit = '" & t37 & "'" & ", " & _
                           "transport = '" & t38 & "'" & ", " & _
                           "place = @t39" & ", " & _
                           "amo = '" & t40 & "'" & ", " & _
                           "unite = @t41" & ", " & _
                           "bname = @t42" & ", " & _
                           "brank = '" & t43 & "'" & _
                           " where " & t44 & " = " & "@t45 and bkind = @t46"
        ' Every @name in the SQL text needs a matching parameter here. A name left unadded makes
        ' ExecuteNonQuery fail, and the message box shows that failure.
        Dim oCmd As New SqlCommand(StrSql, Me.oCmd.Connection)
        oCmd.Parameters.AddWithValue("@t1", If(t1, ""))
        oCmd.Parameters.AddWithValue("@t2", If(t2, ""))
        oCmd.Parameters.AddWithValue("@t25", If(t25, ""))
        oCmd.Parameters.AddWithValue("@t28", If(t28, ""))
        oCmd.Parameters.AddWithValue("@t29", If(t29, ""))
        oCmd.Parameters.AddWithValue("@t32", If(t32, ""))
        oCmd.Parameters.AddWithValue("@t33", If(t33, ""))
        oCmd.Parameters.AddWithValue("@t35", If(t35, ""))
        oCmd.Parameters.AddWithValue("@t39", If(t39, ""))
        oCmd.Parameters.AddWithValue("@t41", If(t41, ""))
        oCmd.Parameters.AddWithValue("@t42", If(t42, ""))
        ' A row changes only when its t44 column equals t45 exactly and its bkind equals t46.
        ' Every row that meets both conditions is updated.
        oCmd.Parameters.AddWithValue("@t45", If(t45, ""))
        oCmd.Parameters.AddWithValue("@t46", If(t46, ""))
        Try
            Me.oCmd.Connection.Open()
            oCmd.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Drarador 05")
            Exit Sub
        Finally
            Me.oCmd.Connection.Close()
        End Try

    End Sub
    ''' <summary>
    ''' Writes a smaller set of columns than update_record. Note the argument order: t24, t25 and
    ''' t26 come before t21, t22 and t23, and callers pass them by position. Some column types also
    ''' differ from update_record. Here amo is a String parameter, while scubnum and diskind are
    ''' quoted Integers rather than String parameters.
    ''' </summary>
    Public Sub update_record4(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, _
                                  ByVal t3 As Integer, ByVal t4 As Integer, ByVal t5 As Decimal, _
                                  ByVal t6 As String, ByVal t7 As Decimal, ByVal t8 As Integer, ByVal t9 As String, ByVal t10 As String, _
                                  ByVal t11 As Decimal, ByVal t12 As Decimal, ByVal t13 As String, _
                                  ByVal t14 As Integer, ByVal t15 As Decimal, ByVal t16 As Integer, _
                                  ByVal t17 As Decimal, ByVal t18 As Decimal, ByVal t19 As Decimal, ByVal t20 As String, ByVal t24 As String, ByVal t25 As String, _
                                  ByVal t26 As Integer, ByVal t21 As String, ByVal t22 As Integer, ByVal t23 As String)
        ' The WHERE clause compares column t21 with the Integer t22 as quoted text, and then
        ' checks bkind against @t23. The closing quote ends the literal, so "'and" still reads as
        ' a separate keyword.
        Dim StrSql As String = "update " & table_name & " set  " & _
                           "acount = @t1" & ", " & _
                           "material = @t2" & ", " & _
                           "a_out = '" & t3 & "'" & ", " & _
                           "a_in = '" & t4 & "'" & ", " & _
                           "ppu = '" & t5 & "'" & ", " & _
                           "s_house = @t6" & ", " & _
                           "discount = '" & t7 & "'" & ", " & _
                           "c_amount = '" & t8 & "'" & ", " & _
                           "bdate = @t9" & ", " & _
                           "payway = @t10" & ", " & _
                           "price = '" & t11 & "'" & ", " & _
                           "mmed = '" & t12 & "'" & ", " & _
                           "declaration = @t13" & ", " & _
                           "scubnum = '" & t14 & "'" & ", " & _
                           "fdiscount = '" & t15 & "'" & ", " & _
                           "diskind = '" & t16 & "'" & ", " & _
                           "msum = '" & t17 & "'" & ", " & _
                           "profit = '" & t18 & "'" & ", " & _
                           "transport = '" & t19 & "'" & ", " & _
                           "place = @t20" & ", " & _
                           "amo = @t24" & ", " & _
                           "unite = @t25" & ", " & _
                           "brank = '" & t26 & "'" & _
                           " where " & t21 & " = " & "'" & t22 & "'and bkind = @t23"
        Dim oCmd As New SqlCommand(StrSql, Me.oCmd.Connection)
        oCmd.Parameters.AddWithValue("@t1", If(t1, ""))
        oCmd.Parameters.AddWithValue("@t2", If(t2, ""))
        oCmd.Parameters.AddWithValue("@t6", If(t6, ""))
        oCmd.Parameters.AddWithValue("@t9", If(t9, ""))
        oCmd.Parameters.AddWithValue("@t10", If(t10, ""))
        oCmd.Parameters.AddWithValue("@t13", If(t13, ""))
        oCmd.Parameters.AddWithValue("@t20", If(t20, ""))
        oCmd.Parameters.AddWithValue("@t24", If(t24, ""))
        oCmd.Parameters.AddWithValue("@t25", If(t25, ""))
        ' The parameters are added in a different order from the argument list. SqlClient matches
        ' parameters by name, so this order has no effect.
        oCmd.Parameters.AddWithValue("@t23", If(t23, ""))
        Try
            Me.oCmd.Connection.Open()
            oCmd.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Drarador 05")
            Exit Sub
        Finally
            Me.oCmd.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Works like update_record1 but narrows the match with serial = t11. That Integer is pasted in
    ''' without quotes. Its two Decimals use the current culture, unlike update_record1, which uses
    ''' the invariant culture.
    ''' </summary>
    Public Sub update_record3(ByVal table_name As String, ByVal t1 As Decimal, ByVal t2 As Decimal, ByVal t3 As String, _
                             ByVal t4 As String, ByVal t5 As String, ByVal t6 As String, ByVal t7 As String, ByVal t8 As Integer, ByVal t9 As String, ByVal t10 As String, ByVal t11 As Integer)
        Dim StrSql As String = "update " & table_name & " set  " & _
                           "debt = '" & t1 & "'" & ", " & _
                           "credit = '" & t2 & "'" & ", " & _
                           "acount = @t3" & ", " & _
                           "declaration = @t4" & ", " & _
                           "dedate = @t5" & ", " & _
                           "bnote = @t6" & _
                           " where " & t7 & " = " & "'" & t8 & "' and " & t9 & " like" & "'%' + @t10 + '%'" & " and serial = " & t11
        ' The debt and credit values are already in the SQL text, so only the five string values
        ' become parameters.
        Dim oCmd As New SqlCommand(StrSql, Me.oCmd.Connection)
        oCmd.Parameters.AddWithValue("@t3", If(t3, ""))
        oCmd.Parameters.AddWithValue("@t4", If(t4, ""))
        oCmd.Parameters.AddWithValue("@t5", If(t5, ""))
        oCmd.Parameters.AddWithValue("@t6", If(t6, ""))
        oCmd.Parameters.AddWithValue("@t10", If(t10, ""))
        Try
            Me.oCmd.Connection.Open()
            oCmd.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Drarador 05")
            Exit Sub
        Finally
            Me.oCmd.Connection.Close()
        End Try
    End Sub



    ''' <summary>
    ''' The demo1 flag picks the path. When it is 1, c_dem("bill4") runs first, and then the value
    ''' of tajw at that moment decides the branch.
    ''' </summary>
    Private Sub Label14_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Label14.Click
        If demo1 = 1 Then
            ' tajw is read only after this call returns, so anything c_dem changes affects the
            ' test below.
            c_dem("bill4")
            If tajw = "d" Then
                ' In the "d" case, GroupBox23 is shown instead of the prompt. Labels 13, 14 and 15
                ' and menu items 2, 4 and 7 are disabled, and nothing here enables them again.
                GroupBox23.Visible = True
                GroupBox23.BringToFront()
                Label13.Enabled = False
                Label14.Enabled = False
                Label15.Enabled = False


                MenuItem2.Enabled = False
                MenuItem4.Enabled = False
                MenuItem7.Enabled = False

            Else
                GroupBox2.Visible = True
                GroupBox2.BringToFront()
                ' The prompt is a fixed Arabic sentence with TextBox1's text joined straight onto
                ' it, with no space in between. The same prompt is built in the branch below.
                Label38.Text = "هل أنت متأكد من حذف الفاتورة" & TextBox1.Text
                ' Button18 gets focus, so pressing Enter acts on it first.
                Button18.Select()

            End If
        Else


            GroupBox2.Visible = True
            GroupBox2.BringToFront()
            Label38.Text = "هل أنت متأكد من حذف الفاتورة" & TextBox1.Text
            Button18.Select()
        End If

    End Sub

    ''' <summary>
    ''' Deletes the rows where column t1 equals t2 and column t3 equals t4. Both values are
    ''' parameters, but the table and column names are pasted in as given. A Nothing value becomes
    ''' "", so it matches only empty strings and never a null.
    ''' </summary>
    Public Sub delet_record(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String)
        Dim StrSql As String = "delete from " & table_name & " where " & t1 & " = " & "@t2 and " & t3 & " = " & "@t4"
        Dim oCmd As New SqlCommand(StrSql, Me.oCmd.Connection)
        oCmd.Parameters.AddWithValue("@t2", If(t2, ""))
        oCmd.Parameters.AddWithValue("@t4", If(t4, ""))
        Try
            Me.oCmd.Connection.Open()
            oCmd.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Drarador 05")
            Exit Sub
        Finally
            Me.oCmd.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Column t1 is compared with the Integer t2 as quoted text, and column t3 is a substring match
    ''' on t4. For example, t4 = "5" deletes rows whose t3 column holds "5", "15" or "50".
    ''' </summary>
    Public Sub delet_record1(ByVal table_name As String, ByVal t1 As String, ByVal t2 As Integer, ByVal t3 As String, ByVal t4 As String)
        Dim StrSql As String = "delete from " & table_name & " where " & t1 & " = " & "'" & t2 & "' and " & t3 & " like " & "'%' + @t4 + '%'"
        Dim oCmd As New SqlCommand(StrSql, Me.oCmd.Connection)
        oCmd.Parameters.AddWithValue("@t4", If(t4, ""))
        Try
            Me.oCmd.Connection.Open()
            oCmd.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Drarador 05")
            Exit Sub
        Finally
            Me.oCmd.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Has a single equality condition, so every row whose column t1 equals t2 is deleted.
    ''' </summary>
    Public Sub delet_record2(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String)
        Dim StrSql As String = "delete from " & table_name & " where " & t1 & " = " & "@t2"
        Dim oCmd As New SqlCommand(StrSql, Me.oCmd.Connection)
        oCmd.Parameters.AddWithValue("@t2", If(t2, ""))
        Try
            Me.oCmd.Connection.Open()
            oCmd.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Drarador 05")
            Exit Sub
        Finally
            Me.oCmd.Connection.Close()
        End Try
    End Sub

    Private Sub Label17_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label17.Click
        ' And is not short-circuit, so all three comparisons are evaluated. For example, xxxl = 1,
        ' h = 4, k = 5 and lin = 0 takes this branch.
        If xxxl = 1 And k = h + 1 And lin > -1 Then

            Label13_Click(sender, e)
            ' action is set only after Label13_Click returns, so that handler still sees the
            ' earlier value.
            action = 3

        Else
            ' xxxl is set before Close, so any code that runs while the form closes already sees
            ' it as 1.
            xxxl = 1
            Me.Close()

        End If

    End Sub

End Class
