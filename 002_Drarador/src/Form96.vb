' Drives an account statement screen. On load it fills the currency and filter lists from the
' database, picks ledger or cash-journal mode from shared settings and, in journal mode, runs the
' report at once through ToolStripButton1_Click. prev works out an account's balance before the
' start date, converting each entry into the currency chosen in ComboBox5, and appends it to
' DataGridView2. The other helpers insert or update rows through SqlClient, wrapping table names
' with QuoteName and passing values as parameters. Connection strings, dates, filters and the grid
' row counter poo live in variables that none of these methods declare.
Imports System.Data
Imports System.Data.SqlClient
Imports JbsaPrintDataGridView

Partial Public Class Form96
    Inherits System.Windows.Forms.Form

    Private Sub Form96_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ToolStrip1.Renderer = New ToolStripProfessionalRenderer(mnuColoring)
        ComboBox5.Items.Clear()
        ' Every currency name goes into ComboBox5, and bas42 becomes the default. prev compares
        ' each entry's currency against this selection and against bas42 to decide whether to
        ' convert it.
        strSQL2 = "select * from currency "
        data_adapter2 = New SqlClient.SqlDataAdapter(strSQL2, CSUD)
        data_set2 = New DataSet
        data_adapter2.Fill(data_set2)
        kk2 = data_set2.Tables(0).Rows.Count - 1
        For c = 0 To kk2
            data_row2 = data_set2.Tables(0).Rows(c)
            ComboBox5.Items.Add(data_row2.Item("cname"))
        Next c
        ComboBox5.Text = bas42
        ' The conversion divisor starts at 1 and is locked, so amounts stay unscaled unless other
        ' code enables the box.
        TextBox2.Text = 1
        TextBox2.Enabled = False
        query20 = "select * from mklfa order by mklfa2 asc"
        data_adapter20 = New SqlClient.SqlDataAdapter(query20, CSUD)
        data_set20 = New DataSet
        data_adapter20.Fill(data_set20)
        kk20 = data_set20.Tables(0).Rows.Count - 1

        ComboBox2.Items.Clear()
        ComboBox3.Items.Clear()
        ComboBox4.Items.Clear()
        ' The blank entry is added only when i is 0, so an empty mklfa table leaves all three
        ' lists with no blank choice.
        For i = 0 To kk20
            data_row20 = data_set20.Tables(0).Rows(i)
            If i = 0 Then
                ComboBox2.Items.Add("")
                ComboBox3.Items.Add("")
                ComboBox4.Items.Add("")
            End If
            ComboBox2.Items.Add(data_row20.Item("mklfa2"))
            ComboBox3.Items.Add(data_row20.Item("mklfa2"))
            ComboBox4.Items.Add(data_row20.Item("mklfa2"))
        Next i

        If utbp = 0 Then ToolStripButton2.Enabled = False
        ToolStripLabel1.Text = comp_name

        ' A tb_book value of 1 opens the ledger view over the range from ffdate to new_date. A
        ' value of 2 opens a single-day journal for new_date and hides the extra labels.
        If tb_book = 1 Then
            DateTimePicker1.Value = ffdate
            DateTimePicker2.Value = new_date
            Me.Text = "دفتر الاستاذ"
        ElseIf tb_book = 2 Then
            DateTimePicker1.Value = new_date
            DateTimePicker2.Value = new_date
            Label21.Visible = False
            Label22.Visible = False
            Label23.Visible = False
            Label24.Visible = False

            Me.Text = "يومية الصندوق"
            ' doo is 1 only while TextBox1 is being assigned, and is reset to 0 before the report
            ' runs.
            doo = 1
            ' An empty ucdp or "0" means no fixed account, so the default tb_acou is used and the
            ' box stays editable. Any other value is forced in, and the box and its label are
            ' disabled.
            If ucdp = "" Or ucdp = "0" Then
                TextBox1.Text = tb_acou
            Else
                TextBox1.Text = ucdp
                TextBox1.Enabled = False
                Label9.Enabled = False
            End If
            doo = 0
            ' The click handler is called directly, so the journal fills without any user action.
            ToolStripButton1_Click(sender, e)
        End If

        If TextBox1.Text.Trim = "" Then
            TextBox1.Select()
            TextBox1.Focus()

        Else
            DateTimePicker1.Focus()
        End If
    End Sub
    Public Sub MyCurrentInputLanguage()
        Dim lang As InputLanguage = InputLanguage.CurrentInputLanguage
    End Sub
    Private Sub ComboBox1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox1.SelectedIndexChanged
        selcon1 = ComboBox1.Text.ToString.Trim
        ' One specific option text is turned into an empty filter value.
        If selcon1 = "بيع وشراء" Then selcon1 = ""
    End Sub
    ''' <summary>
    ''' Inserts nine values positionally, with no column list, so they must line up with the table's
    ''' columns in order. A Nothing argument is stored as an empty string.
    ''' </summary>
    Public Sub insert_record(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String, ByVal t5 As String, ByVal t6 As String, ByVal t7 As String, ByVal t8 As String, ByVal t9 As String)

        oCmd = New SqlClient.SqlCommand
        oCmd.Connection = New SqlClient.SqlConnection(CSQD)

        ' The connection is opened before the Try, so a failure to open is thrown to the caller
        ' rather than shown in the message box.
        oCmd.Connection.Open()

        Dim cmd2 As SqlClient.SqlCommand = New SqlClient.SqlCommand("", oCmd.Connection)

        Try
            cmd2.CommandText = "insert into " + QuoteName(table_name) + " values ( @p1,@p2,@p3,@p4,@p5,@p6,@p7,@p8,@p9)"
            Dim values() As String = {t1, t2, t3, t4, t5, t6, t7, t8, t9}
            For n As Integer = 0 To values.Length - 1
                ' The parameter names are built from the index: n = 0 gives "@p1" and n = 8 gives
                ' "@p9".
                cmd2.Parameters.AddWithValue("@p" & (n + 1), If(values(n), ""))
            Next

            cmd2.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1446")
        Finally
            oCmd.Connection.Close()
        End Try

    End Sub
    Public Sub insert_record1(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, ByVal t4 As String, ByVal t5 As String, ByVal t6 As String, ByVal t7 As String, ByVal t8 As String, ByVal t9 As String, ByVal t10 As String)

        oCmd = New SqlClient.SqlCommand
        oCmd.Connection = New SqlClient.SqlConnection(CSQD)

        oCmd.Connection.Open()

        Dim cmd2 As SqlClient.SqlCommand = New SqlClient.SqlCommand("", oCmd.Connection)

        Try
            cmd2.CommandText = "insert into " + QuoteName(table_name) + " values ( @p1,@p2,@p3,@p4,@p5,@p6,@p7,@p8,@p9)"
            Dim values() As String = {t1, t2, t4, t5, t6, t7, t8, t9, t10}
            For n As Integer = 0 To values.Length - 1
                cmd2.Parameters.AddWithValue("@p" & (n + 1), If(values(n), ""))
            Next

            cmd2.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Drarador 05")
        Finally
            oCmd.Connection.Close()
        End Try

    End Sub
    ''' <summary>
    ''' Always writes to the hamzaphp table and ignores table_name. t1 is a file path whose bytes
    ''' are stored as the photo.
    ''' </summary>
    Public Sub insert_record_caltevikp(ByVal table_name As String, ByVal t1 As String)
        '---to save image in to a image field----
        Dim connection As New SqlConnection(CSUD)
        Dim command As New SqlCommand("INSERT INTO hamzaphp (photo) VALUES (@photo)", connection)

        Select Case t1
            ' A non-empty path is read fully into memory. An empty path stores a database NULL
            ' instead.
            Case Is <> ""

                ' A missing or unreadable file throws here, before any database work.
                Dim fs As New System.IO.FileStream(t1, IO.FileMode.Open, IO.FileAccess.Read)
                Dim Data As Byte() = New Byte((fs.Length - 1)) {}
                Try
                    fs.Read(Data, 0, Data.Length)
                Finally
                    fs.Close()
                End Try
                Dim image As New SqlParameter("@photo", SqlDbType.VarBinary, Data.Length, ParameterDirection.Input, False, Nothing, 0, Nothing, DataRowVersion.Current, Data)
                command.Parameters.Add(image)
            Case Else
                command.Parameters.Add("@photo", SqlDbType.VarBinary).Value = DBNull.Value
        End Select

        connection.Open()
        ' There is no Catch, so any SQL error goes to the caller. The Finally still closes the
        ' connection.
        Try
            command.ExecuteNonQuery()
        Finally
            connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Overwrites tb_acount only in the row whose serial is 1, so the table acts as a single
    ''' settings record.
    ''' </summary>
    Public Sub update_record(ByVal table_name As String, ByVal t1 As String)
        oCmd = New SqlClient.SqlCommand
        oCmd.Connection = New SqlClient.SqlConnection(CSUD)

        Dim mySQL As String = "update " + QuoteName(table_name) + " set  tb_acount = @p1 where serial = 1"
        Dim com As SqlClient.SqlCommand = New SqlClient.SqlCommand(mySQL, oCmd.Connection)
        com.Parameters.AddWithValue("@p1", If(t1, ""))
        Try
            oCmd.Connection.Open()
            com.ExecuteNonQuery()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Drarador 05")
        Finally
            oCmd.Connection.Close()
        End Try

    End Sub
    Public Sub tree_acounts()
        Dim dsS1 As New DataSet
        ' Only rows with cchek equal to 0 or 1 are processed.
        Dim strSQL11 As String = "select * from treetable where cchek = 0 OR cchek = 1  "
        Dim connection11 As SqlClient.SqlConnection = New SqlClient.SqlConnection(CSUD)
        connection11.Open()
        Dim data_adapterS1 As SqlClient.SqlDataAdapter
        data_adapterS1 = New SqlClient.SqlDataAdapter(strSQL11, connection11)
        dsS1 = New DataSet
        Try
            data_adapterS1.Fill(dsS1)
        Finally
            connection11.Close()
        End Try
        Dim k241 As Integer
        k241 = dsS1.Tables(0).Rows.Count - 1
        Dim b311 As Integer
        If k241 >= 0 Then
            For b311 = 0 To k241
                data_row = dsS1.Tables(0).Rows(b311)

                ' new_acounts is called once for each selected row, with that row's acom value and
                ' the fixed text "tebook".
                new_acounts(data_row.Item("acom"), "tebook")

            Next b311
        End If
    End Sub


    ''' <summary>
    ''' Wraps a name in square brackets and doubles any closing bracket inside it, so "a]b" becomes
    ''' "[a]]b]". A Nothing name gives "[]".
    ''' </summary>
    Private Shared Function QuoteName(ByVal name As String) As String
        Return "[" & If(name, "").Replace("]", "]]") & "]"
    End Function

    ''' <summary>
    ''' aco names the account's own table. The method totals its entries dated before strtdate and
    ''' adds one opening-balance row to DataGridView2.
    ''' </summary>
    Public Sub prev(ByVal aco As String)
        Dim ds3 As New DataSet
        aco = QuoteName(aco)
        ' tas1 to tas3 filter on acunt1 and are filled left to right. RadioButton1 keeps only rows
        ' with no credit, RadioButton2 only rows with no debt, and RadioButton3 keeps all rows.
        If tas1 = "" And tas2 = "" And tas3 = "" Then
            If RadioButton1.Checked = True Then
                strSQL35 = "select * from " + aco + " where dedate <@d and credit = 0  order by dedate ,orderz"
            ElseIf RadioButton2.Checked = True Then
                strSQL35 = "select * from " + aco + " where dedate <@d and debt = 0  order by dedate ,orderz"
            ElseIf RadioButton3.Checked = True Then
                strSQL35 = "select * from " + aco + " where dedate <@d order by dedate ,orderz"
            End If
        ElseIf tas1 <> "" And tas2 = "" And tas3 = "" Then
            If RadioButton1.Checked = True Then
                strSQL35 = "select * from " + aco + " where dedate <@d and credit = 0 and acunt1 = @t1 order by dedate ,orderz"
            ElseIf RadioButton2.Checked = True Then
                strSQL35 = "select * from " + aco + " where dedate <@d and debt = 0 and acunt1 = @t1 order by dedate ,orderz"
            ElseIf RadioButton3.Checked = True Then
                strSQL35 = "select * from " + aco + " where dedate <@d and acunt1 = @t1 order by dedate ,orderz"
            End If
        ElseIf tas1 <> "" And tas2 <> "" And tas3 = "" Then
            If RadioButton1.Checked = True Then
                ' AND binds tighter than OR, so the date and radio conditions are repeated in each
                ' OR branch to apply them to every acunt1 match.
                strSQL35 = "select * from " + aco + " where dedate <@d and credit = 0 and acunt1 = @t1 or dedate < @d and credit = 0 and acunt1 = @t2 order by dedate ,orderz"
            ElseIf RadioButton2.Checked = True Then
                strSQL35 = "select * from " + aco + " where dedate <@d and debt = 0 and acunt1 = @t1 or dedate < @d and debt = 0 and acunt1 = @t2 order by dedate ,orderz"
            ElseIf RadioButton3.Checked = True Then
                strSQL35 = "select * from " + aco + " where dedate <@d and acunt1 = @t1 or dedate < @d and acunt1 = @t2 order by dedate ,orderz"
            End If
        ElseIf tas1 <> "" And tas2 <> "" And tas3 <> "" Then
            If RadioButton1.Checked = True Then
                strSQL35 = "select * from " + aco + " where dedate <@d and credit = 0 and acunt1 = @t1 or dedate < @d and credit = 0 and acunt1 = @t2 or dedate < @d and credit = 0 and acunt1 = @t3 order by dedate ,orderz"

            ElseIf RadioButton2.Checked = True Then
                strSQL35 = "select * from " + aco + " where dedate <@d and debt = 0 and acunt1 = @t1 or dedate < @d and debt = 0 and acunt1 = @t2 or dedate < @d and debt = 0 and acunt1 = @t3 order by dedate ,orderz"
            ElseIf RadioButton3.Checked = True Then
                strSQL35 = "select * from " + aco + " where dedate <@d and acunt1 = @t1 or dedate < @d and acunt1 = @t2 or dedate < @d and acunt1 = @t3 order by dedate ,orderz"
            End If
        End If

        data_adapter35 = New SqlClient.SqlDataAdapter(strSQL35, CSUD)
        ' All four parameters are always supplied, even when the chosen query uses only some of
        ' them. Nothing becomes an empty string.
        data_adapter35.SelectCommand.Parameters.AddWithValue("@d", If(strtdate, ""))
        data_adapter35.SelectCommand.Parameters.AddWithValue("@t1", If(tas1, ""))
        data_adapter35.SelectCommand.Parameters.AddWithValue("@t2", If(tas2, ""))
        data_adapter35.SelectCommand.Parameters.AddWithValue("@t3", If(tas3, ""))
        data_set35 = New DataSet
        data_adapter35.Fill(data_set35)
        kk35 = data_set35.Tables(0).Rows.Count - 1
        Dim camount As Decimal, camount2 As Decimal, coun As Integer
        Dim acnt As String, cammm As Decimal, mtb34 As Decimal, mtb35 As Decimal

        ' With no earlier entries, a zero opening-balance row is still added, so the grid always
        ' gains exactly one row per call.
        iir = 0
        If kk35 < 0 Then
            iir = iir + 1
            DataGridView2.Rows.Add()
            ' poo must hold the index of the grid's last row before this call, because the new row
            ' is addressed as poo after it is incremented.
            poo = poo + 1

            DataGridView2.Item(0, poo).Value = strtdate
            DataGridView2.Item(1, poo).Value = 0
            DataGridView2.Item(2, poo).Value = 0
            DataGridView2.Item(3, poo).Value = "رصيد سابق"
            DataGridView2.Item(4, poo).Value = 0
            DataGridView2.Item(5, poo).Value = ""
            DataGridView2.Item(6, poo).Value = ""
            DataGridView2.Item(7, poo).Value = ""
            DataGridView2.Item(8, poo).Value = ""

            camount1 = Nothing
        Else
            camount = Nothing
            camount2 = Nothing
            mtb34 = Nothing
            mtb35 = Nothing
            For coun = 0 To kk35
                data_row35 = data_set35.Tables(0).Rows(coun)
                ' acunt4 holds the entry's currency and acunt5 its exchange rate. An empty rate
                ' counts as 0.
                acnt = data_row35.Item("acunt4")
                If data_row35.Item("acunt5") = "" Then
                    cammm = 0
                ElseIf data_row35.Item("acunt5") <> "" Then
                    cammm = data_row35.Item("acunt5")
                End If
                ' When CheckBox4 is ticked, only entries already in the selected currency are
                ' counted.
                If CheckBox4.Checked = False OrElse acnt = ComboBox5.Text Then


                    ' Entries in the bas42 currency take their amounts from debt and credit.
                    ' Entries in any other currency take them from acunt2 and acunt3, where an
                    ' empty value counts as 0.
                    If acnt = ComboBox5.Text And acnt = bas42 Then
                        mtb34 = data_row35.Item("debt").ToString
                        mtb35 = data_row35.Item("credit").ToString
                    ElseIf acnt = ComboBox5.Text And acnt <> bas42 Then
                        If data_row35.Item("acunt2") = "" Then
                            mtb34 = 0
                        ElseIf data_row35.Item("acunt2") <> "" Then
                            mtb34 = data_row35.Item("acunt2").ToString
                        End If
                        If data_row35.Item("acunt3") = "" Then
                            mtb35 = 0
                        ElseIf data_row35.Item("acunt3") <> "" Then
                            mtb35 = data_row35.Item("acunt3").ToString
                        End If

                    ElseIf acnt <> ComboBox5.Text And acnt <> bas42 Then
                        If data_row35.Item("acunt2") = "" Then
                            mtb34 = 0
                        ElseIf data_row35.Item("acunt2") <> "" Then
                            mtb34 = data_row35.Item("acunt2").ToString
                        End If
                        If data_row35.Item("acunt3") = "" Then
                            mtb35 = 0
                        ElseIf data_row35.Item("acunt3") <> "" Then
                            mtb35 = data_row35.Item("acunt3").ToString
                        End If
                    ElseIf acnt <> ComboBox5.Text And acnt = bas42 Then
                        mtb34 = data_row35.Item("debt").ToString
                        mtb35 = data_row35.Item("credit").ToString

                    End If
                    ' Conversion happens only when the entry's currency differs from the one
                    ' selected. A bas42 entry is divided by the TextBox2 rate. Any other entry is
                    ' first multiplied by its own rate. For example, acunt2 = 100 with acunt5 =
                    ' 3.75 and TextBox2 = 1 gives 375. A zero or non-numeric TextBox2 counts as 1.
                    If acnt <> ComboBox5.Text And acnt = bas42 Then
                        ' Only positive amounts are converted. Zero or negative values are added
                        ' as they are.
                        If mtb34 > 0 Then
                            mtb34 = mtb34 / If(Val(TextBox2.Text) = 0, 1, Val(TextBox2.Text))
                        End If
                        If mtb35 > 0 Then
                            mtb35 = mtb35 / If(Val(TextBox2.Text) = 0, 1, Val(TextBox2.Text))
                        End If
                    ElseIf acnt <> ComboBox5.Text And acnt <> bas42 Then
                        If mtb34 > 0 Then
                            mtb34 = (mtb34 * cammm) / If(Val(TextBox2.Text) = 0, 1, Val(TextBox2.Text))
                        End If
                        If mtb35 > 0 Then
                            mtb35 = (mtb35 * cammm) / If(Val(TextBox2.Text) = 0, 1, Val(TextBox2.Text))
                        End If
                    End If

                    camount = camount + mtb34
                    camount2 = camount2 + mtb35

                End If
            Next coun

            ' A positive difference is a debit balance and a negative one a credit balance. For
            ' example, debits of 500 and credits of 800 give -300, which is shown as 300 in column
            ' 2.
            camount1 = camount - camount2
            If camount1 <> 0 Then
                ' A non-zero balance is formatted with the shared count pattern before being
                ' placed in the grid.
                camount1 = Format(camount1, count)
            Else
                camount1 = Nothing
            End If
            ' Column 1 holds the debit side, column 2 the credit side, and column 4 the absolute
            ' balance. Columns 5 to 8 are left blank for the opening row.
            If camount1 > 0 Then

                DataGridView2.Rows.Add()
                poo = poo + 1
                DataGridView2.Item(0, poo).Value = strtdate
                DataGridView2.Item(1, poo).Value = camount1
                DataGridView2.Item(2, poo).Value = 0
                DataGridView2.Item(3, poo).Value = "رصيد سابق"
                DataGridView2.Item(4, poo).Value = camount1
                DataGridView2.Item(5, poo).Value = ""
                DataGridView2.Item(6, poo).Value = ""
                DataGridView2.Item(7, poo).Value = ""
                DataGridView2.Item(8, poo).Value = ""

            ElseIf camount1 < 0 Then
                DataGridView2.Rows.Add()
                poo = poo + 1
                DataGridView2.Item(0, poo).Value = strtdate
                DataGridView2.Item(1, poo).Value = 0
                DataGridView2.Item(2, poo).Value = Math.Abs(camount1)
                DataGridView2.Item(3, poo).Value = "رصيد سابق"
                DataGridView2.Item(4, poo).Value = Math.Abs(camount1)
                DataGridView2.Item(5, poo).Value = ""
                DataGridView2.Item(6, poo).Value = ""
                DataGridView2.Item(7, poo).Value = ""
                DataGridView2.Item(8, poo).Value = ""
            ElseIf camount1 = 0 Then
                DataGridView2.Rows.Add()
                poo = poo + 1
                DataGridView2.Item(0, poo).Value = strtdate
                DataGridView2.Item(1, poo).Value = 0
                DataGridView2.Item(2, poo).Value = 0
                DataGridView2.Item(3, poo).Value = "رصيد سابق"
                DataGridView2.Item(4, poo).Value = 0
                DataGridView2.Item(5, poo).Value = ""
                DataGridView2.Item(6, poo).Value = ""
                DataGridView2.Item(7, poo).Value = ""
                DataGridView2.Item(8, poo).Value = ""
            End If
        End If


    End Sub

End Class
