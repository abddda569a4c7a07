' Builds an apartment account statement. Five cascading combo boxes narrow the choice step by step
' from the lookup tables qq2 and qq1. The show button writes the positive charges of the matching
' contracts and the matching receipts into the scratch table bshow1, then reads it back sorted to
' fill DataGridView2 with a running balance and totals. Each later query uses the texts of the
' combo boxes above it, so they are picked in order from ComboBox1 to ComboBox5. Clicking a grid
' row stores its kind and number in mhm1 and mhm2, which the menu item or a double click uses to
' open that document. The print button stages a header picture in hamzaphp and hands a report name
' to Form76 through shared variables.
Imports System.IO

Public Class Form160
    Dim mnuColoring As New MenuColoring
    Dim data_adapter5 As SqlClient.SqlDataAdapter
    Dim data_adapter4 As SqlClient.SqlDataAdapter
    Dim data_adapter3 As SqlClient.SqlDataAdapter
    Dim data_adapter2 As SqlClient.SqlDataAdapter
    Dim data_adapter1 As SqlClient.SqlDataAdapter
    Dim data_set5 As New DataSet
    Dim data_set4 As New DataSet
    Dim data_set3 As New DataSet
    Dim data_set2 As New DataSet
    Dim data_set1 As New DataSet
    Dim data_row5, data_row4, data_row3, data_row2, data_row1 As DataRow
    Dim strSQL5, strSQL4, strSQL3, strSQL2, strSQL1 As String
    Dim kk5, kk4, kk3, kk2, kk1 As Integer
    ''' <summary>
    ''' nnc holds the value just read and nnc1 the last one added, so Load can skip repeats in the
    ''' sorted list.
    ''' </summary>
    Dim nnc, nnc1 As String
    Dim strtdate, enddate, name101 As String
    ''' <summary>
    ''' Kind and number of the grid row last clicked, written by DataGridView2_MouseUp and read by
    ''' ToolStripMenuItem01_Click; both empty means there is nothing to open.
    ''' </summary>
    Dim mhm1, mhm2 As String
    ''' <summary>
    ''' Index of the last filled grid row as counted by lap_datagridveiw2, or -1 when the grid has
    ''' none.
    ''' </summary>
    Dim cr12 As Integer
    ''' <summary>
    ''' Fills the first combo box with each distinct taa02 of the level-2 rows (taa12 = '2') of qq2
    ''' and starts the date range at the shared ffdate.
    ''' </summary>
    Private Sub Form160_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Try
            ToolStrip1.Renderer = New ToolStripProfessionalRenderer(mnuColoring)
            ToolStripLabel1.Text = comp_name
            DateTimePicker1.Value = ffdate

            ComboBox1.Items.Clear()

            ' Ordering by taa02 puts equal values next to each other, which lets the loop below
            ' drop duplicates by comparing only with the previous value; e.g. A, A, B adds A, then
            ' B.
            strSQL1 = "select * from qq2 where taa12 ='2' order by taa02"
            data_adapter1 = New SqlClient.SqlDataAdapter(strSQL1, CSUD)
            data_set1 = New DataSet
            data_adapter1.Fill(data_set1)
            kk1 = data_set1.Tables(0).Rows.Count - 1
            For j As Integer = 0 To kk1
                data_row1 = data_set1.Tables(0).Rows(j)
                If j = 0 Then
                    nnc = data_row1.Item("taa02")
                    ComboBox1.Items.Add(nnc)
                    nnc1 = nnc
                Else
                    nnc = data_row1.Item("taa02")
                    If nnc1 <> nnc Then
                        ComboBox1.Items.Add(nnc)
                        nnc1 = nnc
                    End If
                End If
            Next j
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4047")
        End Try
    End Sub

    ''' <summary>
    ''' A double click on a row acts like choosing the menu item, using whatever mhm1 and mhm2
    ''' MouseUp last stored.
    ''' </summary>
    Private Sub DataGridView2_MouseDoubleClick(sender As Object, e As MouseEventArgs) Handles DataGridView2.MouseDoubleClick
        ToolStripMenuItem01_Click(sender, e)
    End Sub

    ''' <summary>
    ''' Opens the document behind the selected row, a real-estate contract or a receipt, chosen by
    ''' the kind text in mhm1; any other kind does nothing.
    ''' </summary>
    Private Sub ToolStripMenuItem01_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem01.Click
        Try
            ' Nothing has been selected yet, or the last click hit a row without a kind.
            If mhm1 = "" Or mhm2 = "" Then
                Exit Sub
            End If

            If mhm1 = "عقد عقاري" Then
                ' The contract opens in the screen of its kind (Form110 or Form144), which gets the
                ' number through i_contract.
                open_contract(mhm2)
                Exit Sub
            End If
            If mhm1 = "سند قبض" Then
                Dim fff1 As New Form127
                ' number_b is assigned before Show, so it already holds the receipt number when
                ' Form127 loads; CInt throws on a non-numeric number, and the Catch reports it.
                number_b = CInt(mhm2)
                fff1.Show()
                Exit Sub
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4629")
        End Try
    End Sub

    ''' <summary>
    ''' Records the kind and number of the row holding the current cell and relabels the menu item,
    ''' e.g. kind 'سند قبض' and number 12 give 'إظهار سند قبض 12'.
    ''' </summary>
    Private Sub DataGridView2_MouseUp(sender As Object, e As MouseEventArgs) Handles DataGridView2.MouseUp
        Try
            If DataGridView2.Rows.Count < -1 Then
                Exit Sub
            End If
            Dim bb As Integer
            Dim aa As Integer
            ' With no current cell, CurrentCell is Nothing and the access throws; the handler then
            ' quits and leaves the previous selection in place.
            Try
                aa = DataGridView2.CurrentCell.ColumnIndex
                bb = CInt(DataGridView2.CurrentRow.Index.ToString)
            Catch ex As Exception
                Exit Sub
            End Try
            Try
                mhm1 = DataGridView2.Rows(bb).Cells("Column4").Value
                mhm2 = DataGridView2.Rows(bb).Cells("Column8").Value
            Catch ex As Exception
                Exit Sub
            End Try
            ' A row with an empty kind, such as a blank row, clears both values so that the menu
            ' click does nothing.
            If mhm1 = "" Then
                mhm1 = ""
                mhm2 = ""
                ToolStripMenuItem01.Text = "إظهار"
            Else
                ToolStripMenuItem01.Text = "إظهار " & mhm1 & " " & mhm2
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2592")
        End Try
    End Sub

    Private Sub ToolStripButton3_Click(sender As Object, e As EventArgs) Handles ToolStripButton3.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Each level reloads the next combo box from the qq2 rows one level deeper (taa12 = 3 here)
    ''' that share the chosen parent values. It clears every combo box below, so no child of an
    ''' earlier choice survives.
    ''' </summary>
    Private Sub ComboBox1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox1.SelectedIndexChanged
        Try
            ComboBox2.Items.Clear()
            ComboBox3.Items.Clear()
            ComboBox4.Items.Clear()
            ComboBox5.Items.Clear()
            strSQL1 = "select * from qq2 where taa02 = @p1 and taa12 =3 order by taa03"
            data_adapter1 = New SqlClient.SqlDataAdapter(strSQL1, CSUD)
            data_adapter1.SelectCommand.Parameters.AddWithValue("@p1", ComboBox1.Text.Trim)
            data_set1 = New DataSet
            data_adapter1.Fill(data_set1)
            kk1 = data_set1.Tables(0).Rows.Count - 1
            For j As Integer = 0 To kk1
                data_row1 = data_set1.Tables(0).Rows(j)
                nnc = data_row1.Item("taa03")
                ComboBox2.Items.Add(nnc)
            Next j
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4048")
        End Try
    End Sub

    ''' <summary>
    ''' Same as the level above, one step deeper: the level-4 rows matching the first two choices
    ''' fill ComboBox3.
    ''' </summary>
    Private Sub ComboBox2_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox2.SelectedIndexChanged
        Try
            ComboBox3.Items.Clear()
            ComboBox4.Items.Clear()
            ComboBox5.Items.Clear()
            strSQL1 = "select * from qq2 where taa02 = @p1 and taa03 = @p2 and taa12 =4 order by taa04"
            data_adapter1 = New SqlClient.SqlDataAdapter(strSQL1, CSUD)
            data_adapter1.SelectCommand.Parameters.AddWithValue("@p1", ComboBox1.Text.Trim)
            data_adapter1.SelectCommand.Parameters.AddWithValue("@p2", ComboBox2.Text.Trim)
            data_set1 = New DataSet
            data_adapter1.Fill(data_set1)
            kk1 = data_set1.Tables(0).Rows.Count - 1
            For j As Integer = 0 To kk1
                data_row1 = data_set1.Tables(0).Rows(j)
                nnc = data_row1.Item("taa04")
                ComboBox3.Items.Add(nnc)
            Next j
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4049")
        End Try
    End Sub

    ''' <summary>
    ''' The level-5 rows matching the first three choices fill ComboBox4.
    ''' </summary>
    Private Sub ComboBox3_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox3.SelectedIndexChanged
        Try
            ComboBox4.Items.Clear()
            ComboBox5.Items.Clear()
            strSQL1 = "select * from qq2 where taa02 = @p1 and taa03 = @p2 and taa04 = @p3 and taa12 =5 order by taa05"
            data_adapter1 = New SqlClient.SqlDataAdapter(strSQL1, CSUD)
            data_adapter1.SelectCommand.Parameters.AddWithValue("@p1", ComboBox1.Text.Trim)
            data_adapter1.SelectCommand.Parameters.AddWithValue("@p2", ComboBox2.Text.Trim)
            data_adapter1.SelectCommand.Parameters.AddWithValue("@p3", ComboBox3.Text.Trim)
            data_set1 = New DataSet
            data_adapter1.Fill(data_set1)
            kk1 = data_set1.Tables(0).Rows.Count - 1
            For j As Integer = 0 To kk1
                data_row1 = data_set1.Tables(0).Rows(j)
                nnc = data_row1.Item("taa05")
                ComboBox4.Items.Add(nnc)
            Next j
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4050")
        End Try
    End Sub

    ''' <summary>
    ''' The last list comes from qq1 instead of qq2; it matches the four choices against taa03,
    ''' taa04, taa138 and taa139 in that order and lists taa192.
    ''' </summary>
    Private Sub ComboBox4_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox4.SelectedIndexChanged
        Try
            ComboBox5.Items.Clear()
            strSQL1 = "select * from qq1 where taa03 = @p1 and taa04 = @p2 and taa138 = @p3 and taa139 = @p4 order by taa192"
            data_adapter1 = New SqlClient.SqlDataAdapter(strSQL1, CSUD)
            data_adapter1.SelectCommand.Parameters.AddWithValue("@p1", ComboBox1.Text.Trim)
            data_adapter1.SelectCommand.Parameters.AddWithValue("@p2", ComboBox2.Text.Trim)
            data_adapter1.SelectCommand.Parameters.AddWithValue("@p3", ComboBox3.Text.Trim)
            data_adapter1.SelectCommand.Parameters.AddWithValue("@p4", ComboBox4.Text.Trim)
            data_set1 = New DataSet
            data_adapter1.Fill(data_set1)
            kk1 = data_set1.Tables(0).Rows.Count - 1
            For j As Integer = 0 To kk1
                data_row1 = data_set1.Tables(0).Rows(j)
                nnc = data_row1.Item("taa192")
                ComboBox5.Items.Add(nnc)
            Next j
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4051")
        End Try
    End Sub
    ''' <summary>
    ''' Empties the named table over its own connection, and the Finally closes the connection
    ''' whether or not the delete fails. The table name is joined into the SQL text rather than
    ''' passed as a parameter.
    ''' </summary>
    Sub delet_tt100(table_name As String)
        oCmd = New SqlClient.SqlCommand
        oCmd.Connection = New SqlClient.SqlConnection(CSUD)
        Dim strSQL = "delete from " & table_name
        Dim odbc_cmd2 As New SqlClient.SqlCommand(strSQL, oCmd.Connection)
        Try
            oCmd.Connection.Open()
            odbc_cmd2.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4055")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Rebuilds the statement: it clears the scratch table bshow1, writes one line per positive
    ''' charge or receipt in the range, then reads bshow1 back sorted and fills the grid.
    ''' </summary>
    Private Sub ToolStripButton1_Click(sender As Object, e As EventArgs) Handles ToolStripButton1.Click
        Try
            Me.Cursor = Cursors.WaitCursor
            DataGridView2.Rows.Clear()

            ' bshow1 is emptied before the combo box check, so pressing the button with an
            ' incomplete choice leaves both the grid and the table empty.
            delet_tt100("bshow1")
            If ComboBox1.Text = "" Or ComboBox2.Text = "" Or ComboBox3.Text = "" Or ComboBox4.Text = "" Or ComboBox5.Text = "" Then
                Exit Sub
            End If

            ' The yyyy/MM/dd format keeps text order equal to date order, e.g. '2023/09/30' <
            ' '2023/10/01'. The comparisons with strtdate and enddate below rely on this when the
            ' dates are held as text.
            strtdate = Format(DateTimePicker1.Value, "yyyy/MM/dd")
            enddate = Format(DateTimePicker2.Value, "yyyy/MM/dd")

            ' Only the head rows (taa28 = 'رأس') of contracts that match all five choices and are
            ' dated (taa29) inside the range are read.
            strSQL1 = "select * from drarador012 where taa28 = 'رأس' and taa97 = @p1 and taa98 = @p2 and taa99 = @p3 and taa100 = @p4 and taa42 = @p5 and taa29 >= @p6 and taa29 <= @p7 order by taa01"
            data_adapter1 = New SqlClient.SqlDataAdapter(strSQL1, CSUD)
            data_adapter1.SelectCommand.Parameters.AddWithValue("@p1", ComboBox1.Text)
            data_adapter1.SelectCommand.Parameters.AddWithValue("@p2", ComboBox2.Text)
            data_adapter1.SelectCommand.Parameters.AddWithValue("@p3", ComboBox3.Text)
            data_adapter1.SelectCommand.Parameters.AddWithValue("@p4", ComboBox4.Text)
            data_adapter1.SelectCommand.Parameters.AddWithValue("@p5", ComboBox5.Text)
            data_adapter1.SelectCommand.Parameters.AddWithValue("@p6", strtdate)
            data_adapter1.SelectCommand.Parameters.AddWithValue("@p7", enddate)
            data_set1 = New DataSet
            data_adapter1.Fill(data_set1)
            kk1 = data_set1.Tables(0).Rows.Count - 1
            For j As Integer = 0 To kk1
                data_row1 = data_set1.Tables(0).Rows(j)

                ' Charges dated taa29 go in whenever the contract itself is in range, and a zero
                ' amount adds no line. A single-instalment contract labels its first amount as the
                ' whole rent value.
                If data_row1.Item("taa19") > "0" Then
                    If data_row1.Item("taa16") = "قسط واحد" Then
                        name101 = "قيمة عقد التاجير"
                    Else
                        name101 = "الدفعة الاولى"
                    End If
                    ' The arguments fill t1..t12: date, debit amount, credit 0, description, 0,
                    ' kind, contract number taa01, then a two-digit code ('01' rent, '02' water,
                    ' '03' electricity, '04' brokerage, '05' insurance) that orders the lines of
                    ' one contract on the same date.
                    Call insert_record11("bshow1", data_row1.Item("taa29"), data_row1.Item("taa19"), 0, name101, 0, "عقد عقاري", data_row1.Item("taa01"), "01", "", "", "", "")
                End If

                If data_row1.Item("taa39") > "0" Then
                    Call insert_record11("bshow1", data_row1.Item("taa29"), data_row1.Item("taa39"), 0, "اشتراك بالماء", 0, "عقد عقاري", data_row1.Item("taa01"), "02", "", "", "", "")
                End If
                If data_row1.Item("taa65") > "0" Then
                    Call insert_record11("bshow1", data_row1.Item("taa29"), data_row1.Item("taa65"), 0, "اشتراك بالكهرباء", 0, "عقد عقاري", data_row1.Item("taa01"), "03", "", "", "", "")
                End If
                If data_row1.Item("taa40") > "0" Then
                    Call insert_record11("bshow1", data_row1.Item("taa29"), data_row1.Item("taa40"), 0, "اجرة السعي", 0, "عقد عقاري", data_row1.Item("taa01"), "04", "", "", "", "")
                End If
                If data_row1.Item("taa38") > "0" Then
                    Call insert_record11("bshow1", data_row1.Item("taa29"), data_row1.Item("taa38"), 0, "مبلغ التامين", 0, "عقد عقاري", data_row1.Item("taa01"), "05", "", "", "", "")
                End If
                ' The second, third and fourth instalments have their own dates (taa34, taa64,
                ' taa76) and are listed only when that date falls in the range, even though the
                ' contract date already did.
                If data_row1.Item("taa34") >= strtdate And data_row1.Item("taa34") <= enddate Then
                    If data_row1.Item("taa21") > "0" Then
                        Call insert_record11("bshow1", data_row1.Item("taa34"), data_row1.Item("taa21"), 0, "الدفعة الثانية", 0, "عقد عقاري", data_row1.Item("taa01"), "01", "", "", "", "")
                    End If
                    If data_row1.Item("taa53") > "0" Then
                        Call insert_record11("bshow1", data_row1.Item("taa34"), data_row1.Item("taa53"), 0, "اشتراك بالماء دفعة ثانية", 0, "عقد عقاري", data_row1.Item("taa01"), "02", "", "", "", "")
                    End If
                    If data_row1.Item("taa67") > "0" Then
                        Call insert_record11("bshow1", data_row1.Item("taa34"), data_row1.Item("taa67"), 0, "اشتراك بالكهرباء دفعة ثانية", 0, "عقد عقاري", data_row1.Item("taa01"), "03", "", "", "", "")
                    End If
                    If data_row1.Item("taa54") > "0" Then
                        Call insert_record11("bshow1", data_row1.Item("taa34"), data_row1.Item("taa54"), 0, "اجرة السعي دفعة ثانية", 0, "عقد عقاري", data_row1.Item("taa01"), "04", "", "", "", "")
                    End If
                End If

                If data_row1.Item("taa64") >= strtdate And data_row1.Item("taa64") <= enddate Then
                    If data_row1.Item("taa63") > "0" Then
                        Call insert_record11("bshow1", data_row1.Item("taa64"), data_row1.Item("taa63"), 0, "الدفعة الثالثة", 0, "عقد عقاري", data_row1.Item("taa01"), "01", "", "", "", "")
                    End If
                    If data_row1.Item("taa92") > "0" Then
                        Call insert_record11("bshow1", data_row1.Item("taa64"), data_row1.Item("taa92"), 0, "اشتراك بالماء دفعة ثالثة", 0, "عقد عقاري", data_row1.Item("taa01"), "02", "", "", "", "")
                    End If
                    If data_row1.Item("taa49") > "0" Then
                        Call insert_record11("bshow1", data_row1.Item("taa64"), data_row1.Item("taa49"), 0, "اشتراك بالكهرباء دفعة ثالثة", 0, "عقد عقاري", data_row1.Item("taa01"), "03", "", "", "", "")
                    End If
                    If data_row1.Item("taa48") > "0" Then
                        Call insert_record11("bshow1", data_row1.Item("taa64"), data_row1.Item("taa48"), 0, "اجرة السعي دفعة ثالثة", 0, "عقد عقاري", data_row1.Item("taa01"), "04", "", "", "", "")
                    End If
                End If

                If data_row1.Item("taa76") >= strtdate And data_row1.Item("taa76") <= enddate Then
                    If data_row1.Item("taa75") > "0" Then
                        Call insert_record11("bshow1", data_row1.Item("taa76"), data_row1.Item("taa75"), 0, "الدفعة الرابعة", 0, "عقد عقاري", data_row1.Item("taa01"), "01", "", "", "", "")
                    End If
                    If data_row1.Item("taa86") > "0" Then
                        Call insert_record11("bshow1", data_row1.Item("taa76"), data_row1.Item("taa86"), 0, "اشتراك بالماء دفعة رابعة", 0, "عقد عقاري", data_row1.Item("taa01"), "02", "", "", "", "")
                    End If
                    If data_row1.Item("taa50") > "0" Then
                        Call insert_record11("bshow1", data_row1.Item("taa76"), data_row1.Item("taa50"), 0, "اشتراك بالكهرباء دفعة رابعة", 0, "عقد عقاري", data_row1.Item("taa01"), "03", "", "", "", "")
                    End If
                    If data_row1.Item("taa87") > "0" Then
                        Call insert_record11("bshow1", data_row1.Item("taa76"), data_row1.Item("taa87"), 0, "اجرة السعي دفعة رابعة", 0, "عقد عقاري", data_row1.Item("taa01"), "04", "", "", "", "")
                    End If
                End If

            Next j

            ' Receipts are matched on only ComboBox2, ComboBox4 and ComboBox5 and are dated by
            ' taa15 within the same range.
            strSQL1 = "select * from drarador022 where taa19 = @p1 and taa20 = @p2 and taa11 = @p3 and taa15 >= @p4 and taa15 <= @p5 order by taa01"
            data_adapter1 = New SqlClient.SqlDataAdapter(strSQL1, CSUD)
            data_adapter1.SelectCommand.Parameters.AddWithValue("@p1", ComboBox2.Text)
            data_adapter1.SelectCommand.Parameters.AddWithValue("@p2", ComboBox4.Text)
            data_adapter1.SelectCommand.Parameters.AddWithValue("@p3", ComboBox5.Text)
            data_adapter1.SelectCommand.Parameters.AddWithValue("@p4", strtdate)
            data_adapter1.SelectCommand.Parameters.AddWithValue("@p5", enddate)
            data_set1 = New DataSet
            data_adapter1.Fill(data_set1)
            kk1 = data_set1.Tables(0).Rows.Count - 1
            For j As Integer = 0 To kk1
                data_row1 = data_set1.Tables(0).Rows(j)
                If data_row1.Item("taa04") > "0" Then
                    ' A receipt puts its amount in the credit slot t3 with a debit of 0, its own
                    ' description taa14, and the code '05'.
                    Call insert_record11("bshow1", data_row1.Item("taa15"), 0, data_row1.Item("taa04"), data_row1.Item("taa14"), 0, "سند قبض", data_row1.Item("taa01"), "05", "", "", "", "")
                End If
            Next j

            ' The insert gives no column list, so t1..t12 fill bshow1's columns in table order. On
            ' read-back, bshow1 serves as the date, bshow2 and bshow3 as debit and credit, and
            ' bshow7 as the document number, so the sort runs by date, then number, then code.
            strSQL1 = "select * from bshow1 order by bshow1,bshow7,bshow8"
            data_adapter1 = New SqlClient.SqlDataAdapter(strSQL1, CSUD)
            data_set1 = New DataSet
            data_adapter1.Fill(data_set1)
            kk1 = data_set1.Tables(0).Rows.Count - 1

            Dim aa01, aa02, aa05, aa33 As Decimal

            For j As Integer = 0 To kk1
                data_row1 = data_set1.Tables(0).Rows(j)
                DataGridView2.Rows.Add()

                DataGridView2.Item(0, j).Value = data_row1.Item("bshow1")
                DataGridView2.Item(1, j).Value = Val(data_row1.Item("bshow2"))
                DataGridView2.Item(2, j).Value = Val(data_row1.Item("bshow3"))
                DataGridView2.Item(3, j).Value = data_row1.Item("bshow4")
                ' The running balance is debit minus credit so far; e.g. a 1000 charge, then a 400
                ' receipt show 1000 and then 600.
                aa33 = aa33 + Val(data_row1.Item("bshow2")) - Val(data_row1.Item("bshow3"))
                DataGridView2.Item(4, j).Value = aa33
                DataGridView2.Item(5, j).Value = data_row1.Item("bshow6")
                DataGridView2.Item(6, j).Value = data_row1.Item("bshow7")

                aa01 += Val(data_row1.Item("bshow2"))
                aa02 += Val(data_row1.Item("bshow3"))

            Next j
            Label14.Text = CStr(aa01)
            Label13.Text = CStr(aa02)
            ' The difference goes to one side only. With debits 1000 and credits 400, Label27 gets
            ' 600 and Label16 0, so Label7 shows 1600 and Label8 400. With debits 300 and credits
            ' 500, Label16 gets -200, and Label7 and Label8 both show 300.
            aa05 = aa01 - aa02
            If aa05 > 0 Then
                Label27.Text = CStr(aa05)
                Label16.Text = CStr(0)
            ElseIf aa05 < 0 Then
                Label27.Text = CStr(0)
                Label16.Text = CStr(aa05)
            Else
                Label27.Text = CStr(0)
                Label16.Text = CStr(0)
            End If
            Label7.Text = CStr(Val(Label14.Text) + Val(Label27.Text))
            Label8.Text = CStr(Val(Label13.Text) + Val(Label16.Text))


            ' Colouring and numbering run after all the rows are added, since both walk only the
            ' rows present when they are called.
            Call coloring_rows_DataGridView(DataGridView2)
            Call AutoNumberDataGridRows(DataGridView2)

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4054")
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Inserts one row of twelve text values into the named table over its own connection, one
    ''' connection per row. Numbers passed in arrive converted to text, and Nothing becomes an empty
    ''' string.
    ''' </summary>
    Sub insert_record11(table_name As String,
                    t1 As String, t2 As String, t3 As String, t4 As String,
                    t5 As String, t6 As String, t7 As String, t8 As String, t9 As String, t10 As String, t11 As String, t12 As String)
        oCmd = New SqlClient.SqlCommand
        oCmd.Connection = New SqlClient.SqlConnection(CSUD)
        Dim strSQL = "insert into " & table_name & " values ( @t1,@t2,@t3,@t4,@t5,@t6,@t7,@t8,@t9,@t10,@t11,@t12)"
        Dim odbc_cmd2 As New SqlClient.SqlCommand(strSQL, oCmd.Connection)
        Dim values() As String = {t1, t2, t3, t4, t5, t6, t7, t8, t9, t10, t11, t12}
        For k As Integer = 0 To 11
            odbc_cmd2.Parameters.AddWithValue("@t" & (k + 1), If(values(k), ""))
        Next
        Try
            oCmd.Connection.Open()
            odbc_cmd2.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4009")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Numbers the row headers from 1 and skips the new-row placeholder; the header width is set on
    ''' DataGridView2 whatever grid is passed.
    ''' </summary>
    Sub AutoNumberDataGridRows(ByVal dgv As DataGridView)
        Try
            DataGridView2.RowHeadersWidth = 62

            Dim i As Integer = 1

            For Each r As DataGridViewRow In dgv.Rows
                If Not r.IsNewRow Then
                    r.HeaderCell.Value = i.ToString
                    i += 1
                End If
            Next
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2137")
        End Try
    End Sub

    ''' <summary>
    ''' Alternates row backgrounds, starting with Lavender on row 0, then Ivory, Lavender and so on;
    ''' aa1 records which colour the previous row got.
    ''' </summary>
    Sub coloring_rows_DataGridView(ByVal dgv As DataGridView)
        Try
            Dim j, aa1 As Integer

            For j = 0 To dgv.Rows.Count - 1
                If j = 0 Then
                    dgv.Rows(j).DefaultCellStyle.BackColor = Color.Lavender
                    aa1 = 1
                ElseIf aa1 = 1 Then
                    dgv.Rows(j).DefaultCellStyle.BackColor = Color.Ivory
                    aa1 = 0
                Else
                    dgv.Rows(j).DefaultCellStyle.BackColor = Color.Lavender
                    aa1 = 1
                End If
            Next

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2135")
        End Try
    End Sub

    ''' <summary>
    ''' Replaces the contents of hamzaphp with the picture stored in hamzaph under r_photo. When
    ''' there is no match or more than one, it uses the file wph.jpg from the folder pp1 instead.
    ''' </summary>
    Sub r_print_photo(r_photo As String)
        Try
            Call delet_hamzaphp("hamzaphp")

            strSQL4 = "select * from hamzaph where txt = @p1 "
            data_adapter4 = New SqlClient.SqlDataAdapter(strSQL4, CSUD)
            data_adapter4.SelectCommand.Parameters.AddWithValue("@p1", If(r_photo, ""))
            data_set4 = New DataSet
            data_adapter4.Fill(data_set4)
            Dim rowsCount As Integer = data_set4.Tables(0).Rows.Count - 1
            Dim oldImage As System.Drawing.Image = PictureBox1.Image
            ' rowsCount is Count - 1, so 0 means exactly one row matched.
            If rowsCount = 0 Then
                Dim bb() As Byte = data_set4.Tables(0).Rows(rowsCount).Item("photo")
                ' bb1 stays open because Image.FromStream needs its stream for the life of the
                ' image.
                Dim bb1 As MemoryStream = New MemoryStream(bb)
                PictureBox1.Image = Image.FromStream(bb1)
            Else
                PictureBox1.Image = Image.FromFile(pp1 & "wph.jpg")
            End If
            ' The previous image is disposed only after the new one is in place, and only if it is
            ' a different object.
            If oldImage IsNot Nothing AndAlso oldImage IsNot PictureBox1.Image Then oldImage.Dispose()


            Dim stream As MemoryStream = New MemoryStream()
            ' The picture is re-encoded in its own format, so the stored bytes come from the image
            ' shown rather than straight from the lookup row.
            PictureBox1.Image.Save(stream, PictureBox1.Image.RawFormat)
            Dim image_byte() As Byte = stream.ToArray()
            stream.Close()
            Dim oSqlConnection As SqlClient.SqlConnection = New SqlClient.SqlConnection(CSUD)
            Dim oSqlCommand As SqlClient.SqlCommand = New SqlClient.SqlCommand()
            Dim strSQL As String = "INSERT INTO hamzaphp(Photo)VALUES (@Photo)"
            Dim oPara As Data.SqlClient.SqlParameter = New Data.SqlClient.SqlParameter("@Photo", Data.SqlDbType.Image)
            oPara.Value = image_byte
            oSqlCommand = New Data.SqlClient.SqlCommand(strSQL, oSqlConnection)
            oSqlCommand.Parameters.Add(oPara)
            oSqlConnection.Open()
            Try
                oSqlCommand.ExecuteNonQuery()
            Finally
                oSqlConnection.Close()
            End Try

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - R1062")
        End Try
    End Sub

    ''' <summary>
    ''' Deletes the rows of the named table whose column t1 equals t2. The connection is opened
    ''' before the Try, so a failed Open reaches the caller's handler instead of this message box.
    ''' </summary>
    Sub delet_caltevik(table_name As String, t1 As String, t2 As String)
        oCmd = New SqlClient.SqlCommand
        oCmd.Connection = New SqlClient.SqlConnection(CSUD)
        oCmd.Connection.Open()

        Dim strSQL = "delete from " & table_name & " where " & t1 & " = @t2"
        Dim odbc_cmd2 As New SqlClient.SqlCommand(strSQL, oCmd.Connection)
        odbc_cmd2.Parameters.AddWithValue("@t2", If(t2, ""))
        Try
            odbc_cmd2.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2109")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Empties the named table; as in delet_caltevik, a failed Open is not caught here.
    ''' </summary>
    Sub delet_hamzaphp(table_name As String)
        oCmd = New SqlClient.SqlCommand
        oCmd.Connection = New SqlClient.SqlConnection(CSUD)
        oCmd.Connection.Open()

        Dim strSQL = "delete from " & table_name
        Dim odbc_cmd2 As New SqlClient.SqlCommand(strSQL, oCmd.Connection)
        Try
            odbc_cmd2.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4620")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Counts the filled grid rows from the top. The loop stops at the first row whose first cell
    ''' is empty, or when indexing past the last row throws and the empty Catch ends it. With three
    ''' filled rows cr12 ends at 2; with none it stays -1.
    ''' </summary>
    Sub lap_datagridveiw2()
        Try
            cr12 = -1
            For iCounterGd As Integer = 0 To 1000000000
                If CStr(DataGridView2.Rows(iCounterGd).Cells(0).Value) = "" Then
                    Exit For
                End If
                cr12 += 1
            Next
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Prepares the print: it counts the grid rows, looks up the report header row, stores the
    ''' header picture, then names the report file for Form76.
    ''' </summary>
    Private Sub ToolStripButton4_Click(sender As Object, e As EventArgs) Handles ToolStripButton4.Click
        Try
            Call lap_datagridveiw2()
            Call delet_caltevik_n("caltevik", "hamza40", tarkhname)
            Dim mm1 As String
            If bas63 <> "" Then
                mm1 = CDbl(bas63)
            End If
            Dim pppp1 As String
            pppp1 = "كشف حساب شقة"
            ' The header lookup matches the report title and the current user_name; a row is taken
            ' only when exactly one matches (kk3 = 0).
            query3 = "select * from hamzatt where hamza1 = @p1 and hamza15 = @p2"
            data_adapter3 = New SqlClient.SqlDataAdapter(query3, CSUD)
            data_adapter3.SelectCommand.Parameters.AddWithValue("@p1", pppp1)
            data_adapter3.SelectCommand.Parameters.AddWithValue("@p2", If(user_name, ""))
            data_set3 = New DataSet
            data_adapter3.Fill(data_set3)
            kk3 = data_set3.Tables(0).Rows.Count - 1
            For iCounterGd As Integer = 0 To cr12
                Dim mm01 As Integer = iCounterGd + 1
                If kk3 = 0 Then
                    data_row3 = data_set3.Tables(0).Rows(kk3)
                End If
            Next

            ' The report title doubles as the picture key, so the picture staged in hamzaphp is
            ' the one saved under this title.
            Call r_print_photo(pppp1)

            ' lode_rep is set before Form76 is created and shown, so it already holds the report
            ' file name when that form loads.
            lode_rep = "Report1.rdlc"
            Dim ff63 As New Form76
            ff63.Text = "معاينة كشف حساب شقة"
            ff63.Show()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4630")
        End Try
    End Sub
End Class
