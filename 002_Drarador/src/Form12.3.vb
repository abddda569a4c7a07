' Shows query results in DataGrid1 with a fixed color scheme and column captions, creates and
' fills SQL Server tables, and looks up or appends rows in the treetable1, treetable, unites and
' mklfa tables. Most methods share form-level state rather than returning values: the oCmd command
' whose connection is opened and closed around each statement, the CSUD connection string, and
' fields such as data_row, des, level1, nu, na, cr11, rw and unt that callers read afterwards.
' insert_record5, delet_record89 and insert_record101 replace oCmd with a new command on a fresh
' connection, while insert_table, insert_table2 and insert_record4 reuse whatever oCmd.Connection
' is already set. Most database failures are shown in a message box and not rethrown.
Imports System.Data.SqlClient
Partial Public Class Form12
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Binds the first table of data_set100 to DataGrid1 and shows only the eight styled columns,
    ''' in this order: billshow1 to billshow7, then billshow9. Columns of the table that have no
    ''' column style are not shown. Afterwards it sets rw to 1.
    ''' </summary>
    Private Sub DisplayResults_use_kind()
        ' Clearing first removes the style left by an earlier call, since adding a second table
        ' style with the same MappingName throws.
        DataGrid1.TableStyles.Clear()
        DataGrid1.DataSource = data_set100.Tables(0)
        Dim myGridTextBoxColumnStyle1 = New DataGridTableStyle
        ' The style takes effect only if MappingName equals the bound table's TableName. Otherwise
        ' the grid falls back to its default columns.
        myGridTextBoxColumnStyle1.MappingName = data_set100.Tables(0).TableName
        myGridTextBoxColumnStyle1.BackColor = Color.White
        myGridTextBoxColumnStyle1.AlternatingBackColor = Color.PapayaWhip
        myGridTextBoxColumnStyle1.ForeColor = Color.SaddleBrown
        myGridTextBoxColumnStyle1.GridLineColor = Color.OldLace
        myGridTextBoxColumnStyle1.GridLineStyle = DataGridLineStyle.Solid
        myGridTextBoxColumnStyle1.HeaderBackColor = Color.NavajoWhite
        myGridTextBoxColumnStyle1.HeaderForeColor = Color.SaddleBrown
        myGridTextBoxColumnStyle1.HeaderFont = New Font("Arial", 11, FontStyle.Bold, GraphicsUnit.Point, CType(0, Byte))
        myGridTextBoxColumnStyle1.AllowSorting = False

        Dim myGridTextBoxColumnStyle2 = New DataGridTextBoxColumn
        myGridTextBoxColumnStyle2.MappingName = "billshow1"
        myGridTextBoxColumnStyle2.HeaderText = "اسم المادة"
        myGridTextBoxColumnStyle2.NullText = ""
        myGridTextBoxColumnStyle2.Width = 330
        myGridTextBoxColumnStyle1.GridColumnStyles.Add(myGridTextBoxColumnStyle2)

        Dim myGridTextBoxColumnStyle3 = New DataGridTextBoxColumn
        myGridTextBoxColumnStyle3.MappingName = "billshow2"
        myGridTextBoxColumnStyle3.HeaderText = "الكمية"
        myGridTextBoxColumnStyle3.NullText = ""
        myGridTextBoxColumnStyle3.Width = 45
        myGridTextBoxColumnStyle1.GridColumnStyles.Add(myGridTextBoxColumnStyle3)

        Dim myGridTextBoxColumnStyle4 = New DataGridTextBoxColumn
        myGridTextBoxColumnStyle4.MappingName = "billshow3"
        myGridTextBoxColumnStyle4.HeaderText = "الوحدة"
        myGridTextBoxColumnStyle4.NullText = ""
        myGridTextBoxColumnStyle4.Width = 45
        myGridTextBoxColumnStyle1.GridColumnStyles.Add(myGridTextBoxColumnStyle4)

        Dim myGridTextBoxColumnStyle5 = New DataGridTextBoxColumn
        myGridTextBoxColumnStyle5.MappingName = "billshow4"
        myGridTextBoxColumnStyle5.HeaderText = "الافرادي"
        myGridTextBoxColumnStyle5.NullText = ""
        myGridTextBoxColumnStyle5.Width = 70
        myGridTextBoxColumnStyle1.GridColumnStyles.Add(myGridTextBoxColumnStyle5)

        Dim myGridTextBoxColumnStyle6 = New DataGridTextBoxColumn
        myGridTextBoxColumnStyle6.MappingName = "billshow5"
        myGridTextBoxColumnStyle6.HeaderText = "المجموع"
        myGridTextBoxColumnStyle6.NullText = ""
        myGridTextBoxColumnStyle6.Width = 85
        myGridTextBoxColumnStyle1.GridColumnStyles.Add(myGridTextBoxColumnStyle6)

        Dim myGridTextBoxColumnStyle7 = New DataGridTextBoxColumn
        myGridTextBoxColumnStyle7.MappingName = "billshow6"
        myGridTextBoxColumnStyle7.HeaderText = "الخصم"
        myGridTextBoxColumnStyle7.NullText = ""
        myGridTextBoxColumnStyle7.Width = 50
        myGridTextBoxColumnStyle1.GridColumnStyles.Add(myGridTextBoxColumnStyle7)

        Dim myGridTextBoxColumnStyle8 = New DataGridTextBoxColumn
        myGridTextBoxColumnStyle8.MappingName = "billshow7"
        myGridTextBoxColumnStyle8.HeaderText = "الاجمالي"
        myGridTextBoxColumnStyle8.NullText = ""
        myGridTextBoxColumnStyle8.Width = 70
        If myGridTextBoxColumnStyle8 IsNot Nothing Then
            ' f_count sets how many decimal places the total column shows. For example, with
            ' f_count = 2 the value 1234.5 is shown with two decimals and group separators, such
            ' as 1,234.50. Any value other than 0 to 3 leaves Format unset, so the raw value text
            ' is shown.
            If f_count = 0 Then
                myGridTextBoxColumnStyle8.Format = "n0"
            ElseIf f_count = 1 Then
                myGridTextBoxColumnStyle8.Format = "n1"
            ElseIf f_count = 2 Then
                myGridTextBoxColumnStyle8.Format = "n2"
            ElseIf f_count = 3 Then
                myGridTextBoxColumnStyle8.Format = "n3"
            End If
        End If
        myGridTextBoxColumnStyle1.GridColumnStyles.Add(myGridTextBoxColumnStyle8)

        Dim myGridTextBoxColumnStyle9 = New DataGridTextBoxColumn
        myGridTextBoxColumnStyle9.MappingName = "billshow9"
        myGridTextBoxColumnStyle9.HeaderText = "المستودع"
        myGridTextBoxColumnStyle9.NullText = ""
        myGridTextBoxColumnStyle9.Width = 65
        myGridTextBoxColumnStyle1.GridColumnStyles.Add(myGridTextBoxColumnStyle9)

        DataGrid1.TableStyles.Add(myGridTextBoxColumnStyle1)
        rw = 1
    End Sub
    ''' <summary>
    ''' Uses the same look as DisplayResults_use_kind but binds data_set19 and maps the grid to the
    ''' stored column names material, a_out, unite, ppu, bill2, discount, msum and s_house. The
    ''' total column gets no number format, and rw is not changed.
    ''' </summary>
    Private Sub DisplayResults555()
        DataGrid1.TableStyles.Clear()
        DataGrid1.DataSource = data_set19.Tables(0)
        Dim myGridTextBoxColumnStyle1 = New DataGridTableStyle
        myGridTextBoxColumnStyle1.MappingName = data_set19.Tables(0).TableName
        myGridTextBoxColumnStyle1.BackColor = Color.White
        myGridTextBoxColumnStyle1.AlternatingBackColor = Color.PapayaWhip
        myGridTextBoxColumnStyle1.ForeColor = Color.SaddleBrown
        myGridTextBoxColumnStyle1.GridLineColor = Color.OldLace
        myGridTextBoxColumnStyle1.GridLineStyle = DataGridLineStyle.Solid
        myGridTextBoxColumnStyle1.HeaderBackColor = Color.NavajoWhite
        myGridTextBoxColumnStyle1.HeaderForeColor = Color.SaddleBrown
        myGridTextBoxColumnStyle1.HeaderFont = New Font("Arial", 11, FontStyle.Bold, GraphicsUnit.Point, CType(0, Byte))
        myGridTextBoxColumnStyle1.AllowSorting = False

        Dim myGridTextBoxColumnStyle2 = New DataGridTextBoxColumn
        myGridTextBoxColumnStyle2.MappingName = "material"
        myGridTextBoxColumnStyle2.HeaderText = "اسم المادة"
        myGridTextBoxColumnStyle2.NullText = ""
        myGridTextBoxColumnStyle2.Width = 220
        myGridTextBoxColumnStyle1.GridColumnStyles.Add(myGridTextBoxColumnStyle2)

        Dim myGridTextBoxColumnStyle3 = New DataGridTextBoxColumn
        myGridTextBoxColumnStyle3.MappingName = "a_out"
        myGridTextBoxColumnStyle3.HeaderText = "الكمية"
        myGridTextBoxColumnStyle3.NullText = ""
        myGridTextBoxColumnStyle3.Width = 50
        myGridTextBoxColumnStyle1.GridColumnStyles.Add(myGridTextBoxColumnStyle3)

        Dim myGridTextBoxColumnStyle4 = New DataGridTextBoxColumn
        myGridTextBoxColumnStyle4.MappingName = "unite"
        myGridTextBoxColumnStyle4.HeaderText = "الوحدة"
        myGridTextBoxColumnStyle4.NullText = ""
        myGridTextBoxColumnStyle4.Width = 50
        myGridTextBoxColumnStyle1.GridColumnStyles.Add(myGridTextBoxColumnStyle4)

        Dim myGridTextBoxColumnStyle5 = New DataGridTextBoxColumn
        myGridTextBoxColumnStyle5.MappingName = "ppu"
        myGridTextBoxColumnStyle5.HeaderText = "الافرادي"
        myGridTextBoxColumnStyle5.NullText = ""
        myGridTextBoxColumnStyle5.Width = 70
        myGridTextBoxColumnStyle1.GridColumnStyles.Add(myGridTextBoxColumnStyle5)

        Dim myGridTextBoxColumnStyle6 = New DataGridTextBoxColumn
        myGridTextBoxColumnStyle6.MappingName = "bill2"
        myGridTextBoxColumnStyle6.HeaderText = "المجموع"
        myGridTextBoxColumnStyle6.NullText = ""
        myGridTextBoxColumnStyle6.Width = 70
        myGridTextBoxColumnStyle1.GridColumnStyles.Add(myGridTextBoxColumnStyle6)

        Dim myGridTextBoxColumnStyle7 = New DataGridTextBoxColumn
        myGridTextBoxColumnStyle7.MappingName = "discount"
        myGridTextBoxColumnStyle7.HeaderText = "الخصم"
        myGridTextBoxColumnStyle7.NullText = ""
        myGridTextBoxColumnStyle7.Width = 50
        myGridTextBoxColumnStyle1.GridColumnStyles.Add(myGridTextBoxColumnStyle7)

        Dim myGridTextBoxColumnStyle8 = New DataGridTextBoxColumn
        myGridTextBoxColumnStyle8.MappingName = "msum"
        myGridTextBoxColumnStyle8.HeaderText = "الاجمالي"
        myGridTextBoxColumnStyle8.NullText = ""
        myGridTextBoxColumnStyle8.Width = 70
        myGridTextBoxColumnStyle1.GridColumnStyles.Add(myGridTextBoxColumnStyle8)

        Dim myGridTextBoxColumnStyle9 = New DataGridTextBoxColumn
        myGridTextBoxColumnStyle9.MappingName = "s_house"
        myGridTextBoxColumnStyle9.HeaderText = "المستودع"
        myGridTextBoxColumnStyle9.NullText = ""
        myGridTextBoxColumnStyle9.Width = 65
        myGridTextBoxColumnStyle1.GridColumnStyles.Add(myGridTextBoxColumnStyle9)

        DataGrid1.TableStyles.Add(myGridTextBoxColumnStyle1)
    End Sub
    ''' <summary>
    ''' Counts the filled rows of DataGrid1 by reading column 0 row by row. cr11 ends as the index
    ''' of the last row before the first blank cell, or -1 if row 0 is blank. The shared i is
    ''' overwritten.
    ''' </summary>
    Public Sub lap_datagrid1()
        Try
            cr11 = -1
            i = 0
            Do
                ' Item takes the row first and the column second. A DBNull cell converts to an
                ' empty string, so it also ends the count. Reading past the last row throws, and
                ' the Catch keeps cr11 as it was, so that exception is how a fully filled grid
                ' ends the scan. Example: with 3 filled rows, i = 0, 1 and 2 raise cr11 to 2, and
                ' i = 3 throws, so cr11 stays 2.
                If DataGrid1.Item(i, 0).ToString.Trim = "" Then Exit Do
                cr11 = cr11 + 1
                i = i + 1
            Loop While i <= 10000000
        Catch ex As Exception
            cr11 = cr11
        End Try
    End Sub

    ''' <summary>
    ''' Creates a table under the given name with an identity primary key serial and a fixed column
    ''' set. The name is pasted into the SQL text as is. Open runs before the Try, so a failure to
    ''' open leaves the method as an exception rather than a message box. An error such as an
    ''' existing table is shown, and Finally closes the connection.
    ''' </summary>
    Public Sub insert_table(ByVal table_name As String)
        Dim oCmd1 As New SqlCommand("", oCmd.Connection)
        oCmd.Connection.Open()
        Try
            ' decimal (18,8) keeps eight fractional digits. Columns marked not null must be
            ' supplied by every insert. An insert without a column list must give every column
            ' except serial, in exactly this order.
            oCmd1.CommandText = "create table " + table_name + "(serial int not null Identity (1,1) primary key,bnumber varchar (50) not null,acount varchar (100) not null,material varchar (100) not null,amo1 decimal (18,8),ppu1 decimal (18,8),sum1 decimal (18,8),amo2 decimal (18,8),ppu2 decimal (18,8),sum2 decimal (18,8),amo3 decimal (18,8),ppu3 decimal (18,8),sum3 decimal (18,8),amo4 decimal (18,8),ppu4 decimal (18,8),sum4 decimal (18,8),amo5 decimal (18,8),ppu5 decimal (18,8),sum5 decimal (18,8),amo6 decimal (18,8),ppu6 decimal (18,8),sum6 decimal (18,8),kind int,a_out decimal (18,8) not null,a_in decimal (18,8) not null,ppu  decimal (18,8) not null ,s_house varchar (50) not null,discount decimal (18,8) not null ,c_amount decimal (18,8) not null,bdate varchar (10) not null,payway varchar (5) not null,bkind varchar (75) not null,price  decimal (18,8) not null ,mmed  decimal (18,8) not null ,declaration varchar (300),scubnum varchar (20),fdiscount decimal (18,8) not null ,diskind int not null,msum decimal (18,8) not null ,profit decimal (18,8) not null ,transport decimal (18,8) not null ,place varchar (50),amo decimal (18,8) ,unite varchar (15),bname varchar (50),brank int,perprof varchar (50),gprof varchar (20),lpay varchar (20),lsel varchar (20),aco_bal varchar (20),opp_aco varchar (100),carde varchar(MAX),v_end varchar (50),orderz int,mat1 varchar (300),mat2 varchar (300),mat3 varchar (300),mat4 varchar (300),mat5 varchar (300),mat6 varchar (300),mat7 varchar (300),mat8 varchar (300),mat9 varchar (300),mat10 varchar (300),mat11 varchar (300),mat12 varchar (300),mat13 varchar (300),mat14 varchar (300),mat15 varchar (300),mat16 varchar (300),mat17 varchar (300),mat18 varchar (300),mat19 varchar (300),mat20 varchar (300))"
            oCmd1.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Drarador 05")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Creates the second table layout the same way: an identity serial1, serial_num and material,
    ''' then five groups of number, unit price and date. All of these are stored as varchar, so
    ''' numbers and dates are kept as text.
    ''' </summary>
    Public Sub insert_table2(ByVal table_name As String)
        Dim oCmd1 As New SqlCommand("", oCmd.Connection)
        oCmd.Connection.Open()
        Try
            oCmd1.CommandText = "create table " + table_name + "(serial1 int not null Identity (1,1) primary key,serial_num varchar (50),material varchar (100),first_num varchar (20),first_ppu varchar (15),first_date varchar (10),buy_num varchar (20),buy_ppu varchar (15),buy_date varchar (10),sel_num varchar (20),sel_ppu varchar (15),sel_date varchar (10),rebuy_num varchar (20),rebuy_ppu varchar (15),rebuy_date varchar (10),resel_num varchar (20),resel_ppu varchar (15),resel_date varchar (10))"
            oCmd1.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Drarador 05")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub

    Public Sub insert_record4(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String, ByVal t5 As String, ByVal t6 As Integer, ByVal t7 As Integer, ByVal t8 As String, ByVal t9 As String, ByVal t10 As String, ByVal t11 As String, ByVal t12 As String, ByVal t13 As Integer, ByVal t14 As Integer, ByVal t15 As Integer, ByVal t16 As Integer, ByVal t17 As Integer, ByVal t18 As Integer, ByVal t19 As Integer, ByVal t20 As Integer, ByVal t21 As Integer, ByVal t22 As Decimal, ByVal t23 As Decimal, ByVal t24 As Decimal, ByVal t25 As Decimal, ByVal t26 As Decimal, ByVal t27 As Decimal, ByVal t28 As Decimal, ByVal t29 As Decimal, ByVal t30 As Decimal, ByVal t31 As Decimal, ByVal t32 As Decimal, ByVal t33 As Decimal, ByVal t34 As Decimal, ByVal t35 As Decimal, ByVal t36 As Decimal, ByVal t37 As Decimal, ByVal t38 As Decimal, ByVal t39 As Decimal, ByVal t40 As Integer, ByVal t41 As Integer, ByVal t42 As String, ByVal t43 As String, ByVal t44 As Decimal, ByVal t45 As String, ByVal t46 As String, ByVal t47 As String, ByVal t48 As String, ByVal t49 As String, ByVal t50 As String, ByVal t51 As String)
        Dim oCmd1 As New SqlCommand("", oCmd.Connection)
        oCmd.Connection.Open()
        Try
            ' Integer and Decimal arguments are turned into text when placed in this String array.
            ' Every value is therefore sent as a string parameter, and the server converts it to
            ' the column type.
            Dim values() As String = {t1, t2, t3, t4, t5, t6, t7, t8, t9, t10, t11, t12, t13, t14, t15, t16, t17, t18, t19, t20, t21, t22, t23, t24, t25, t26, t27, t28, t29, t30, t31, t32, t33, t34, t35, t36, t37, t38, t39, t40, t41, t42, t43, t44, t45, t46, t47, t48, t49, t50, t51}
            Dim names As New List(Of String)
            For k As Integer = 0 To values.Length - 1
                names.Add("@t" & (k + 1))
                ' A parameter whose value is Nothing counts as not supplied and makes the command
                ' fail, so a Nothing string is sent as an empty string instead.
                oCmd1.Parameters.AddWithValue("@t" & (k + 1), If(values(k), ""))
            Next
            ' The joined list reads "@t1,@t2,...,@t51", one placeholder for each value added
            ' above.
            oCmd1.CommandText = "insert into " + table_name + " values ( " & String.Join(",", names) & ")"
            oCmd1.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Drarador 05")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Inserts six string values by position. It first replaces the form-level oCmd with a new
    ''' command on a new CSUD connection, which later users of oCmd.Connection will then share. Open
    ''' runs inside the Try here, so a connection failure is also shown in a message box.
    ''' </summary>
    Public Sub insert_record5(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String, ByVal t5 As String, ByVal t6 As String)
        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSUD)
        Dim strSQL As String = "insert into " + table_name + " values ( @t1,@t2,@t3,@t4,@t5,@t6)"
        Dim oCmd1 As New SqlCommand(strSQL, oCmd.Connection)
        Dim values() As String = {t1, t2, t3, t4, t5, t6}
        For k As Integer = 0 To values.Length - 1
            oCmd1.Parameters.AddWithValue("@t" & (k + 1), If(values(k), ""))
        Next
        Try
            oCmd.Connection.Open()
            oCmd1.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Drarador 05")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Also replaces oCmd with a command on a fresh connection. If no row matches all three pairs,
    ''' ExecuteNonQuery simply affects zero rows, and the count is not reported to the caller.
    ''' </summary>
    Public Sub delet_record89(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String, ByVal t5 As String, ByVal t6 As String)
        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSUD)

        ' A row is deleted when all three pairs match. t1, t3 and t5 are column names pasted into
        ' the text; only t2, t4 and t6 are bound as values.
        Dim strSQL As String = "delete from " + table_name + " where " + t1 + " = @t2 and " + t3 + " = @t4 and " + t5 + " = @t6"
        Dim oCmd1 As New SqlCommand(strSQL, oCmd.Connection)
        oCmd1.Parameters.AddWithValue("@t2", If(t2, ""))
        oCmd1.Parameters.AddWithValue("@t4", If(t4, ""))
        oCmd1.Parameters.AddWithValue("@t6", If(t6, ""))
        Try
            oCmd.Connection.Open()
            oCmd1.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Drarador 05")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Loads every row of treetable1 and checks each one against the given number and name. A match
    ''' shows GroupBox5 with a warning naming that row's mcom, focuses Button10, and sets nu
    ''' (number) or na (name) to 1. The flags are never reset to 0 here. If several rows match,
    ''' Label53 keeps the text of the last one. If a row matches both, the name warning wins. A load
    ''' failure shows a message and leaves the flags untouched.
    ''' </summary>
    Public Sub namenum(ByVal anumber As String, ByVal aname As String)
        Dim strSQL1 As String = "select * from treetable1"
        Dim data_set2 As New DataSet
        Try
            Dim data_adapte2 As New SqlDataAdapter(strSQL1, CSUD)
            data_adapte2.TableMappings.Add("Table", "treetable1")
            data_set2 = New DataSet
            data_adapte2.Fill(data_set2)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4969")
            Exit Sub
        End Try
        Dim i As Integer
        For i = 0 To data_set2.Tables("treetable1").Rows.Count - 1
            data_row = data_set2.Tables("treetable1").Rows(i)
            ' The stored number is compared without trimming. The stored name below is trimmed
            ' first, so a stored " Steel " matches aname "Steel", but an aname of "Steel " never
            ' matches.
            If data_row("mnumber") = anumber Then
                Label53.Text = " الرجاء التأكد من الرقم لأنه مستخدم في المادة " & data_row("mcom")
                GroupBox5.Visible = True
                GroupBox5.BringToFront()
                Button10.Select()
                nu = 1
            End If
            If data_row("mname").ToString.Trim = aname Then
                Label53.Text = " الرجاء التأكد من الاسم لأنه مستخدم في المادة " & data_row("mcom")
                GroupBox5.Visible = True
                GroupBox5.BringToFront()
                Button10.Select()
                na = 1
            End If
        Next
    End Sub
    ''' <summary>
    ''' Computes the code and level for a new child node in treetable1. It sets des to the parent's
    ''' mfraction followed by g_number, and level1 to the parent's flength plus 1. Example: for a
    ''' parent with mfraction "0102" and flength 2, and g_number "03", des becomes "010203" and
    ''' level1 becomes 3. With no parent, des = Val(g_number), so "07" gives 7 and loses its leading
    ''' zero, and level1 = 1.
    ''' </summary>
    Public Sub sfraction(ByVal father_name As String, ByVal g_number As String)
        Dim aggre_fraction As String
        Dim strSQL1 As String
        Dim data_set1 As New DataSet
        Dim tb1 As DataTable
        Dim cr As Integer
        des = 0
        If father_name = "" Then
            des = Val(g_number)
            level1 = 1
            Exit Sub
        End If
        strSQL1 = "select * from treetable1 where mcom = @mcom"
        Try
            Dim data_adapter As New SqlDataAdapter(strSQL1, CSUD)
            data_adapter.SelectCommand.Parameters.AddWithValue("@mcom", father_name)
            data_adapter.TableMappings.Add("Table", "treetable1")
            data_set1 = New DataSet
            data_adapter.Fill(data_set1)
            tb1 = data_set1.Tables("treetable1")
            cr = data_set1.Tables("treetable1").Rows.Count - 1
            ' The last returned row is used. The query has no ORDER BY, so when several rows share
            ' the parent name, which one is used depends on the order the server returns. With no
            ' match, Rows(-1) throws, so des stays 0 and level1 keeps its previous value.
            data_row = data_set1.Tables("treetable1").Rows(cr)
            aggre_fraction = data_row("mfraction")
            level = data_row("flength")
            level1 = level + 1
            des = aggre_fraction & g_number
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4970")
        End Try
    End Sub

    ''' <summary>
    ''' Same computation as sfraction but on treetable, matching on acom and reading fraction and
    ''' flength. A root node here keeps leading zeros: g_number "5" gives des = "05".
    ''' </summary>
    Public Sub sfraction1(ByVal father_name As String, ByVal g_number As String)
        Dim aggre_fraction As String
        Dim strSQL1 As String
        Dim data_set1 As New DataSet
        Dim cr As Integer
        des = 0
        If father_name = "" Then
            des = "0" & g_number
            level1 = 1
            Exit Sub
        End If
        strSQL1 = "select * from treetable where acom = @acom"
        Try
            Dim data_adapte As New SqlDataAdapter(strSQL1, CSUD)
            data_adapte.SelectCommand.Parameters.AddWithValue("@acom", father_name)
            data_adapte.TableMappings.Add("Table", "treetable")
            data_set1 = New DataSet
            data_adapte.Fill(data_set1)
            Dim tb1 As DataTable
            tb1 = data_set1.Tables("treetable")
            cr = data_set1.Tables("treetable").Rows.Count - 1
            data_row = data_set1.Tables("treetable").Rows(cr)
            aggre_fraction = data_row("fraction")
            level = data_row("flength")
            level1 = level + 1
            des = aggre_fraction & g_number
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4971")
        End Try
    End Sub
    ''' <summary>
    ''' Fills ListBox6 with unit names in unumber order and copies them, trimmed, into ComboBox3, so
    ''' both lists share the same index order. It sets unt to the unumber of the last row and shows
    ''' the first unit in ComboBox3. With an empty table, neither list is touched. Errors are not
    ''' caught here and reach the caller.
    ''' </summary>
    Private Sub unites_in()
        Dim data_set1 As New DataSet
        Dim itemcount1 As Integer = 0
        Dim strSQL1 As String = "select * from unites order by unumber asc"
        Dim connection1 As New SqlConnection(CSUD)
        connection1.Open()
        Dim data_adapter As New SqlDataAdapter(strSQL1, CSUD)
        data_adapter.TableMappings.Add("Table", "unites")
        data_set1 = New DataSet
        data_adapter.Fill(data_set1)
        connection1.Close()
        itemcount1 = data_set1.Tables("unites").Rows.Count - 1
        If itemcount1 < 0 Then
        Else
            ListBox6.Items.Clear()
            For i = 0 To itemcount1
                data_row = data_set1.Tables("unites").Rows(i)
                ListBox6.Items.Add(data_row("uname"))
            Next i
            ComboBox3.Items.Clear()
            For i = 0 To itemcount1
                ComboBox3.Items.Add(ListBox6.Items(i).ToString.Trim)
            Next i
            ' With ascending order, the last row holds the largest unumber, so unt gets the
            ' highest unit number.
            data_row = data_set1.Tables("unites").Rows(itemcount1)
            unt = data_row("unumber")
            ComboBox3.Text = ListBox6.Items(0).ToString.Trim
        End If
    End Sub
    ''' <summary>
    ''' Ensures the trimmed ComboBox19 text exists in mklfa as an active entry (mklfa8 = 1). An
    ''' empty text does nothing. A missing name is inserted with a new sequence number, and
    ''' ComboBox19 is rebuilt from all active names.
    ''' </summary>
    Public Sub mklfa()
        Try
            Dim us As String = ComboBox19.Text.Trim
            If us = "" Then Exit Sub
            query20 = "select * from mklfa where mklfa2 = @mklfa2 and mklfa8 =1"
            data_adapter20 = New SqlDataAdapter(query20, CSUD)
            data_adapter20.SelectCommand.Parameters.AddWithValue("@mklfa2", us)
            data_set20 = New DataSet
            data_adapter20.Fill(data_set20)
            kk20 = data_set20.Tables(0).Rows.Count - 1
            ' An existing active entry with this name needs no insert, so nothing else happens.
            If kk20 >= 0 Then
            Else
                Dim sos As String
                strSQL1 = "select * from mklfa where mklfa3 ='1' order by mklfa4"
                data_adapter1 = New SqlDataAdapter(strSQL1, CSUD)
                data_set1 = New DataSet
                data_adapter1.Fill(data_set1)
                kk1 = data_set1.Tables(0).Rows.Count - 1
                If kk1 >= 0 Then
                    ' The next number is one more than mklfa1 of the last row in mklfa4 order
                    ' among rows with mklfa3 = '1', or 1 if there are none.
                    data_row1 = data_set1.Tables(0).Rows(kk1)
                    sos = data_row1("mklfa1") + 1
                Else
                    sos = 1
                End If
                Dim sos1 As String
                ' sos1 is the number padded to three digits: 8 gives "008", 42 gives "042", 100
                ' gives "100". Above 999, sos1 stays Nothing, and insert_record101 stores it as an
                ' empty string.
                If sos <= 9 Then
                    sos1 = "00" & sos
                ElseIf sos <= 99 Then
                    sos1 = "0" & sos
                ElseIf sos <= 999 Then
                    sos1 = sos
                End If
                ' Values are bound by position with no column list, so they fill the mklfa columns
                ' in their declared order.
                insert_record101("mklfa", sos, us, 1, sos1, 0, "", 1, 1, "", "")
                query20 = "select * from mklfa where mklfa8 =1 order by mklfa2 asc"
                data_adapter20 = New SqlDataAdapter(query20, CSUD)
                data_set20 = New DataSet
                data_adapter20.Fill(data_set20)
                kk20 = data_set20.Tables(0).Rows.Count - 1
                ComboBox19.Items.Clear()
                ' The blank first entry is added only when at least one row is returned. With no
                ' rows, the loop does not run and the combo box stays empty.
                For i = 0 To kk20
                    data_row20 = data_set20.Tables(0).Rows(i)
                    If i = 0 Then
                        ComboBox19.Items.Add("")
                    End If
                    ComboBox19.Items.Add(data_row20("mklfa2"))
                Next i
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2923")
        End Try
    End Sub
    ''' <summary>
    ''' Inserts ten string values by position into table_name, turning any Nothing into an empty
    ''' string. Like insert_record5, it first replaces the form-level oCmd with a command on a new
    ''' connection, so later users of oCmd.Connection share that connection.
    ''' </summary>
    Public Sub insert_record101(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String, ByVal t5 As String, ByVal t6 As String, ByVal t7 As String, ByVal t8 As String, ByVal t9 As String, ByVal t10 As String)
        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSUD)
        Dim strSQL As String = "insert into " + table_name + " values ( @t1,@t2,@t3,@t4,@t5,@t6,@t7,@t8,@t9,@t10)"
        Dim oCmd1 As New SqlCommand(strSQL, oCmd.Connection)
        Dim values() As String = {t1, t2, t3, t4, t5, t6, t7, t8, t9, t10}
        For k As Integer = 0 To values.Length - 1
            oCmd1.Parameters.AddWithValue("@t" & (k + 1), If(values(k), ""))
        Next
        Try
            oCmd.Connection.Open()
            oCmd1.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2925")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub

End Class
