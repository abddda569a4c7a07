' Loads every row of the data_base table, through the CSDD connection string, into two combo boxes
' and two identical five-column grids, then stripes and numbers the grid rows; the remaining
' methods each create one new SQL Server table with a fixed column layout, through the CSQD
' connection string. lod_dw fills the grids first and then calls coloring_rows_DataGridView and
' AutoNumberDataGridRows on each one, and those two helpers work on whatever DataGridView they are
' given. Each table-creating method puts a new SqlCommand with a new connection into the shared
' oCmd, runs one CREATE TABLE through a second command on that same connection, and closes it in
' Finally, so the calls do not depend on each other or on any order. Errors raised inside each Try
' block are shown in a message box with a code in its title rather than rethrown.
Partial Public Class Form132
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Rebuilds both grids and both combo boxes from scratch on each call, so it can be called
    ''' again after data_base changes; earlier contents are discarded before the new rows go in.
    ''' </summary>
    Public Sub lod_dw()

        Try
            ' The ORDER BY gives the combo box items and the grid rows the same dname order. The
            ' adapter is built from a connection string, so Fill opens and closes its own
            ' connection.
            strSQL = "select * from data_base ORDER BY dname"
            data_adapter = New SqlClient.SqlDataAdapter(strSQL, CSDD)
            data_set = New DataSet
            data_adapter.Fill(data_set)

            ' kk1 is the last row index, not the count: 4 rows give 3, and an empty table gives
            ' -1, so the loop below runs zero times and the grid block is skipped. Because Fill
            ' runs before the Clear calls, a failed Fill leaves the old contents on screen.
            kk1 = data_set.Tables(0).Rows.Count - 1
            DataGridView1.Rows.Clear()
            DataGridView2.Rows.Clear()
            ComboBox4.Items.Clear()
            ComboBox1.Items.Clear()
            For p As Integer = 0 To kk1

                ' data_row is reassigned on each pass; after the loop it holds the last row read.
                data_row = data_set.Tables(0).Rows(p)
                ComboBox4.Items.Add(data_row.Item("dname"))
                ComboBox1.Items.Add(data_row.Item("dname"))
            Next
            ' Rows.Add with a count appends that many blank rows at once and rejects a count below
            ' 1, so this guard keeps an empty table away from it.
            If kk1 >= 0 Then
                DataGridView1.Rows.Add(kk1 + 1)
                DataGridView2.Rows.Add(kk1 + 1)
                ' After Clear the added rows start at index 0, so grid row a lines up with table
                ' row a. Columns 0 to 4 of the grid must exist and receive dname, comp, ldate,
                ' itime and otime in that order.
                For a As Integer = 0 To kk1
                    With DataGridView1
                        .Rows(a).Cells(0).Value = data_set.Tables(0).Rows(a).Item("dname")
                        .Rows(a).Cells(1).Value = data_set.Tables(0).Rows(a).Item("comp")
                        .Rows(a).Cells(2).Value = data_set.Tables(0).Rows(a).Item("ldate")
                        .Rows(a).Cells(3).Value = data_set.Tables(0).Rows(a).Item("itime")
                        .Rows(a).Cells(4).Value = data_set.Tables(0).Rows(a).Item("otime")
                    End With

                Next
                ' DataGridView2 receives exactly the same five values per row as DataGridView1, so
                ' both grids start identical; nothing here copies later edits from one to the
                ' other.
                For a As Integer = 0 To kk1
                    With DataGridView2
                        .Rows(a).Cells(0).Value = data_set.Tables(0).Rows(a).Item("dname")
                        .Rows(a).Cells(1).Value = data_set.Tables(0).Rows(a).Item("comp")
                        .Rows(a).Cells(2).Value = data_set.Tables(0).Rows(a).Item("ldate")
                        .Rows(a).Cells(3).Value = data_set.Tables(0).Rows(a).Item("itime")
                        .Rows(a).Cells(4).Value = data_set.Tables(0).Rows(a).Item("otime")
                    End With

                Next

            End If
            ' Reset empties the DataSet only after its values have been copied into the grids and
            ' combos; any later reader of data_set finds no tables.
            data_set.Reset()


            ' Striping and numbering must run after all rows exist, because both helpers only
            ' touch the rows present when they are called.
            coloring_rows_DataGridView(DataGridView1)
            AutoNumberDataGridRows(DataGridView1)
            coloring_rows_DataGridView(DataGridView2)
            AutoNumberDataGridRows(DataGridView2)

            ' With demo1 = 1, three or more rows (kk1 of 2 or more) disable Label17, while two
            ' rows give kk1 = 1 and leave the label as it was. Nothing in this method enables it
            ' again.
            If demo1 = 1 And kk1 >= 2 Then
                Label17.Enabled = False
            End If

        Catch ex As Exception
            ' A failure after the clears, for example an Item name the result has no column for,
            ' lands here and leaves the grids holding whatever was filled so far.
            MsgBox(ex.Message, vbExclamation, "DorroRio - A1247")
        End Try
    End Sub
    ''' <summary>
    ''' Stripes rows Lavender and Ivory in turn, starting with Lavender: rows 0, 2 and 4 are
    ''' Lavender, rows 1 and 3 Ivory. colorFlag records the color given to the previous row, and the
    ''' i = 0 branch sets it, so the pattern never depends on its starting value. Rows.Count
    ''' includes the placeholder row for new input when the grid shows one, so that row is colored
    ''' too.
    ''' </summary>
    Public Sub coloring_rows_DataGridView(dgv As DataGridView)
        Dim colorFlag As Integer
        Try
            For i As Integer = 0 To dgv.Rows.Count - 1
                If i = 0 Then
                    dgv.Rows(i).DefaultCellStyle.BackColor = Color.Lavender
                    colorFlag = 1
                ElseIf colorFlag = 1 Then
                    dgv.Rows(i).DefaultCellStyle.BackColor = Color.Ivory
                    colorFlag = 0
                Else
                    dgv.Rows(i).DefaultCellStyle.BackColor = Color.Lavender
                    colorFlag = 1
                End If
            Next

        Catch ex As Exception
            MsgBox(ex.Message, vbExclamation, "DorroRio - A2135")
        End Try
    End Sub
    ''' <summary>
    ''' Writes 1-based numbers into the row headers and skips the placeholder row: 3 data rows plus
    ''' a new-input row give headers 1, 2, 3 and a blank one. The header width is set to 62 pixels
    ''' first. The numbers follow current row positions, so the method must run again after rows are
    ''' added, removed or sorted.
    ''' </summary>
    Public Sub AutoNumberDataGridRows(dgv As DataGridView)
        Dim rowNumber As Integer
        Try
            dgv.RowHeadersWidth = 62
            rowNumber = 1
            For Each row As DataGridViewRow In dgv.Rows
                If Not row.IsNewRow Then
                    row.HeaderCell.Value = rowNumber.ToString()
                    rowNumber += 1
                End If
            Next

        Catch ex As Exception
            MsgBox(ex.Message, vbExclamation, "DorroRio - A2137")
        End Try
    End Sub
    Public Sub insert_table_h(table_name As String)
        ' oCmd is replaced on every call, so the shared field keeps only the last call's command
        ' and connection. A malformed CSQD makes the SqlConnection constructor throw here, outside
        ' the Try, so that error reaches the caller instead of the message box.
        oCmd = New SqlClient.SqlCommand()
        oCmd.Connection = New SqlClient.SqlConnection(CSQD)

        ' command1 holds the same connection object as oCmd, so opening oCmd.Connection below also
        ' opens the connection command1 runs on; oCmd itself never gets any command text.
        Dim command1 As New SqlClient.SqlCommand("", oCmd.Connection)
        Try
            oCmd.Connection.Open()
            ' table_name is joined into the statement text as is. It must be a valid SQL Server
            ' table name that does not exist yet, because CREATE TABLE fails on a duplicate. This
            ' table has serial plus jalronor1..jalronor50 and tba1..tba20, which makes 70 text
            ' columns of up to 300 characters each.
            command1.CommandText = "create table " + table_name + "(serial int not null Identity (1,1) primary key, jalronor1 varchar (300) , jalronor2 varchar (300), jalronor3 varchar (300) ,jalronor4 varchar (300),jalronor5 varchar (300) ,jalronor6 varchar (300) ,jalronor7 varchar (300),jalronor8 varchar (300) ,jalronor9 varchar (300) ,jalronor10 varchar (300)  ,jalronor11 varchar (300),jalronor12 varchar (300) ,jalronor13 varchar (300) ,jalronor14 varchar (300) ,jalronor15 varchar (300) ,jalronor16 varchar (300),jalronor17 varchar (300),jalronor18 varchar (300) ,jalronor19 varchar (300) ,jalronor20 varchar (300) ,jalronor21 varchar (300) ,jalronor22 varchar (300) ,jalronor23 varchar (300) ,jalronor24 varchar (300) ,jalronor25 varchar (300) ,jalronor26 varchar (300) ,jalronor27 varchar (300) ,jalronor28 varchar (300) ,jalronor29 varchar (300),jalronor30 varchar (300) ,jalronor31 varchar (300) ,jalronor32 varchar (300),jalronor33 varchar (300) ,jalronor34 varchar (300) ,jalronor35 varchar (300) ,jalronor36 varchar (300) ,jalronor37 varchar (300) ,jalronor38 varchar (300) ,jalronor39 varchar (300) ,jalronor40 varchar (300),jalronor41 varchar (300),jalronor42 varchar (300),jalronor43 varchar (300),jalronor44 varchar (300),jalronor45 varchar (300),jalronor46 varchar (300),jalronor47 varchar (300),jalronor48 varchar (300),jalronor49 varchar (300),jalronor50 varchar (300),tba1 varchar (300),tba2 varchar (300),tba3 varchar (300),tba4 varchar (300),tba5 varchar (300),tba6 varchar (300),tba7 varchar (300),tba8 varchar (300),tba9 varchar (300),tba10 varchar (300),tba11 varchar (300),tba12 varchar (300),tba13 varchar (300),tba14 varchar (300),tba15 varchar (300),tba16 varchar (300),tba17 varchar (300),tba18 varchar (300),tba19 varchar (300),tba20 varchar (300))"
            command1.ExecuteNonQuery()

        Catch ex As Exception
            MsgBox(ex.Message, vbExclamation, "DorroRio - A1157")
        Finally
            ' Close runs whether Open or the CREATE TABLE succeeded or not; closing a connection
            ' that never opened has no effect, so this line does not throw after a failed Open.
            oCmd.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Creates serial plus sthade1 to sthade30, which is 30 text columns of up to 300 characters.
    ''' As in every table here, serial numbers rows 1, 2, 3 and so on, and inserts must leave it
    ''' out, since SQL Server refuses explicit values for an identity column unless IDENTITY_INSERT
    ''' is on.
    ''' </summary>
    Public Sub insert_table_s(table_name As String)
        oCmd = New SqlClient.SqlCommand()
        oCmd.Connection = New SqlClient.SqlConnection(CSQD)

        Dim command1 As New SqlClient.SqlCommand("", oCmd.Connection)
        Try
            oCmd.Connection.Open()
            command1.CommandText = "create table " + table_name + "(serial int not null Identity (1,1) primary key, sthade1 varchar (300) , sthade2 varchar (300), sthade3 varchar (300) ,sthade4 varchar (300),sthade5 varchar (300) ,sthade6 varchar (300) ,sthade7 varchar (300),sthade8 varchar (300) ,sthade9 varchar (300) ,sthade10 varchar (300)  ,sthade11 varchar (300),sthade12 varchar (300) ,sthade13 varchar (300) ,sthade14 varchar (300) ,sthade15 varchar (300) ,sthade16 varchar (300),sthade17 varchar (300),sthade18 varchar (300) ,sthade19 varchar (300) ,sthade20 varchar (300) ,sthade21 varchar (300) ,sthade22 varchar (300) ,sthade23 varchar (300) ,sthade24 varchar (300) ,sthade25 varchar (300) ,sthade26 varchar (300) ,sthade27 varchar (300) ,sthade28 varchar (300) ,sthade29 varchar (300),sthade30 varchar (300))"
            command1.ExecuteNonQuery()

        Catch ex As Exception
            MsgBox(ex.Message, vbExclamation, "DorroRio - A1158")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' The identity column here is serial1, not serial as in the other tables, so key-based SQL
    ''' written for them does not carry over. The 16 other columns, photo among them, are
    ''' varchar(MAX), so none has a small length limit that rejects long text.
    ''' </summary>
    Public Sub insert_table246(table_name As String)
        oCmd = New SqlClient.SqlCommand()
        oCmd.Connection = New SqlClient.SqlConnection(CSQD)

        Dim command1 As New SqlClient.SqlCommand("", oCmd.Connection)
        Try
            oCmd.Connection.Open()
            command1.CommandText = "create table " + table_name + "(serial1 int not null Identity (1,1) primary key, material varchar(MAX),  ccount varchar(MAX) , amo varchar(MAX) ,ppu varchar (Max),ssum varchar(MAX),discount varchar(MAX),ddiscount varchar(MAX),de varchar(MAX),dee varchar(MAX),ta varchar(MAX),tta varchar(MAX),sser varchar(MAX), photo varchar(MAX),roro1 varchar(MAX),roro2 varchar(MAX),roro3 varchar(MAX))"
            command1.ExecuteNonQuery()

        Catch ex As Exception
            MsgBox(ex.Message, vbExclamation, "DorroRio - A1159")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Three short text columns: acount1 up to 50, balance up to 20 and znumber up to 10
    ''' characters. Since balance is varchar, SQL comparisons and ORDER BY on it go by characters,
    ''' so '9' sorts after '10' unless the value is converted first.
    ''' </summary>
    Public Sub insert_table25(table_name As String)
        oCmd = New SqlClient.SqlCommand()
        oCmd.Connection = New SqlClient.SqlConnection(CSQD)

        Dim command1 As New SqlClient.SqlCommand("", oCmd.Connection)
        Try
            oCmd.Connection.Open()
            command1.CommandText = "create table " + table_name + "(serial int not null Identity (1,1) primary key, acount1 varchar (50) , balance varchar (20),znumber varchar (10) )"
            command1.ExecuteNonQuery()

        Catch ex As Exception
            MsgBox(ex.Message, vbExclamation, "DorroRio - A1160")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' mon is the only column declared not null, so every insert must supply it; the other eight
    ''' may be left out and become NULL. rat1, rat2, fdat and ldat hold at most 10 characters, and
    ''' with SQL Server's default settings a longer value makes the insert fail rather than being
    ''' cut short.
    ''' </summary>
    Public Sub insert_table271(table_name As String)
        oCmd = New SqlClient.SqlCommand()
        oCmd.Connection = New SqlClient.SqlConnection(CSQD)

        Dim command1 As New SqlClient.SqlCommand("", oCmd.Connection)
        Try
            oCmd.Connection.Open()
            command1.CommandText = "create table " + table_name + "(serial int not null Identity (1,1) primary key, mon varchar (50) not null, fbal varchar (20), deb varchar (20), cre varchar (20), bal varchar (20) ,rat1 varchar (10),rat2 varchar (10),fdat varchar (10),ldat varchar (10))"
            command1.ExecuteNonQuery()

        Catch ex As Exception
            MsgBox(ex.Message, vbExclamation, "DorroRio - A1161")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' acount1 is required, and the seven columns after it are all varchar(10), so a value written
    ''' with 11 characters, such as 12345678.90, does not fit in balance or any of the others.
    ''' </summary>
    Public Sub insert_table31(table_name As String)
        oCmd = New SqlClient.SqlCommand()
        oCmd.Connection = New SqlClient.SqlConnection(CSQD)

        Dim command1 As New SqlClient.SqlCommand("", oCmd.Connection)
        Try
            oCmd.Connection.Open()
            command1.CommandText = "create table " + table_name + "(serial int not null Identity (1,1) primary key, acount1 varchar (50) not null, balance varchar (10), credit varchar (10), bover varchar (10), lastdebt varchar (10) ,date1 varchar (10),lastcredit varchar (10),date2 varchar (10))"
            command1.ExecuteNonQuery()

        Catch ex As Exception
            MsgBox(ex.Message, vbExclamation, "DorroRio - A1162")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub

    Public Sub insert_table38(table_name As String)
        oCmd = New SqlClient.SqlCommand()
        oCmd.Connection = New SqlClient.SqlConnection(CSQD)

        Dim command1 As New SqlClient.SqlCommand("", oCmd.Connection)
        Try
            oCmd.Connection.Open()
            ' The statement is built from pieces joined with & and line continuations; every piece
            ' but the last ends with a comma and the last closes both parentheses, so adding or
            ' removing a column means keeping those commas in step. It yields 13 columns after
            ' serial, tdate through tplace, with tname the widest at 250.
            command1.CommandText = "create table " + table_name + "(serial int not null Identity (1,1) primary key, " & _
                                                    " tdate varchar (10), " & _
                                                    "tname varchar (250), " & _
                                                    " tkind varchar (75), " & _
                                                    " tnum varchar (10), " & _
                                                    " tamo varchar (20), " & _
                                                    " tppu varchar (20), " & _
                                                      " tcamo varchar (20), " & _
                                                      " tmed varchar (20), " & _
                                                      " tpro varchar (10), " & _
                                                      " tproper varchar (100), " & _
                                                      " scubnum varchar (20), " & _
                                                      " tno varchar (20), " & _
                                                      " tplace varchar (50)) "
            command1.ExecuteNonQuery()

        Catch ex As Exception
            MsgBox(ex.Message, vbExclamation, "DorroRio - A1163")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
    Public Sub insert_table39(table_name As String)
        oCmd = New SqlClient.SqlCommand()
        oCmd.Connection = New SqlClient.SqlConnection(CSQD)

        Dim command1 As New SqlClient.SqlCommand("", oCmd.Connection)
        Try
            oCmd.Connection.Open()
            ' Twelve columns after serial: declaration allows 300 characters, acoshow1 to acoshow3
            ' allow 50, dedate 10 and the remaining columns 20. disco and acoshow1 are joined
            ' without a space after the comma, which SQL Server accepts.
            command1.CommandText = "create table " + table_name + "(serial int not null Identity (1,1) primary key, " & _
                                                    " debt varchar (20), " & _
                                                    " credit varchar (20), " & _
                                                    " dedate varchar (10), " & _
                                                    " declaration varchar (300), " & _
                                                    " amo varchar (20), " & _
                                                    " ppu varchar (20), " & _
                                                    " msum varchar (20), " & _
                                                    " bnumber varchar (20), " & _
                                                    " disco varchar (20)," & _
                                                    "acoshow1 varchar (50)," & _
                                                    "acoshow2 varchar (50)," & _
                                                    "acoshow3 varchar (50)) "
            command1.ExecuteNonQuery()

        Catch ex As Exception
            MsgBox(ex.Message, vbExclamation, "DorroRio - A1164")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' All 33 columns after serial are varchar(MAX): numb, name, material, amo, unite, place,
    ''' pricing and sumprice, followed by place1 to place25.
    ''' </summary>
    Public Sub insert_table361(table_name As String)
        oCmd = New SqlClient.SqlCommand()
        oCmd.Connection = New SqlClient.SqlConnection(CSQD)

        Dim command1 As New SqlClient.SqlCommand("", oCmd.Connection)
        Try
            oCmd.Connection.Open()
            command1.CommandText = "create table " + table_name + "(serial int not null Identity (1,1) primary key, numb varchar(MAX),name varchar(MAX), material varchar(MAX), amo varchar(MAX),unite varchar(MAX), place varchar(MAX), pricing varchar(MAX),sumprice varchar(MAX), place1 varchar(MAX), place2 varchar(MAX), place3 varchar(MAX), place4 varchar(MAX), place5 varchar(MAX), place6 varchar(MAX), place7 varchar(MAX), place8 varchar(MAX), place9 varchar(MAX), place10 varchar(MAX), place11 varchar(MAX), place12 varchar(MAX), place13 varchar(MAX), place14 varchar(MAX), place15 varchar(MAX), place16 varchar(MAX), place17 varchar(MAX), place18 varchar(MAX), place19 varchar(MAX), place20 varchar(MAX), place21 varchar(MAX), place22 varchar(MAX), place23 varchar(MAX), place24 varchar(MAX), place25 varchar(MAX)) "
            command1.ExecuteNonQuery()

        Catch ex As Exception
            MsgBox(ex.Message, vbExclamation, "DorroRio - A1164")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Six columns after serial; amo, llimit, ulimit and mshort are varchar(10), so a value such as
    ''' 12345678901, with 11 characters, is rejected on insert, and comparing those columns in SQL
    ''' compares characters unless they are converted.
    ''' </summary>
    Public Sub insert_table37(table_name As String)
        oCmd = New SqlClient.SqlCommand()
        oCmd.Connection = New SqlClient.SqlConnection(CSQD)

        Dim command1 As New SqlClient.SqlCommand("", oCmd.Connection)
        Try
            oCmd.Connection.Open()
            command1.CommandText = "create table " + table_name + "(serial int not null Identity (1,1) primary key, " & _
                                                    " material varchar (100), " & _
                                                    "amo varchar (10)," & _
                                                    "unite  varchar (50), " & _
                                                    "llimit varchar (10), " & _
                                                     "ulimit varchar (10), " & _
                                                      "mshort varchar (10)) "
            command1.ExecuteNonQuery()

        Catch ex As Exception
            MsgBox(ex.Message, vbExclamation, "DorroRio - A1165")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
    Public Sub insert_table40(table_name As String)
        oCmd = New SqlClient.SqlCommand()
        oCmd.Connection = New SqlClient.SqlConnection(CSQD)

        Dim command1 As New SqlClient.SqlCommand("", oCmd.Connection)
        Try
            oCmd.Connection.Open()
            ' Of the 14 columns after serial, orderz is the only one with a numeric type (int),
            ' declared in the same final piece as pro; the text columns run from 10 characters for
            ' dedate to 300 for declaration.
            command1.CommandText = "create table " + table_name + "(serial int not null Identity (1,1) primary key," & _
                                                                        "bnumber varchar (40)," & _
                                                                        "acount1 varchar (100) ," & _
                                                                        "bkind varchar (20) ," & _
                                                                        "dedate varchar (10) ," & _
                                                                        "declaration varchar (300)," & _
                                                                        "payway varchar (20)," & _
                                                                        "scubnum  varchar (20)," & _
                                            "price varchar (20) ," & _
                                            "discount varchar (20) ," & _
                                            "transport varchar (20) ," & _
                                            "pronet varchar (20) ," & _
                                            "ppercent varchar (20)," & _
                                            "pro varchar (20),orderz int)"
            command1.ExecuteNonQuery()

        Catch ex As Exception
            MsgBox(ex.Message, vbExclamation, "DorroRio - A1166")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
    Public Sub insert_table51(table_name As String)
        oCmd = New SqlClient.SqlCommand()
        oCmd.Connection = New SqlClient.SqlConnection(CSQD)

        Dim command1 As New SqlClient.SqlCommand("", oCmd.Connection)
        Try
            oCmd.Connection.Open()
            ' Ten columns after serial, all in one piece: carde is varchar(MAX), while the others
            ' have fixed limits, from 20 for dedate up to 350 for declaration.
            command1.CommandText = "create table " + table_name + "(serial int not null Identity (1,1) primary key," & _
                                                                        "debt varchar (50),credit varchar (50),acount1 varchar (200) ,declaration varchar (350),dedate varchar (20) ,bkind varchar (50),mony varchar (50),bname  varchar (100),brank varchar (50),carde varchar(MAX) )"
            command1.ExecuteNonQuery()

        Catch ex As Exception
            MsgBox(ex.Message, vbExclamation, "DorroRio - A1167")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
    Public Sub insert_table43(table_name As String)
        oCmd = New SqlClient.SqlCommand()
        oCmd.Connection = New SqlClient.SqlConnection(CSQD)

        Dim command1 As New SqlClient.SqlCommand("", oCmd.Connection)
        Try
            oCmd.Connection.Open()
            ' Eighteen columns after serial, each varchar(300): bnumber through perpro, then kind,
            ' mat2, noo and proft1 to proft5. The last piece holds eight definitions on one line
            ' and must keep the closing parenthesis of the column list.
            command1.CommandText = "create table " + table_name + "(serial int not null Identity (1,1) primary key," & _
                                                "bnumber varchar (300)," & _
                                                "acount1 varchar (300)," & _
                                                "dedate varchar (300)," & _
                                                "amount varchar (300)," & _
                                                "ppu varchar (300)," & _
                                                "msum varchar (300) ," & _
                                                "profit varchar (300)," & _
                                                "discount varchar (300)," & _
                                                "netpro varchar (300)," & _
                                                "perpro  varchar (300),kind  varchar (300),mat2  varchar (300),noo  varchar (300),proft1  varchar (300),proft2  varchar (300),proft3  varchar (300),proft4  varchar (300),proft5  varchar (300))"
            command1.ExecuteNonQuery()

        Catch ex As Exception
            MsgBox(ex.Message, vbExclamation, "DorroRio - A1168")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
    Public Sub insert_table44(table_name As String)
        oCmd = New SqlClient.SqlCommand()
        oCmd.Connection = New SqlClient.SqlConnection(CSQD)

        Dim command1 As New SqlClient.SqlCommand("", oCmd.Connection)
        Try
            oCmd.Connection.Open()
            ' Four columns after serial: bnumber (20), material (100), amount (20) and netpro
            ' (20).
            command1.CommandText = "create table " + table_name + "(serial int not null Identity (1,1) primary key," & _
                                                "bnumber varchar (20)," & _
                                                                        "material varchar (100)," & _
                                                                        "amount varchar (20)," & _
                                                                        "netpro varchar (20))"
            command1.ExecuteNonQuery()

        Catch ex As Exception
            MsgBox(ex.Message, vbExclamation, "DorroRio - A1169")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
    Public Sub insert_table433(table_name As String)
        oCmd = New SqlClient.SqlCommand()
        oCmd.Connection = New SqlClient.SqlConnection(CSQD)

        Dim command1 As New SqlClient.SqlCommand("", oCmd.Connection)
        Try
            oCmd.Connection.Open()
            ' total, tprof and distotal are decimal(9), which SQL Server reads as precision 9 with
            ' scale 0: they keep no digits after the point and reach at most 999999999, so a
            ' ten-digit value such as 1234567890 makes the insert fail with an overflow. The
            ' account column here is named acount, not acount1 as in other tables.
            command1.CommandText = "create table " + table_name + "(serial int not null Identity (1,1) primary key," & _
                                                "bdate varchar (50)," & _
                                                "material varchar (50)," & _
                                                "bkind varchar (50)," & _
                                                "bnumber varchar (50)," & _
                                                "acount varchar (50)," & _
                                                "amo varchar (50)," & _
                                                "unite varchar (50)," & _
                                                "lpay varchar (50)," & _
                                                "total decimal (9)," & _
                                                "tprof decimal (9)," & _
                                                "discount varchar (50)," & _
                                                "distotal decimal (9)," & _
                                                "perprofit varchar (50)," & _
                                                "mat2 varchar (30)," & _
                                                "noo varchar (20))"
            command1.ExecuteNonQuery()

        Catch ex As Exception
            MsgBox(ex.Message, vbExclamation, "DorroRio - A1170")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
    Public Sub insert_table45(table_name As String)
        oCmd = New SqlClient.SqlCommand()
        oCmd.Connection = New SqlClient.SqlConnection(CSQD)

        Dim command1 As New SqlClient.SqlCommand("", oCmd.Connection)
        Try
            oCmd.Connection.Open()
            ' Four columns after serial: bnumber (20), acount1 (100), billnum (20) and netpro
            ' (20).
            command1.CommandText = "create table " + table_name + "(serial int not null Identity (1,1) primary key," & _
                                                                        "bnumber varchar (20)," & _
                                                                        "acount1 varchar (100)," & _
                                                                        "billnum varchar (20)," & _
                                                                        "netpro varchar (20))"
            command1.ExecuteNonQuery()

        Catch ex As Exception
            MsgBox(ex.Message, vbExclamation, "DorroRio - A1171")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
    Public Sub insert_table33(table_name As String)
        oCmd = New SqlClient.SqlCommand()
        oCmd.Connection = New SqlClient.SqlConnection(CSQD)

        Dim command1 As New SqlClient.SqlCommand("", oCmd.Connection)
        Try
            oCmd.Connection.Open()
            ' Seven columns after serial, all varchar(350), defined in a single string rather than
            ' joined pieces.
            command1.CommandText = "create table " + table_name + "(serial int not null Identity (1,1) primary key, material varchar (350), amo varchar (350), unite varchar (350), bkind varchar (350), bnumber varchar (350), bdate varchar (350), payway varchar (350))"
            command1.ExecuteNonQuery()

        Catch ex As Exception
            MsgBox(ex.Message, vbExclamation, "DorroRio - A1172")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
End Class
