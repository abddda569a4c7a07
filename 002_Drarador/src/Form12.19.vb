' Fills the price and stock details for one item account into context-menu captions on DataGrid1
' and into ListBox10. The account code is turned into a table name by three passes through
' Modify_table and then checked by ExistingObjectName, and the rows of that table give the average
' cost, quantity balance and profit totals. The last row for the account in treetable1 gives the
' pricing mode and price columns, and the form-level values use_kind, lin, netprofit and discou
' decide or receive the rest. ListBox10 gets the same numbers as the captions, in caption order:
' prices first, then the six stock figures.
Imports System.Data.SqlClient
Imports System.Drawing.Printing
Imports System.Drawing.Font
Imports System.Drawing.FontFamily
Imports System.Security.Cryptography

Partial Public Class Form12
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs top to bottom: it blanks the captions, adds up netprofit, reads the average cost, fills
    ''' the price captions from treetable1, then reads the ledger table again for totals. Most
    ''' failures end the call early, and whatever was filled by then stays on screen.
    ''' </summary>
    Public Sub new_matprice(ByVal acount As String, ByVal number As Integer)

        Try

            xds4 = New DataSet()
            xds3 = New DataSet()
            Dim row1 As DataRow
            Dim zz As Integer
            Dim st As Integer
            ' The current cell's row is used much later to work out the profit of the selected
            ' line. The column index is not used below.
            Dim cln As Integer = DataGrid1.CurrentCell.ColumnNumber
            Dim rown As Integer = DataGrid1.CurrentCell.RowNumber
            Dim pric As Integer
            Dim mm As Decimal
            Dim max As Integer
            Dim qua As Decimal

            Dim profit As Decimal
            ' An empty account ends the call before any caption or list is touched, so the
            ' previous item's captions stay visible.
            If acount = "" Then Exit Sub

            ' Blanking every caption first means that an early exit further down leaves empty
            ' captions rather than values from the previous item.
            MenuItem8.Text = " "
            MenuItem9.Text = " "
            MenuItem10.Text = " "
            MenuItem11.Text = " "
            MenuItem12.Text = " "
            MenuItem13.Text = " "
            MenuItem22.Text = " "
            MenuItem23.Text = " "
            MenuItem24.Text = " "
            MenuItem26.Text = " "
            MenuItem27.Text = " "
            MenuItem28.Text = " "
            MenuItem29.Text = " "
            MenuItem30.Text = " "
            MenuItem31.Text = " "

            ' A WinForms MenuItem whose Text is "-" is drawn as a separator line, so these six
            ' items act as dividers.
            MenuItem14.Text = "-"
            MenuItem25.Text = "-"
            MenuItem21.Text = "-"

            MenuItem32.Text = "-"
            MenuItem33.Text = "-"
            MenuItem34.Text = "-"


            MenuItem15.Text = " "
            MenuItem16.Text = " "
            MenuItem17.Text = " "
            MenuItem18.Text = " "
            MenuItem19.Text = " "
            MenuItem36.Text = " "


            ' A negative lin means there are no grid rows to add up, so netprofit is set to 0 and
            ' the loop is skipped.
            max = lin
            If max < 0 Then
                netprofit = 0
                GoTo kk
            End If


            ' For each row index 0 to lin, the value in column 0 of that row and the index itself
            ' are passed to bill_profit, and the result is added to netprofit.
            For i = 0 To lin
                netprofit = netprofit + bill_profit(DataGrid1.Item(i, 0), i)
            Next

kk:

            qua = 0
            ListBox10.Items.Clear()
            Dim sqlstr As String
            Dim com As String

            Try

                ' Each call takes the previous call's output, so the table name is the account
                ' code after three passes through Modify_table.
                com = Modify_table(acount)
                com = Modify_table(com)
                com = Modify_table(com)

                ' ExistingObjectName returns the name unchanged only when OBJECT_ID finds it.
                ' Otherwise it throws, so the name reaches this concatenated query only if it is
                ' an existing object.
                sqlstr = "select * from " & ExistingObjectName(com)
                conn = New SqlConnection(CSUD)
                Dim da3 As SqlDataAdapter = New SqlDataAdapter(sqlstr, CSUD)
                xds3 = New DataSet()
                da3.Fill(xds3)

            Catch ex1 As Exception

                ' A missing table or a failed query ends the call with no message, leaving the
                ' captions blank as set above.
                Exit Sub

            End Try

            ' The last row of the ledger table supplies the average cost mm. An empty table gives
            ' mm = 0, which makes every marked-up price in the pricing = 1 branch come out as 0.
            zz = xds3.Tables(0).Rows.Count - 1


            If zz < 0 Then
                mm = 0
            Else
                mm = xds3.Tables(0).Rows(zz).Item("mmed")
            End If


            Dim sqlst As String
            ' The account code is bound as a parameter here, so it reaches the query as a value
            ' and is not spliced into the SQL text.
            sqlst = "select * from treetable1 where mcom = @mcom"
            conn = New SqlConnection(CSUD)
            Dim da2 As SqlDataAdapter = New SqlDataAdapter(sqlst, CSUD)
            da2.SelectCommand.Parameters.AddWithValue("@mcom", acount)
            xds4 = New DataSet()
            da2.Fill(xds4)

            ' If several treetable1 rows share the same mcom, only the last one read is used. With
            ' no rows the call ends and the stock captions stay blank.
            st = xds4.Tables(0).Rows.Count - 1

            If st < 0 Then Exit Sub
            row1 = xds4.Tables(0).Rows(st)

            ' discou is not declared in this method, so the value read here is kept outside this
            ' call. pric selects how the price captions are built below.
            pric = row1("pricing")
            discou = row1("discount")


            ' Only pricing values 0 and 1 fill price captions. Any other value skips straight to
            ' the stock figures.
            If pric = 0 Then

                ' use_kind picks both the context menu attached to the grid and which price
                ' columns are read. use_kind 0 uses the six pro1 to pro6 columns, shown in reverse
                ' order from pro6 down to pro1.
                If use_kind = 0 Then

                    DataGrid1.ContextMenu = ContextMenu1

                    MenuItem8.Text = "مستهلك              " & row1.Item("pro6")
                    MenuItem9.Text = "مفرق                   " & row1.Item("pro5")
                    MenuItem10.Text = "تصدير                   " & row1.Item("pro4")
                    MenuItem11.Text = "موزع                    " & row1.Item("pro3")
                    MenuItem12.Text = "1/2جملة              " & row1.Item("pro2")
                    MenuItem13.Text = "جملة                   " & row1.Item("pro1")

                    ListBox10.Items.Add(row1.Item("pro6"))
                    ListBox10.Items.Add(row1.Item("pro5"))
                    ListBox10.Items.Add(row1.Item("pro4"))
                    ListBox10.Items.Add(row1.Item("pro3"))
                    ListBox10.Items.Add(row1.Item("pro2"))
                    ListBox10.Items.Add(row1.Item("pro1"))

                ElseIf use_kind = 1 Then

                    ' With use_kind 1, number picks one of six column triples, conkN, grokN and
                    ' sailkN, where N equals number. A number outside 1 to 6 attaches the menu but
                    ' adds no price captions or list entries.
                    DataGrid1.ContextMenu = ContextMenu2

                    If number = 1 Then
                        MenuItem22.Text = "مستهلك              " & row1.Item("conk1")
                        MenuItem23.Text = "جملة                   " & row1.Item("grok1")
                        MenuItem24.Text = "موزع                    " & row1.Item("sailk1")

                        ListBox10.Items.Add(row1.Item("conk1"))
                        ListBox10.Items.Add(row1.Item("grok1"))
                        ListBox10.Items.Add(row1.Item("sailk1"))

                    ElseIf number = 2 Then

                        MenuItem22.Text = "مستهلك              " & row1.Item("conk2")
                        MenuItem23.Text = "جملة                   " & row1.Item("grok2")
                        MenuItem24.Text = "موزع                    " & row1.Item("sailk2")

                        ListBox10.Items.Add(row1.Item("conk2"))
                        ListBox10.Items.Add(row1.Item("grok2"))
                        ListBox10.Items.Add(row1.Item("sailk2"))


                    ElseIf number = 3 Then

                        MenuItem22.Text = "مستهلك              " & row1.Item("conk3")
                        MenuItem23.Text = "جملة                   " & row1.Item("grok3")
                        MenuItem24.Text = "موزع                    " & row1.Item("sailk3")

                        ListBox10.Items.Add(row1.Item("conk3"))
                        ListBox10.Items.Add(row1.Item("grok3"))
                        ListBox10.Items.Add(row1.Item("sailk3"))

                    ElseIf number = 4 Then

                        MenuItem22.Text = "مستهلك              " & row1.Item("conk4")
                        MenuItem23.Text = "جملة                   " & row1.Item("grok4")
                        MenuItem24.Text = "موزع                    " & row1.Item("sailk4")

                        ListBox10.Items.Add(row1.Item("conk4"))
                        ListBox10.Items.Add(row1.Item("grok4"))
                        ListBox10.Items.Add(row1.Item("sailk4"))

                    ElseIf number = 5 Then

                        MenuItem22.Text = "مستهلك              " & row1.Item("conk5")
                        MenuItem23.Text = "جملة                   " & row1.Item("grok5")
                        MenuItem24.Text = "موزع                    " & row1.Item("sailk5")

                        ListBox10.Items.Add(row1.Item("conk5"))
                        ListBox10.Items.Add(row1.Item("grok5"))
                        ListBox10.Items.Add(row1.Item("sailk5"))

                    ElseIf number = 6 Then

                        MenuItem22.Text = "مستهلك              " & row1.Item("conk6")
                        MenuItem23.Text = "جملة                   " & row1.Item("grok6")
                        MenuItem24.Text = "موزع                    " & row1.Item("sailk6")

                        ListBox10.Items.Add(row1.Item("conk6"))
                        ListBox10.Items.Add(row1.Item("grok6"))
                        ListBox10.Items.Add(row1.Item("sailk6"))

                    End If


                End If

            ElseIf pric = 1 Then

                If use_kind = 0 Then

                    DataGrid1.ContextMenu = ContextMenu1

                    ' In this mode each pro column is a percentage markup on the average cost:
                    ' price = pro * mm / 100 + mm. For example, pro6 = 20 and mm = 50 gives 20 *
                    ' 50 / 100 + 50 = 60.
                    MenuItem8.Text = "مستهلك              " & (((row1.Item("pro6") * mm) / 100) + mm)
                    MenuItem9.Text = "مفرق                   " & (((row1.Item("pro5") * mm) / 100) + mm)
                    MenuItem10.Text = "تصدير                   " & (((row1.Item("pro4") * mm) / 100) + mm)
                    MenuItem11.Text = "موزع                    " & (((row1.Item("pro3") * mm) / 100) + mm)
                    MenuItem12.Text = "1/2جملة              " & (((row1.Item("pro2") * mm) / 100) + mm)
                    MenuItem13.Text = "جملة                   " & (((row1.Item("pro1") * mm) / 100) + mm)

                    ListBox10.Items.Add((((row1.Item("pro6") * mm) / 100) + mm))
                    ListBox10.Items.Add((((row1.Item("pro5") * mm) / 100) + mm))
                    ListBox10.Items.Add((((row1.Item("pro4") * mm) / 100) + mm))
                    ListBox10.Items.Add((((row1.Item("pro3") * mm) / 100) + mm))
                    ListBox10.Items.Add((((row1.Item("pro2") * mm) / 100) + mm))
                    ListBox10.Items.Add((((row1.Item("pro1") * mm) / 100) + mm))

                ElseIf use_kind = 1 Then
                    ' Unlike the use_kind 0 case just above, these captions show the raw conkN,
                    ' grokN and sailkN values with no markup, exactly as in the pricing = 0
                    ' branch.
                    DataGrid1.ContextMenu = ContextMenu2
                    If number = 1 Then
                        MenuItem22.Text = "مستهلك              " & row1.Item("conk1")
                        MenuItem23.Text = "جملة                   " & row1.Item("grok1")
                        MenuItem24.Text = "موزع                    " & row1.Item("sailk1")

                        ListBox10.Items.Add(row1.Item("conk1"))
                        ListBox10.Items.Add(row1.Item("grok1"))
                        ListBox10.Items.Add(row1.Item("sailk1"))


                    ElseIf number = 2 Then

                        MenuItem22.Text = "مستهلك              " & row1.Item("conk2")
                        MenuItem23.Text = "جملة                   " & row1.Item("grok2")
                        MenuItem24.Text = "موزع                    " & row1.Item("sailk2")

                        ListBox10.Items.Add(row1.Item("conk2"))
                        ListBox10.Items.Add(row1.Item("grok2"))
                        ListBox10.Items.Add(row1.Item("sailk2"))

                    ElseIf number = 3 Then

                        MenuItem22.Text = "مستهلك              " & row1.Item("conk3")
                        MenuItem23.Text = "جملة                   " & row1.Item("grok3")
                        MenuItem24.Text = "موزع                    " & row1.Item("sailk3")

                        ListBox10.Items.Add(row1.Item("conk3"))
                        ListBox10.Items.Add(row1.Item("grok3"))
                        ListBox10.Items.Add(row1.Item("sailk3"))

                    ElseIf number = 4 Then

                        MenuItem22.Text = "مستهلك              " & row1.Item("conk4")
                        MenuItem23.Text = "جملة                   " & row1.Item("grok4")
                        MenuItem24.Text = "موزع                    " & row1.Item("sailk4")

                        ListBox10.Items.Add(row1.Item("conk4"))
                        ListBox10.Items.Add(row1.Item("grok4"))
                        ListBox10.Items.Add(row1.Item("sailk4"))

                    ElseIf number = 5 Then

                        MenuItem22.Text = "مستهلك              " & row1.Item("conk5")
                        MenuItem23.Text = "جملة                   " & row1.Item("grok5")
                        MenuItem24.Text = "موزع                    " & row1.Item("sailk5")

                        ListBox10.Items.Add(row1.Item("conk5"))
                        ListBox10.Items.Add(row1.Item("grok5"))
                        ListBox10.Items.Add(row1.Item("sailk5"))

                    ElseIf number = 6 Then

                        MenuItem22.Text = "مستهلك              " & row1.Item("conk6")
                        MenuItem23.Text = "جملة                   " & row1.Item("grok6")
                        MenuItem24.Text = "موزع                    " & row1.Item("sailk6")

                        ListBox10.Items.Add(row1.Item("conk6"))
                        ListBox10.Items.Add(row1.Item("grok6"))
                        ListBox10.Items.Add(row1.Item("sailk6"))
                    End If
                End If

            End If

            ' The ledger table is resolved and read again the same way as above, and xds3 is
            ' replaced with the fresh result.
            com = Modify_table(acount)
            com = Modify_table(com)
            com = Modify_table(com)

            sqlstr = "select * from " & ExistingObjectName(com)
            conn = New SqlConnection(CSUD)
            Dim da31 As SqlDataAdapter = New SqlDataAdapter(sqlstr, CSUD)
            xds3 = New DataSet()
            da31.Fill(xds3)

            ' An empty ledger table sets every stock caption to zero and adds six "0" entries,
            ' keeping ListBox10 at the same length as the filled case.
            zz = xds3.Tables(0).Rows.Count - 1

            If zz < 0 Then
                MenuItem15.Text = "رصيد الكمية         0"
                MenuItem16.Text = "سعر آخر بيع         0"
                MenuItem17.Text = "السعر الوسطي   0"
                MenuItem18.Text = "سعر آخر شراء     0"
                MenuItem19.Text = "ربح المادة               0"
                MenuItem36.Text = "اجمالي ربح المادة  0"
                MenuItem26.Text = "رصيد الكمية         0"
                MenuItem27.Text = "سعر آخر بيع         0"
                MenuItem28.Text = "السعر الوسطي   0"
                MenuItem29.Text = "سعر آخر شراء     0"
                MenuItem30.Text = "الربح                    0"
                MenuItem31.Text = "اجمالي الربح       0"

                ListBox10.Items.Add("0")
                ListBox10.Items.Add("0")
                ListBox10.Items.Add("0")
                ListBox10.Items.Add("0")
                ListBox10.Items.Add("0")
                ListBox10.Items.Add("0")

                Exit Sub
            End If

            ' Every row adds to the running totals. profit is the sum of gprof, and qua is the sum
            ' of a_in minus a_out. For example, rows with in 10/out 0 and in 0/out 15 give qua =
            ' -5.
            For i = 0 To zz


                row1 = xds3.Tables(0).Rows(i)

                profit = profit + Val(row1.Item("gprof"))
                qua = qua + Val(row1.Item("a_in")) - Val(row1.Item("a_out"))

            Next

            ' The last row stands for the current state: its mmed, lpay and lsel fill the
            ' average-cost, last-sale and last-purchase captions.
            row1 = xds3.Tables(0).Rows(zz)

            Dim bprof As Decimal

            Try

                ' The selected line's profit is (price - mmed) * the value in column 1. The price
                ' comes from column 3 for use_kind 0 and column 4 for use_kind 1. For example,
                ' price 12, mmed 10 and a column-1 value of 5 give 10. Any other use_kind leaves
                ' bprof at 0.
                If use_kind = 0 Then
                    bprof = (DataGrid1.Item(rown, 3) - row1.Item("mmed")) * DataGrid1.Item(rown, 1)
                ElseIf use_kind = 1 Then
                    bprof = (DataGrid1.Item(rown, 4) - row1.Item("mmed")) * DataGrid1.Item(rown, 1)
                End If


            Catch ex As Exception

                ' A failure here, such as a non-numeric cell, ends the call with no message. The
                ' price captions stay filled, but the stock captions stay blank.
                Exit Sub

            End Try

            ' The caption shows the absolute balance, while ListBox10 below receives the signed
            ' qua, so -5 appears as 5 in the menu and -5 in the list.
            MenuItem15.Text = "رصيد الكمية         " & Math.Abs(qua)
            MenuItem16.Text = ("سعر آخر بيع         " & row1.Item("lpay"))
            MenuItem17.Text = "السعر الوسطي   " & row1.Item("mmed")
            MenuItem18.Text = "سعر آخر شراء     " & row1.Item("lsel")

            MenuItem19.Text = "ربح المادة               " & bprof

            MenuItem36.Text = "اجمالي ربح المادة  " & profit

            ' The six stock entries follow the price entries in the same order as the captions
            ' above them.
            ListBox10.Items.Add(qua)
            ListBox10.Items.Add(row1.Item("lpay"))
            ListBox10.Items.Add(row1.Item("mmed"))
            ListBox10.Items.Add(row1.Item("lsel"))
            ListBox10.Items.Add(bprof)
            ListBox10.Items.Add(profit)

            ' The same figures are written to a second set of items, so either attached context
            ' menu shows them.
            MenuItem26.Text = "رصيد الكمية         " & Math.Abs(qua)
            MenuItem27.Text = ("سعر آخر بيع         " & row1.Item("lpay"))
            MenuItem28.Text = "السعر الوسطي   " & row1.Item("mmed")
            MenuItem29.Text = "سعر آخر شراء     " & row1.Item("lsel")

            MenuItem30.Text = "الربح                    " & bprof

            MenuItem31.Text = "اجمالي الربح       " & profit


        Catch ex As Exception

            ' Any failure not caught by the inner handlers, such as a missing column or an invalid
            ' cast, is reported in a message box with the exception text.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A5011")

        End Try


    End Sub

    ''' <summary>
    ''' Opens its own connection on each call. It returns the name unchanged when SQL Server's
    ''' OBJECT_ID resolves it, and throws ArgumentException otherwise.
    ''' </summary>
    Private Function ExistingObjectName(ByVal name As String) As String
        Using cn As New SqlConnection(CSUD)
            ' OBJECT_ID returns NULL for a name that matches no object. ExecuteScalar hands that
            ' back as DBNull, which the check below treats the same as Nothing.
            Using cmd As New SqlCommand("select OBJECT_ID(@name)", cn)
                cmd.Parameters.AddWithValue("@name", name)
                cn.Open()
                Dim id As Object = cmd.ExecuteScalar()
                If id Is Nothing OrElse IsDBNull(id) Then
                    Throw New ArgumentException("Invalid object name '" & name & "'.")
                End If
            End Using
        End Using
        ' The returned string is the caller's input itself, not the name as stored in the
        ' database.
        Return name
    End Function

End Class
