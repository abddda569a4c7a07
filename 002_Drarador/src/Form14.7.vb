' Inserts, deletes and browses voucher rows of the bond6 table for a Windows Forms screen through
' SqlClient. Label14_Click and Label13_Click step the number in TextBox1 up or down by one, reload
' that voucher's rows into DataGrid1 and two list boxes, apply permission, rank and round_data
' gates to the action labels and menu items, and compute debit, credit and balance totals. The
' insert and delete helpers share the form-level oCmd: only insert_record5 and insert_record6
' assign its connection, and the delet_record methods run on whatever connection it holds at the
' time. Every helper reports a database error in a message box and returns normally, so callers
' cannot see that a write failed.
#Region " Imports "

Imports System
Imports System.Drawing
Imports System.ComponentModel
Imports System.Windows.Forms
Imports System.Data
Imports System.Data.SqlClient

#End Region

Partial Public Class Form14
    Inherits System.Windows.Forms.Form
#Region " Code Modules Level"


#End Region

    ''' <summary>
    ''' Inserts one row of 34 values by position, so the target table's columns must be in the same
    ''' order as t1 to t34. Only t10 and t11 are Integer; the rest are strings.
    ''' </summary>
    Public Sub insert_record5(ByVal table_name As String, ByVal t1 As String, _
     ByVal t2 As String, ByVal t3 As String, ByVal t4 As String, ByVal t5 As String, _
     ByVal t6 As String, ByVal t7 As String, ByVal t8 As String, ByVal t9 As String, _
     ByVal t10 As Integer, ByVal t11 As Integer, _
     ByVal t12 As String, ByVal t13 As String, ByVal t14 As String, _
     ByVal t15 As String, ByVal t16 As String, ByVal t17 As String, _
     ByVal t18 As String, ByVal t19 As String, ByVal t20 As String, _
     ByVal t21 As String, ByVal t22 As String, ByVal t23 As String, _
     ByVal t24 As String, ByVal t25 As String, ByVal t26 As String, _
     ByVal t27 As String, ByVal t28 As String, ByVal t29 As String, _
     ByVal t30 As String, ByVal t31 As String, ByVal t32 As String, _
     ByVal t33 As String, ByVal t34 As String)

        ' A new command and connection are stored in the shared oCmd field on each call. The
        ' delet_record methods later reuse this connection.
        oCmd = New SqlClient.SqlCommand
        oCmd.Connection = New SqlClient.SqlConnection(CSUD)
        Dim the_sql As String = "insert into " & table_name & " values " & _
        "( @t1,@t2,@t3,@t4,@t5,@t6,@t7,@t8,@t9,@t10,@t11,@t12,@t13,@t14,@t15,@t16,@t17" & _
        ",@t18,@t19,@t20,@t21,@t22,@t23,@t24,@t25,@t26,@t27,@t28,@t29,@t30,@t31,@t32,@t33,@t34" & _
        ")"
        Dim cmd As New SqlClient.SqlCommand(the_sql, oCmd.Connection)
        ' The values are boxed into one array so that parameters @t1 to @t34 can be added in a
        ' loop. Index n maps to "@t" & (n + 1); for example, index 9 holds t10 and becomes @t10.
        Dim values() As Object = {t1, t2, t3, t4, t5, t6, t7, t8, t9, t10, t11, t12, t13, t14, t15, t16, t17, _
            t18, t19, t20, t21, t22, t23, t24, t25, t26, t27, t28, t29, t30, t31, t32, t33, t34}
        For n As Integer = 0 To values.Length - 1
            ' A Nothing string is sent as an empty string rather than as a missing value. The
            ' boxed Integers t10 and t11 are never Nothing, so they pass through unchanged.
            cmd.Parameters.AddWithValue("@t" & (n + 1), If(values(n), ""))
        Next
        ' Open, execute and close happen inside the same Try. The Finally closes the connection
        ' even when Open or the insert throws.
        Try
            oCmd.Connection.Open()
            cmd.ExecuteNonQuery()
        Catch ex As Exception
            ' The exception is shown and then swallowed. Execution continues in the caller as
            ' though the insert had worked.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "DorroRio - A1723")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
    Public Sub insert_record6(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String)


        oCmd = New SqlClient.SqlCommand
        oCmd.Connection = New SqlClient.SqlConnection(CSUD)
        Dim the_sql As String = "insert into " & table_name & " values " & _
        "( @t1" & _
        ",@t2" & _
        ",@t3" & _
        ")"
        Dim cmd As New SqlClient.SqlCommand(the_sql, oCmd.Connection)
        cmd.Parameters.AddWithValue("@t1", If(t1, ""))
        cmd.Parameters.AddWithValue("@t2", If(t2, ""))
        cmd.Parameters.AddWithValue("@t3", If(t3, ""))
        Try
            oCmd.Connection.Open()
            cmd.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "Drarador 05")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
    'delete record===========================================================================
    Private Sub Label24_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Label24.Click
        ' When demo1 is 1 and c_dem leaves tajw as "d", the method shows GroupBox23, disables the
        ' add, delete and edit labels and menu items, and returns before the confirmation appears.
        If (demo1 = 1) Then
            c_dem("bond6")
            If tajw = "d" Then
                GroupBox23.Visible = True : GroupBox23.BringToFront()
                Label20.Enabled = False
                Label24.Enabled = False
                Label25.Enabled = False
                MenuItem2.Enabled = False
                MenuItem4.Enabled = False
                MenuItem7.Enabled = False
                Return
            End If
        End If
        ' This handler does not delete anything. It shows the GroupBox1 prompt, with the voucher
        ' number from TextBox1 added to its text, and moves focus to Button17.
        GroupBox1.Visible = True
        Label28.Text = "هل أنت متأكد من حذف السند" & TextBox1.Text
        Button17.Select()
    End Sub
    ''' <summary>
    ''' Deletes rows where the column named in t1 equals t2 and bkind equals t3. t1 is placed into
    ''' the SQL text as a column name, while t2 and t3 are sent as parameters.
    ''' </summary>
    Sub delet_record(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String)

        Dim the_sql As String
        the_sql = "delete from " & table_name & " where " & t1 & " = @t2 and bkind = @t3 "

        ' Runs on the connection last assigned to oCmd by insert_record5 or insert_record6. The
        ' connection is opened here and closed again in Finally.
        Dim cmd As New SqlClient.SqlCommand(the_sql, oCmd.Connection)
        cmd.Parameters.AddWithValue("@t2", If(t2, ""))
        cmd.Parameters.AddWithValue("@t3", If(t3, ""))
        Try
            oCmd.Connection.Open()
            cmd.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "Drarador 05")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Same as delet_record but matches only the t1 column against t2. It removes every matching
    ''' row, whatever its bkind.
    ''' </summary>
    Sub delet_record1(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String)

        Dim the_sql As String
        the_sql = "delete from " & table_name & " where " & t1 & " = @t2"

        Dim cmd As New SqlClient.SqlCommand(the_sql, oCmd.Connection)
        cmd.Parameters.AddWithValue("@t2", If(t2, ""))
        Try
            oCmd.Connection.Open()
            cmd.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "Drarador 05")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Narrows delet_record with a third condition on the acount column. It matches on the t1
    ''' column, bkind and acount together.
    ''' </summary>
    Sub delet_record2(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String)

        Dim the_sql As String
        the_sql = "delete from " & table_name & " where " & t1 & " = @t2 and bkind = @t3 and acount = @t4"

        Dim cmd As New SqlClient.SqlCommand(the_sql, oCmd.Connection)
        cmd.Parameters.AddWithValue("@t2", If(t2, ""))
        cmd.Parameters.AddWithValue("@t3", If(t3, ""))
        cmd.Parameters.AddWithValue("@t4", If(t4, ""))
        Try
            oCmd.Connection.Open()
            cmd.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "Drarador 05")
        Finally
            oCmd.Connection.Close()
        End Try

    End Sub
    Private Sub Label27_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label27.Click

        ' When the three form-state conditions all hold, this runs the Label20_Click handler and
        ' then sets action to 3, instead of closing the form. Label13_Click tests the same
        ' condition and sets action to 1.
        If xxxl = 1 And k = h + 1 And lin > -1 Then
            Label20_Click(sender, e)
            action = 3
        Else
            ' xxxl is set to 1 before Close so that any handler run while the form closes sees the
            ' same value.
            xxxl = 1
            Me.Close()
        End If
    End Sub
    Private Sub Label14_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label14.Click

        Cursor = Cursors.WaitCursor
        first = 1
        ' Val converts the current text to a number before adding 1. For example, "12" becomes 13,
        ' and non-numeric text counts as 0, giving 1.
        TextBox1.Text = Val(TextBox1.Text) + 1
        k = Val(TextBox1.Text)
        xxxl = 1
        old_number = TextBox1.Text
        Label20.Enabled = False

        Label25.Enabled = True
        Label24.Enabled = True
        Label26.Enabled = True
        Label15.Enabled = True
        Label13.Enabled = True
        Label40.Enabled = True
        MenuItem2.Enabled = True
        MenuItem3.Enabled = True
        MenuItem4.Enabled = True
        MenuItem5.Enabled = True
        MenuItem7.Enabled = False
        MenuItem8.Enabled = True


        ' Label16 and Label14 are disabled only when k equals h. Otherwise they keep whatever
        ' state they already had.
        If k = h Then
            Label16.Enabled = False
            Label14.Enabled = False
        End If
        ' InitializeForm receives the connection string and the from and where text for this
        ' voucher. The query below is then built from m_FieldInfos and the m_ clause fields, which
        ' are read after this call returns.
        InitializeForm(" ", CSUD, "from bond6", "where bond6.bkind = 'ميزانية ' and bond6.bnumber = '" & Modify_num(k) & "'", "", "")
        Dim field_list As String = ""
        ' Each field is added with a leading comma, and Substring(1) then removes the first comma.
        ' For example, fields serial and acount give ",serial,acount", which becomes "select
        ' serial,acount".
        For Each field_info As FieldInfo In m_FieldInfos

            field_list = field_list & "," & field_info.DbName
            If field_info.DbName <> field_info.DisplayName Then
                field_list = field_list & "as [" & field_info.DisplayName & "]"
            End If
        Next
        field_list = "select " & field_list.Substring(1)

        Dim SQL As String = _
      field_list & " " & _
      m_FromClause & " " & _
      m_JoinClause & " " & _
      m_GroupBy & " " & _
      m_OrderBy

        ' Open the connection. 
        Dim oConnection As New SqlConnection
        oConnection.ConnectionString = m_ConnectString
        oConnection.Open()
        ' The adapter is given the connection string, not oConnection. Fill opens and closes its
        ' own connection, separate from the one opened just before.
        data_adapter = New SqlDataAdapter(SQL, m_ConnectString)
        data_set = New DataSet
        data_adapter.Fill(data_set)
        oConnection.Close()
        data_table = data_set.Tables(0)
        'New ITEms

        Label78.DataBindings.Clear()
        DomainUpDown1.DataBindings.Clear()

        Label78.DataBindings.Add("text", data_table, "bname")
        ' DomainUpDown1 shows brank from the current row of data_table, and the rank check below
        ' compares urank against this text.
        DomainUpDown1.DataBindings.Add("text", data_table, "brank")


        'Authoraztion
        If ubala = 0 Or demo = 1 Then
            'h1
            Label20.Enabled = False
            'h2 
            MenuItem7.Enabled = False
        End If
        ' Each permission flag works the same way: when it is 0, its label and its menu item are
        ' disabled together.
        If ubald = 0 Then
            'h1
            Label24.Enabled = False
            'h2
            MenuItem2.Enabled = False
        End If
        If ubalu = 0 Then
            'h1
            Label25.Enabled = False
            'h2
            MenuItem4.Enabled = False
        End If
        If ubalp = 0 Then
            'h1
            Label40.Enabled = False
            'h2
            MenuItem8.Enabled = False
        End If


        'check for ranks
        If urank >= DomainUpDown1.Text Then
            ' Reached only when the user's rank is at least the voucher's brank. Otherwise the
            ' grid, lists and totals are emptied and the edit controls disabled.
            DisplayResults()
            DataGrid1.DataSource = data_set.Tables(0)

            ' When round_data is 2, add, delete, edit and Label26 are disabled together with their
            ' menu items. The grid is still filled.
            If round_data = 2 Then
                'h1
                Label20.Enabled = False

                Label24.Enabled = False
                Label25.Enabled = False
                Label26.Enabled = False
                'h2
                MenuItem2.Enabled = False
                MenuItem4.Enabled = False
                MenuItem5.Enabled = False
                MenuItem7.Enabled = False

            End If

            ' r is the index of the last row, so an empty result gives -1.
            r = data_set.Tables(0).Rows.Count - 1
            ' With no rows, every action except Label26 is disabled, lin becomes -1 and the method
            ' stops. Label78 and DomainUpDown1 stay bound in this case.
            If r < 0 Then

                Label20.Enabled = False
                MenuItem7.Enabled = False

                Label24.Enabled = False
                MenuItem2.Enabled = False
                Label25.Enabled = False
                MenuItem4.Enabled = False

                Label40.Enabled = False
                MenuItem8.Enabled = False

                Label26.Enabled = True
                lin = -1
                Cursor = Cursors.Default
                Exit Sub
            End If


            Label17.DataBindings.Clear()
            Label18.DataBindings.Clear()
            TextBox2.DataBindings.Clear()
            ComboBox19.DataBindings.Clear()
            TextBox3.DataBindings.Clear()
            DateTimePicker1.DataBindings.Clear()

            DateTimePicker1.DataBindings.Add("text", data_table, "dedate")
            TextBox2.DataBindings.Add("text", data_table, "bnote")
            ComboBox19.DataBindings.Add("text", data_table, "bon1")
            TextBox3.DataBindings.Add("text", data_table, "gacount")
            ' TextBox3 is bound first so that new_balance receives the gacount value of the bound
            ' row.
            new_balance(TextBox3.Text)
            Label18.DataBindings.Add("text", data_table, "bal1".ToString.Trim)
            Label17.DataBindings.Add("text", data_table, "bal2".ToString.Trim)
            ' old_name records the account shown for this voucher, as get_newlists also does.
            old_name = TextBox3.Text
            f = DataGrid1.VisibleRowCount
            c = 0 : d = 0
            If r < 0 Then
                updat = 0
                'h1
                Label40.Enabled = False

                Label24.Enabled = False
                Label25.Enabled = False
                MenuItem2.Enabled = False
                MenuItem4.Enabled = False
                MenuItem8.Enabled = False
            End If
            'تظليل السجلات
            ListBox4.Items.Clear()
            ListBox5.Items.Clear()

            ' car takes carde from the last row, whose index is r.
            data_row = data_set.Tables(0).Rows(r)
            car = data_row.Item("carde")
            ' The two list boxes are filled in row order, so item i of ListBox4 (serial) and item
            ' i of ListBox5 (acount) both belong to grid row i.
            For i = 0 To r
                data_row = data_set.Tables(0).Rows(i)
                ListBox4.Items.Add(data_row.Item("serial"))
                ListBox5.Items.Add(data_row.Item("acount"))
            Next
            ' lin holds the last row index. Label27_Click and Label13_Click test lin > -1 to tell
            ' a loaded voucher from an empty one.
            lin = r
            Label9.Text = "00.00" : Label10.Text = "00.00" : Label11.Text = "00.00" : Label12.Text = "00.00"
            For i = 0 To r
                ' Columns 0 and 1 of each grid row are summed into c and d through Val, so a blank
                ' or non-numeric cell adds 0.
                c = c + Val(DataGrid1.Item(i, 0).ToString)
                d = d + Val(DataGrid1.Item(i, 1).ToString)
            Next
            Label9.Text = Format(c, "###,###") : Label10.Text = Format(d, "###,###")

            ' The opening balance comes from Label18 unless it reads 0. In that case it is Label17
            ' taken as negative. For example, Label18 "0" and Label17 "100" give balance1 = -100.
            If Label18.Text = 0 Then
                balance1 = -Val(Label17.Text)
            Else
                balance1 = Label18.Text
            End If


            ' Worked example: c = 500, d = 200 and balance1 = -100 give hh = 200, so Label11 shows
            ' "200". With c = 100 instead, hh = -200 and Label12 shows "200".
            hh = (c - d) + balance1

            If hh > 0 Then
                Label11.Text = Format((hh), "###,###")
            ElseIf hh < 0 Then
                Label12.Text = Format(Math.Abs(hh), "###,###")
            Else
                ' The zero case is set directly because the "###,###" format renders 0 as an empty
                ' string.
                Label11.Text = "00.00"
                Label12.Text = "00.00"
            End If

            ' All bindings are removed once the values are read. The controls keep the text they
            ' show now but no longer follow data_table.
            Label78.DataBindings.Clear()
            DomainUpDown1.DataBindings.Clear()

            TextBox2.DataBindings.Clear()
            ComboBox19.DataBindings.Clear()

            DateTimePicker1.DataBindings.Clear()

            TextBox3.DataBindings.Clear()
            Label17.DataBindings.Clear()
            Label18.DataBindings.Clear()


            Cursor = Cursors.Default
        Else
            clear_voucher()
        End If
    End Sub

    ''' <summary>
    ''' A voucher above the user's rank: its number stays in TextBox1, the grid, lists and totals
    ''' are emptied and the edit, delete and print controls disabled.
    ''' </summary>
    Private Sub clear_voucher()
        ' Clone copies the table's columns without its rows, so the grid keeps its layout but
        ' shows nothing.
        DataGrid1.DataSource = data_set.Tables(0).Clone()
        ListBox4.Items.Clear()
        ListBox5.Items.Clear()
        lin = -1
        Label9.Text = "00.00" : Label10.Text = "00.00" : Label11.Text = "00.00" : Label12.Text = "00.00"
        Label24.Enabled = False
        MenuItem2.Enabled = False
        Label25.Enabled = False
        MenuItem4.Enabled = False
        Label40.Enabled = False
        MenuItem8.Enabled = False
        Cursor = Cursors.Default
    End Sub
    Private Sub Label13_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label13.Click
        ' Same guard as Label27_Click. When it holds, Label20_Click runs and action becomes 1;
        ' otherwise the form loads the previous voucher.
        If xxxl = 1 And k = h + 1 And lin > -1 Then
            Label20_Click(sender, e)
            action = 1
        Else
            Cursor = Cursors.WaitCursor
            xxxl = 1
            first = 1
            ' Steps back one number using the same Val conversion that Label14_Click uses to step
            ' forward.
            TextBox1.Text = Val(TextBox1.Text) - 1
            k = Val(TextBox1.Text)
            old_number = TextBox1.Text
            Label20.Enabled = False
            Label25.Enabled = True
            Label24.Enabled = True
            Label26.Enabled = True

            ' Moving backward makes the forward controls usable again, so Label16 and Label14 are
            ' enabled here before the boundary checks below.
            Label16.Enabled = True
            Label14.Enabled = True
            Label40.Enabled = True
            MenuItem2.Enabled = True
            MenuItem3.Enabled = True
            MenuItem4.Enabled = True
            MenuItem5.Enabled = True
            MenuItem7.Enabled = False

            MenuItem8.Enabled = True

            ' Checks k against h and against s separately. If k equals both, all four navigation
            ' labels are disabled.
            If k = h Then
                Label14.Enabled = False
                Label16.Enabled = False
            End If
            If k = s Then
                Label13.Enabled = False
                Label15.Enabled = False
            End If
            ' From here on, the load, permission, rank, list and totals steps repeat
            ' Label14_Click. A change to one of them should be made in both.
            InitializeForm(" ", CSUD, "from bond6", "where bond6.bkind = 'ميزانية ' and bond6.bnumber = '" & Modify_num(k) & "'", "", "")
            Dim field_list As String = ""
            For Each field_info As FieldInfo In m_FieldInfos
                field_list = field_list & "," & field_info.DbName
                If field_info.DbName <> field_info.DisplayName Then
                    field_list = field_list & "as [" & field_info.DisplayName & "]"
                End If
            Next
            field_list = "select " & field_list.Substring(1)

            Dim SQL As String = _
          field_list & " " & _
          m_FromClause & " " & _
          m_JoinClause & " " & _
          m_GroupBy & " " & _
          m_OrderBy

            ' Open the connection. 
            Dim oConnection As New SqlConnection
            oConnection.ConnectionString = m_ConnectString
            oConnection.Open()
            data_adapter = New SqlDataAdapter(SQL, m_ConnectString)
            data_set = New DataSet
            data_adapter.Fill(data_set)
            oConnection.Close()
            data_table = data_set.Tables(0)
            'New ITEms

            Label78.DataBindings.Clear()
            DomainUpDown1.DataBindings.Clear()

            Label78.DataBindings.Add("text", data_table, "bname")
            DomainUpDown1.DataBindings.Add("text", data_table, "brank")


            'Authoraztion
            If ubala = 0 Or demo = 1 Then
                'h1
                Label20.Enabled = False
                'h2 
                MenuItem7.Enabled = False
            End If
            If ubald = 0 Then
                'h1
                Label24.Enabled = False
                'h2
                MenuItem2.Enabled = False
            End If
            If ubalu = 0 Then
                'h1
                Label25.Enabled = False
                'h2
                MenuItem4.Enabled = False
            End If
            If ubalp = 0 Then
                'h1
                Label40.Enabled = False
                'h2
                MenuItem8.Enabled = False
            End If


            'check for ranks
            If urank >= DomainUpDown1.Text Then
                ' Runs only when urank is at least the displayed brank. Otherwise clear_voucher
                ' empties the view while TextBox1 keeps the new number.
                DisplayResults()
                DataGrid1.DataSource = data_set.Tables(0)

                If round_data = 2 Then
                    'h1
                    Label20.Enabled = False

                    Label24.Enabled = False
                    Label25.Enabled = False
                    Label26.Enabled = False
                    'h2
                    MenuItem2.Enabled = False
                    MenuItem4.Enabled = False
                    MenuItem5.Enabled = False
                    MenuItem7.Enabled = False

                End If

                r = data_set.Tables(0).Rows.Count - 1
                If r < 0 Then

                    Label20.Enabled = False
                    MenuItem7.Enabled = False

                    Label24.Enabled = False
                    MenuItem2.Enabled = False
                    Label25.Enabled = False
                    MenuItem4.Enabled = False

                    Label40.Enabled = False
                    MenuItem8.Enabled = False

                    Label26.Enabled = True
                    lin = -1
                    Cursor = Cursors.Default
                    Exit Sub
                End If


                Label17.DataBindings.Clear()
                Label18.DataBindings.Clear()
                TextBox2.DataBindings.Clear()
                ComboBox19.DataBindings.Clear()
                TextBox3.DataBindings.Clear()
                DateTimePicker1.DataBindings.Clear()

                DateTimePicker1.DataBindings.Add("text", data_table, "dedate")
                TextBox2.DataBindings.Add("text", data_table, "bnote")
                ComboBox19.DataBindings.Add("text", data_table, "bon1")
                TextBox3.DataBindings.Add("text", data_table, "gacount")
                new_balance(TextBox3.Text)
                Label18.DataBindings.Add("text", data_table, "bal1".ToString.Trim)
                Label17.DataBindings.Add("text", data_table, "bal2".ToString.Trim)
                old_name = TextBox3.Text
                f = DataGrid1.VisibleRowCount
                c = 0 : d = 0
                If r < 0 Then
                    updat = 0
                    'h1
                    Label40.Enabled = False

                    Label24.Enabled = False
                    Label25.Enabled = False
                    MenuItem2.Enabled = False
                    MenuItem4.Enabled = False
                    MenuItem8.Enabled = False
                End If
                'تظليل السجلات
                ListBox4.Items.Clear()
                ListBox5.Items.Clear()

                data_row = data_set.Tables(0).Rows(r)
                car = data_row.Item("carde")
                For i = 0 To r
                    data_row = data_set.Tables(0).Rows(i)
                    ListBox4.Items.Add(data_row.Item("serial"))
                    ListBox5.Items.Add(data_row.Item("acount"))
                Next
                lin = r
                Label9.Text = "00.00" : Label10.Text = "00.00" : Label11.Text = "00.00" : Label12.Text = "00.00"
                For i = 0 To r
                    c = c + Val(DataGrid1.Item(i, 0).ToString)
                    d = d + Val(DataGrid1.Item(i, 1).ToString)
                Next
                Label9.Text = Format(c, "###,###") : Label10.Text = Format(d, "###,###")

                ' Same opening-balance rule as in Label14_Click: Label18, or minus Label17 when
                ' Label18 reads 0.
                If Label18.Text = 0 Then
                    balance1 = -Val(Label17.Text)
                Else
                    balance1 = Label18.Text
                End If


                hh = (c - d) + balance1

                If hh > 0 Then
                    Label11.Text = Format((hh), "###,###")
                ElseIf hh < 0 Then
                    Label12.Text = Format(Math.Abs(hh), "###,###")
                Else
                    Label11.Text = "00.00"
                    Label12.Text = "00.00"
                End If


                Label78.DataBindings.Clear()
                DomainUpDown1.DataBindings.Clear()

                TextBox2.DataBindings.Clear()
                ComboBox19.DataBindings.Clear()

                DateTimePicker1.DataBindings.Clear()

                TextBox3.DataBindings.Clear()
                Label17.DataBindings.Clear()
                Label18.DataBindings.Clear()


                Cursor = Cursors.Default

            Else
                clear_voucher()
            End If
        End If
    End Sub
    ''' <summary>
    ''' Refills ListBox4 and ListBox5 with the serial and acount of voucher hj. Unlike the browse
    ''' handlers, it filters only on bnumber and not on bkind.
    ''' </summary>
    Private Sub get_newlists(ByVal hj As Integer)
        Dim data_adapter11 As SqlDataAdapter
        Dim data_set11 As DataSet
        Dim SQL As String

        SQL = "select * from bond6 where bnumber =  '" & Modify_num(hj) & "'"
        data_adapter11 = New SqlDataAdapter(SQL, CSUD)
        data_set11 = New DataSet
        data_adapter11.Fill(data_set11)
        ' Overwrites the shared r with this result's last row index, so later code reading r sees
        ' this count.
        r = data_set11.Tables(0).Rows.Count - 1
        ListBox4.Items.Clear()
        ListBox5.Items.Clear()
        For i = 0 To r
            data_row = data_set11.Tables(0).Rows(i)
            ListBox4.Items.Add(data_row.Item("serial"))
            ListBox5.Items.Add(data_row.Item("acount"))
        Next
        ' Resets old_number and old_name from the text boxes as they are now.
        old_number = TextBox1.Text
        old_name = TextBox3.Text
    End Sub
    Private Sub TextBox1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox1.KeyPress
        ' Enter (character 13) runs the TextBox1_Leave handler directly with Nothing as its
        ' EventArgs, so that handler must not use e.
        If e.KeyChar = Chr(13) Then
            TextBox1_Leave(sender, Nothing)
        End If
    End Sub
End Class
