' Navigates the bills stored in table billx: Label66 steps to the previous bill, Label67 jumps to
' first_num, and leaving Label132 loads whatever number it holds. Each of these three handlers
' calls get_allnumbers, sets which of the four navigation labels (Label64 to Label67) are enabled
' from first_num and last_num, and reads the header row for a number with a parameterized
' SqlDataAdapter on CSUD. Rows whose rnumber is above urank get a blanked header and grids filled
' for 0; other rows load their header fields and radio state, and the grids are filled for the
' bill's number. Once the grids are filled, the smallest DataGrid5/DataGrid4 ratio goes to
' Label36, and a chain of total labels is rebuilt from Label9, Label12 and Label101. The remaining
' handlers hide the pop-up list boxes when other controls are clicked, and route Button10 to the
' Label100 handlers.
Imports System.Data.SqlClient
Partial Public Class Form56
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Moves to the previous bill. It lowers the number in Label132 to the next lower stored
    ''' bill, loads that bill's header, refills the four detail grids and recomputes the ratio
    ''' and totals.
    ''' </summary>
    Private Sub Label66_Click(sender As Object, e As EventArgs) Handles Label66.Click
        ' Any exception in the body, such as a non-numeric Label132, a missing row or a zero
        ' divisor in the ratio loop, ends in the message box with code A1546. Controls already
        ' changed before the exception keep their new values.
        Try
            get_allnumbers()
            ' An empty TextBox5 becomes 0 here; both branches below overwrite it later.
            If TextBox5.Text = "" Then TextBox5.Text = 0
            ' re and ri are copied into Label101 and Label12 before the totals at the end read
            ' them.
            Label101.Text = re
            Label12.Text = ri

            Dim i, i2, n, npass As Integer
            Dim som As Decimal
            Dim avg, yawmea, facom, facom1 As Decimal
            ' With Label132 showing "7", rnn becomes "6" by implicit conversion. This first value
            ' only drives the early check against first_num; rnn is set again once a bill is
            ' found.
            Dim rnn As String = Label132.Text - 1

            ' All four navigation labels are enabled first. They are then disabled together when
            ' there is only one number (last_num = first_num), because no move is possible.
            Label64.Enabled = True
            Label65.Enabled = True
            Label66.Enabled = True
            Label67.Enabled = True
            If (last_num = first_num) Then
                Label64.Enabled = False
                Label65.Enabled = False
                Label66.Enabled = False
                Label67.Enabled = False
            Else
                Label64.Enabled = True
                Label65.Enabled = True
                Label66.Enabled = True
                Label67.Enabled = True
            End If
            ' If the step lands on first_num, there is nothing below it, so Previous (Label66) and
            ' First (Label67) are disabled.
            If rnn = first_num Then
                Label66.Enabled = False
                Label67.Enabled = False
            Else
            End If
            Dim ds As DataSet
            ds = New DataSet
            Dim row As DataRow
            ' Numbers with no bill are skipped down to first_num; Label132 moves only once a bill
            ' is read.
            i = Val(Label132.Text) - 1
            Dim Str As String = "select * from billx where rnumber = @rnumber"
            Dim Adapt As New SqlDataAdapter(Str, CSUD)
            ' The parameter value comes from Modify_num(i), not from i itself. The loop below
            ' reuses this adapter and changes only the parameter value.
            Adapt.SelectCommand.Parameters.AddWithValue("@rnumber", Modify_num(i))
            ds = New DataSet
            Adapt.Fill(ds)
            ' If several rows match, the last one wins.
            i2 = ds.Tables(0).Rows.Count - 1
            ' Example: Label132 = 10, first_num = 5, no bills for 9 and 8. The loop tries 9 and 8
            ' (each gives i2 = -1), then 7 returns a row (i2 = 0), so the loop stops at 7. If
            ' nothing is found down to first_num, i2 stays -1, the next line throws, and the Catch
            ' runs with Label132 unchanged.
            Do While i2 < 0 And i > first_num
                i = i - 1
                Adapt.SelectCommand.Parameters("@rnumber").Value = Modify_num(i)
                ds = New DataSet
                Adapt.Fill(ds)
                i2 = ds.Tables(0).Rows.Count - 1
            Loop
            row = ds.Tables(0).Rows(i2)
            ' Label132 and rnn are synced to the number actually found, so the first_num check and
            ' the fill_in calls below use the skipped-to number, not the plain value minus 1.
            Label132.Text = i
            rnn = i
            If rnn = first_num Then
                Label66.Enabled = False
                Label67.Enabled = False
            End If

            ' Rows above urank get blank fields and grids filled for number 0. The load in the
            ' Else branch runs only for the other rows.
            If row.Item("rnumber") > urank Then

                ' Only the name and date are shown for these rows. The other header fields are
                ' cleared and the three action labels Label60, Label63 and Label62 are disabled.
                TextBox5.Text = ""
                Label48.Text = row.Item("rname")
                TextBox6.Text = ""
                Label56.Text = ""
                TextBox7.Text = ""
                DateTimePicker1.Text = row.Item("dedate")
                Label60.Enabled = False
                Label63.Enabled = False
                Label62.Enabled = False

                fill_in("smat", 0)
                fill_in("sbon", 0)
                fill_in("ranom", 0)
                fill_in("spromat", 0)


                ' For each grid row 0..lin1, column 1 of DataGrid5 is divided by column 1 of
                ' DataGrid4 and the smallest result is kept. Example: ratios 4, 2.5 and 3 give
                ' yawmea = 2.5. The n = 0 case seeds the minimum so the starting 0 of yawmea never
                ' wins. A zero in DataGrid4 raises a Decimal division exception and ends in the
                ' Catch.
                For n = 0 To lin1
                    facom = (DataGrid5.Item(n, 1) / DataGrid4.Item(n, 1))
                    If n = 0 Then
                        yawmea = facom
                    Else

                    End If
                    If (facom < yawmea) Then
                        yawmea = facom
                    Else
                    End If
                Next
                ' These three loops add up column 0 of DataGrid2, column 4 of DataGrid3 and column
                ' 0 of DataGrid6 over rows 0 to lin2, lin3 and lin4 inclusive.
                For n = 0 To lin2
                    som += DataGrid2.Item(n, 0)
                Next
                For n = 0 To lin3
                    avg += DataGrid3.Item(n, 4)
                Next
                For n = 0 To lin4
                    facom1 += DataGrid6.Item(n, 0)
                Next
                Label36.Text = yawmea
                TextBox4.Text = 0
                ' Val gives 0 for text that is not numeric instead of throwing. Example: Label12 =
                ' "30" and Label101 = "12.5" give Label20 = 42.5.
                Label20.Text = Val(Label12.Text) + Val(Label101.Text)
                ' Label9 passes through Label44 into Label117. Label114 is the sum of Label117,
                ' Label116 and Label115; for example 100 + 30 + 12.5 = 142.5, which is then copied
                ' to Label109 and Label56.
                Label44.Text = Label9.Text
                Label117.Text = Label44.Text
                Label116.Text = Label12.Text
                Label115.Text = Label101.Text
                Label114.Text = Val(Label117.Text) + Val(Label116.Text) + Val(Label115.Text)
                Label109.Text = Label114.Text
                Label56.Text = Label114.Text
            Else

            ' These values are loaded only for rows within urank.
            TextBox5.Text = row.Item("rd")
            ' Each column is assigned straight to a Text property, so a null column fails the
            ' conversion and goes to the Catch.
            Label48.Text = row.Item("rname")
            TextBox6.Text = row.Item("declaration")
            Label56.Text = row.Item("rsum")
            TextBox7.Text = row.Item("ramo")
            DateTimePicker1.Text = row.Item("dedate")
            ' car is not declared in this method, so it keeps this bill's carde value after the
            ' handler returns.
            car = row.Item("carde")

            ' rmade 1 checks RadioButton1 and enables only Label62. rmade 2 checks RadioButton2
            ' and enables Label60 and Label62. Both radios are locked in either case. Any other
            ' value leaves the radios and labels as the previous bill set them.
            If row.Item("rmade") = 1 Then
                RadioButton1.Checked = True
                RadioButton2.Checked = False
                RadioButton1.Enabled = False
                RadioButton2.Enabled = False

                Label60.Enabled = False
                Label63.Enabled = False
                Label62.Enabled = True

            ElseIf row.Item("rmade") = 2 Then
                RadioButton1.Checked = False
                RadioButton2.Checked = True
                RadioButton1.Enabled = False
                RadioButton2.Enabled = False

                Label60.Enabled = True
                Label63.Enabled = False
                Label62.Enabled = True

            Else
            End If

            ' The grids are filled for the target number.
            fill_in("smat", rnn)
            ' The grids are filled before the loops below run, so the ratio and sums read the data
            ' for this bill and not the previously shown one.
            fill_in("sbon", rnn)
            fill_in("ranom", rnn)
            fill_in("spromat", rnn)


            For n = 0 To lin1
                ' This is the same minimum-ratio scan as in the urank branch, now over the grids
                ' filled for rnn.
                facom = (DataGrid5.Item(n, 1) / DataGrid4.Item(n, 1))
                If n = 0 Then
                    yawmea = facom
                Else

                End If
                If (facom < yawmea) Then
                    yawmea = facom
                Else
                End If
            Next
            For n = 0 To lin2
                som += DataGrid2.Item(n, 0)
            Next
            For n = 0 To lin3
                avg += DataGrid3.Item(n, 4)
            Next
            For n = 0 To lin4
                facom1 += DataGrid6.Item(n, 0)
            Next
            Label36.Text = yawmea
            TextBox4.Text = 0
            Label20.Text = Val(Label12.Text) + Val(Label101.Text)
            Label44.Text = Label9.Text
            Label117.Text = Label44.Text
            Label116.Text = Label12.Text
            Label115.Text = Label101.Text
            Label114.Text = Val(Label117.Text) + Val(Label116.Text) + Val(Label115.Text)
            Label109.Text = Label114.Text
            ' The rsum value loaded into Label56 above is replaced here by the computed total in
            ' Label114.
            Label56.Text = Label114.Text
            End If

        Catch ex As Exception
            ' Previous and First share message code A1546.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1546")
        End Try
    End Sub

    ''' <summary>
    ''' Jumps to the first bill. It sets Label132 to first_num, loads that header, refills the
    ''' grids for first_num and recomputes the ratio and totals.
    ''' </summary>
    Private Sub Label67_Click(sender As Object, e As EventArgs) Handles Label67.Click
        ' Any exception ends in the message box with code A1546. Label132 may already show
        ' first_num by then.
        Try
            get_allnumbers()

            ' The target is always first_num, so First and Previous are disabled at once. Next and
            ' Last are enabled only when more than one number exists.
            Label67.Enabled = False
            Label66.Enabled = False
            If (last_num = first_num) Then
                Label66.Enabled = False
                Label67.Enabled = False
            Else
                Label65.Enabled = True
                Label64.Enabled = True
            End If
            Dim ds As DataSet
            ds = New DataSet
            Dim row As DataRow
            ' The header is read for first_num, the same number the grids below are filled for.
            Label132.Text = first_num
            ' idf is read back from Label132 through Val, so the query uses the same first_num
            ' just written there.
            Dim idf As Integer = Val(Label132.Text)
            Dim Str As String = "select * from billx where rnumber = @rnumber"
            Dim Adapt As New SqlDataAdapter(Str, CSUD)
            Adapt.SelectCommand.Parameters.AddWithValue("@rnumber", Modify_num(idf))
            ds = New DataSet
            Adapt.Fill(ds)
            ' Unlike Previous, there is no search loop. If first_num has no billx row, i is -1,
            ' Rows(-1) throws and the Catch runs.
            Dim i As Integer = ds.Tables(0).Rows.Count - 1
            row = ds.Tables(0).Rows(i)

            ' Rows above urank follow the blank-header path; the rest load their stored fields.
            If row.Item("rnumber") > urank Then

                TextBox5.Text = ""
                Label48.Text = row.Item("rname")
                TextBox6.Text = ""
                Label56.Text = ""
                TextBox7.Text = ""
                DateTimePicker1.Text = row.Item("dedate")
                Label60.Enabled = False
                Label63.Enabled = False
                Label62.Enabled = False

                fill_in("smat", 0)
                fill_in("sbon", 0)
                fill_in("ranom", 0)
                fill_in("spromat", 0)

                ' These locals are scoped to this If block; the Else branch declares its own
                ' copies under other names (facom2, yawmea1 and so on).
                Dim facom As Decimal
                Dim yawmea As Decimal
                Dim som As Decimal
                Dim avg As Decimal
                Dim facom1 As Decimal
                For n = 0 To lin1
                    facom = (DataGrid5.Item(n, 1) / DataGrid4.Item(n, 1))
                    If n = 0 Then
                        yawmea = facom
                    Else

                    End If
                    If (facom < yawmea) Then
                        yawmea = facom
                    Else
                    End If
                Next
                For n = 0 To lin2
                    som += DataGrid2.Item(n, 0)
                Next
                For n = 0 To lin3
                    avg += DataGrid3.Item(n, 4)
                Next
                For n = 0 To lin4
                    facom1 += DataGrid6.Item(n, 0)
                Next
                Label36.Text = yawmea
                TextBox4.Text = 0
                Label20.Text = Val(Label12.Text) + Val(Label101.Text)
                Label44.Text = Label9.Text
                Label117.Text = Label44.Text
                Label116.Text = Label12.Text
                Label115.Text = Label101.Text
                Label114.Text = Val(Label117.Text) + Val(Label116.Text) + Val(Label115.Text)
                Label109.Text = Label114.Text
                Label56.Text = Label114.Text
            Else

            TextBox5.Text = row.Item("rd")
            Label48.Text = row.Item("rname")
            TextBox6.Text = row.Item("declaration")
            Label56.Text = row.Item("rsum")
            TextBox7.Text = row.Item("ramo")
            DateTimePicker1.Text = row.Item("dedate")
            car = row.Item("carde")

            If row.Item("rmade") = 1 Then
                RadioButton1.Checked = True
                RadioButton2.Checked = False
                RadioButton1.Enabled = False
                RadioButton2.Enabled = False

                Label60.Enabled = False
                Label63.Enabled = False
                Label62.Enabled = True

            ElseIf row.Item("rmade") = 2 Then
                RadioButton1.Checked = False
                RadioButton2.Checked = True
                RadioButton1.Enabled = False
                RadioButton2.Enabled = False

                Label60.Enabled = True
                Label63.Enabled = False
                Label62.Enabled = True

            Else
            End If
            ' The grids are filled for first_num.
            fill_in("smat", first_num)
            fill_in("sbon", first_num)
            fill_in("ranom", first_num)
            fill_in("spromat", first_num)

            Dim facom2 As Decimal
            Dim yawmea1 As Decimal
            Dim som1 As Decimal
            Dim avg1 As Decimal
            Dim facom11 As Decimal
            For n = 0 To lin1
                ' This is the minimum DataGrid5/DataGrid4 ratio over rows 0..lin1, taken after the
                ' grids are filled for first_num.
                facom2 = (DataGrid5.Item(n, 1) / DataGrid4.Item(n, 1))
                If n = 0 Then
                    yawmea1 = facom2
                Else

                End If
                If (facom2 < yawmea1) Then
                    yawmea1 = facom2
                Else

                End If
            Next
            For n = 0 To lin2
                som1 += DataGrid2.Item(n, 0)
            Next
            For n = 0 To lin3
                avg1 += DataGrid3.Item(n, 4)
            Next
            For n = 0 To lin4
                facom11 += DataGrid6.Item(n, 0)
            Next
            Label36.Text = yawmea1
            TextBox4.Text = 0
            ' The totals chain is the same as in the other navigation handlers: Label20 = Label12
            ' + Label101, and Label114 = Label117 + Label116 + Label115.
            Label20.Text = Val(Label12.Text) + Val(Label101.Text)
            Label44.Text = Label9.Text
            Label117.Text = Label44.Text
            Label116.Text = Label12.Text
            Label115.Text = Label101.Text
            Label114.Text = Val(Label117.Text) + Val(Label116.Text) + Val(Label115.Text)
            Label109.Text = Label114.Text
            Label56.Text = Label114.Text
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1546")
        End Try
    End Sub

    ''' <summary>
    ''' Reloads whatever bill number Label132 holds when focus leaves it. ja comes from an implicit
    ''' String-to-Integer conversion, so non-numeric text throws and ends in the A1547 message.
    ''' </summary>
    Private Sub label132_Leave(sender As Object, e As EventArgs) Handles Label132.Leave
        Try
            get_allnumbers()

            Dim ja As Integer = Label132.Text

            Label64.Enabled = True
            Label65.Enabled = True
            Label66.Enabled = True
            Label67.Enabled = True
            ' With a single number, all four navigation labels are disabled. Otherwise all four
            ' are enabled before the endpoint checks below.
            If (last_num = first_num) Then
                Label64.Enabled = False
                Label65.Enabled = False
                Label66.Enabled = False
                Label67.Enabled = False
            Else
                Label64.Enabled = True
                Label65.Enabled = True
                Label66.Enabled = True
                Label67.Enabled = True
            End If

            ' At first_num, First and Previous are disabled; at last_num, Next and Last are
            ' disabled. When first_num equals last_num, the ElseIf is skipped, but the block above
            ' has already disabled all four.
            If ja = first_num Then
                Label66.Enabled = False
                Label67.Enabled = False
            ElseIf ja = last_num Then
                Label64.Enabled = False
                Label65.Enabled = False
            Else
            End If
            Dim ds As DataSet
            ds = New DataSet
            Dim row As DataRow
            Dim Str As String = "select * from billx where rnumber = @rnumber"
            Dim Adapt As New SqlDataAdapter(Str, CSUD)
            ' The parameter here is CStr(ja), the plain digits of the number, rather than
            ' Modify_num(ja) as in Previous and First.
            Adapt.SelectCommand.Parameters.AddWithValue("@rnumber", CStr(ja))
            ds = New DataSet
            Adapt.Fill(ds)
            ' There is no search for a nearby bill: a number with no row gives i = -1, Rows(-1)
            ' throws, and the A1547 message is shown.
            Dim i As Integer = ds.Tables(0).Rows.Count - 1
            row = ds.Tables(0).Rows(i)

            ' Numbers above urank show only the name and date, and the grids are filled for 0.
            If row.Item("rnumber") > urank Then

                TextBox5.Text = ""
                Label48.Text = row.Item("rname")
                TextBox6.Text = ""
                Label56.Text = ""
                TextBox7.Text = ""
                DateTimePicker1.Text = row.Item("dedate")
                Label60.Enabled = False
                Label63.Enabled = False
                Label62.Enabled = False

                fill_in("smat", 0)
                fill_in("sbon", 0)
                fill_in("ranom", 0)
                fill_in("spromat", 0)

                Dim facom As Decimal
                Dim yawmea As Decimal
                Dim som As Decimal
                Dim avg As Decimal
                Dim facom1 As Decimal
                For n = 0 To lin1
                    ' The smallest ratio of DataGrid5 to DataGrid4 (column 1) is kept; the n = 0
                    ' row seeds it.
                    facom = (DataGrid5.Item(n, 1) / DataGrid4.Item(n, 1))
                    If n = 0 Then
                        yawmea = facom
                    Else

                    End If
                    If (facom < yawmea) Then
                        yawmea = facom
                    Else
                    End If
                Next
                For n = 0 To lin2
                    som += DataGrid2.Item(n, 0)
                Next
                For n = 0 To lin3
                    avg += DataGrid3.Item(n, 4)
                Next
                For n = 0 To lin4
                    facom1 += DataGrid6.Item(n, 0)
                Next
                Label36.Text = yawmea
                TextBox4.Text = 0
                Label20.Text = Val(Label12.Text) + Val(Label101.Text)
                Label44.Text = Label9.Text
                Label117.Text = Label44.Text
                Label116.Text = Label12.Text
                Label115.Text = Label101.Text
                Label114.Text = Val(Label117.Text) + Val(Label116.Text) + Val(Label115.Text)
                Label109.Text = Label114.Text
                Label56.Text = Label114.Text
            Else

            TextBox5.Text = row.Item("rd")
            Label48.Text = row.Item("rname")
            TextBox6.Text = row.Item("declaration")
            Label56.Text = row.Item("rsum")
            TextBox7.Text = row.Item("ramo")
            DateTimePicker1.Text = row.Item("dedate")
            ' car is kept outside this method and holds the carde value of the bill just loaded.
            car = row.Item("carde")

            If row.Item("rmade") = 1 Then
                RadioButton1.Checked = True
                RadioButton2.Checked = False
                RadioButton1.Enabled = False
                RadioButton2.Enabled = False

                Label60.Enabled = False
                Label63.Enabled = False
                Label62.Enabled = True

            ElseIf row.Item("rmade") = 2 Then
                RadioButton1.Checked = False
                RadioButton2.Checked = True
                RadioButton1.Enabled = False
                RadioButton2.Enabled = False

                Label60.Enabled = True
                Label63.Enabled = False
                Label62.Enabled = True

            Else
            End If
            ' The grids are filled for ja, the number typed or set in Label132, before the ratio
            ' and sums read them.
            fill_in("smat", ja)
            fill_in("sbon", ja)
            fill_in("ranom", ja)
            fill_in("spromat", ja)

            Dim facom2 As Decimal
            Dim yawmea1 As Decimal
            Dim som11 As Decimal
            Dim avg11 As Decimal
            Dim facom11 As Decimal
            For n = 0 To lin1
                ' This is the same minimum-ratio scan as the other branches. Example: DataGrid5
                ' values 10 and 6 over DataGrid4 values 4 and 3 give 2.5 and 2, so Label36 shows
                ' 2.
                facom2 = (DataGrid5.Item(n, 1) / DataGrid4.Item(n, 1))
                If n = 0 Then
                    yawmea1 = facom2
                Else

                End If
                If (facom2 < yawmea1) Then
                    yawmea1 = facom2
                Else
                End If
            Next
            For n = 0 To lin2
                som11 += DataGrid2.Item(n, 0)
            Next
            For n = 0 To lin3
                avg11 += DataGrid3.Item(n, 4)
            Next
            For n = 0 To lin4
                facom11 += DataGrid6.Item(n, 0)
            Next
            Label36.Text = yawmea1
            TextBox4.Text = 0
            Label20.Text = Val(Label12.Text) + Val(Label101.Text)
            Label44.Text = Label9.Text
            Label117.Text = Label44.Text
            Label116.Text = Label12.Text
            Label115.Text = Label101.Text
            Label114.Text = Val(Label117.Text) + Val(Label116.Text) + Val(Label115.Text)
            Label109.Text = Label114.Text
            Label56.Text = Label114.Text
            End If

        Catch ex As Exception
            ' A1547 separates failures when leaving Label132 from the A1546 failures of the
            ' navigation labels.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1547")
        End Try
    End Sub

    ''' <summary>
    ''' Many labels, both picture boxes and the tree view share this handler. A click on any of them
    ''' empties and hides ListBox1, ListBox2 and ListBox6, so the next time a list is shown it
    ''' starts with no old items.
    ''' </summary>
    Private Sub Label1_Click(sender As Object, e As EventArgs) Handles Label1.Click, Label2.Click, Label3.Click, Label4.Click, Label6.Click, Label22.Click, Label28.Click, Label29.Click, Label30.Click, Label31.Click, Label32.Click, Label33.Click, Label34.Click, Label37.Click, Label38.Click, Label39.Click, Label47.Click, Label49.Click, Label50.Click, Label51.Click, Label52.Click, Label53.Click, Label73.Click, Label74.Click, Label75.Click, Label76.Click, Label77.Click, Label86.Click, Label87.Click, Label88.Click, Label89.Click, Label92.Click, Label126.Click, Label127.Click, Label134.Click, Label135.Click, PictureBox1.Click, PictureBox2.Click, TreeView1.Click
        ListBox1.Items.Clear()
        ListBox1.Visible = False
        ListBox2.Items.Clear()
        ListBox2.Visible = False
        ListBox6.Items.Clear()
        ListBox6.Visible = False
    End Sub

    ''' <summary>
    ''' The click is forwarded with the same sender and arguments, so Button10 does exactly what a
    ''' click on Label100 does.
    ''' </summary>
    Private Sub Button10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button10.Click
        Label100_Click(sender, e)
    End Sub

    ''' <summary>
    ''' Focus entering Button10 calls Label100_MouseMove with Nothing as the event arguments, so
    ''' that handler receives no mouse position on this path.
    ''' </summary>
    Private Sub Button10_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button10.Enter
        Label100_MouseMove(sender, Nothing)
    End Sub

    ''' <summary>
    ''' Leaving Button10 calls the same routine as entering it, again with Nothing as the event
    ''' arguments.
    ''' </summary>
    Private Sub Button10_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button10.Leave
        Label100_MouseMove(sender, Nothing)
    End Sub

End Class
