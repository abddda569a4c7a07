' Part of Form56 that looks up treetable entries as the user types and steps through billx rows by
' rnumber. Two TextChanged handlers run the same prefix query and fill a list box with acom
' values, completing the text box when exactly one row matches. The two label click handlers first
' call get_allnumbers to refresh the form-level first_num and last_num, then load one bill and
' enable or disable the four navigation labels against those bounds. They then recompute the
' displayed totals from Label9, Label12 and Label101. Errors in any method are caught and shown in
' a message box instead of propagating.
Imports System.Data.SqlClient
Partial Public Class Form56
    Inherits System.Windows.Forms.Form

    'lin1          سطر كود الاصناف اماتوكن
    'lin2          سطر كود الانتاج اماتوكن
    'lin3          سطر كمية الانتاج الناقصة اماتوكن
    'lin4          سطر اجمالي تكلفة الان اماتوكن
    'first_num     اول رقم في بيل الشراء
    'last_num      اخر رقم في بيل الشراء
    'car           رقم البيل المعروض
    'h             رقم البيل الجاي
    'k             رقم البيل المعروض


    Private Sub TextBox8_TextChanged(sender As Object, e As EventArgs) Handles TextBox8.TextChanged
        ' Runs on every keystroke, so each character typed re-queries the table and rebuilds
        ' ListBox4 from scratch.
        Try
            Dim ID1 As String
            Dim SQL As String
            Dim MyDataSet1 As New DataSet
            Dim MyData1 As DataRow

            ID1 = Me.TextBox8.Text
            Me.ListBox4.Items.Clear()
            ' AND binds tighter than OR, so both the aname and the anumber alternatives exclude
            ' cchek = 2. For example, typing "ab" with names "abc" and "abd" lists both acom
            ' values and leaves the typed text alone.
            SQL = "select * from treetable where aname like @id AND cchek <> 2 or anumber like @id AND cchek <> 2 order by aname asc"
            Dim com As New SqlClient.SqlDataAdapter(SQL, CSUD)
            ' Only a trailing % is appended, so any % or _ the user types also acts as a LIKE
            ' wildcard; the value goes in as a parameter, not into the SQL text.
            com.SelectCommand.Parameters.AddWithValue("@id", ID1 & "%")
            com.TableMappings.Add("Table", "treetable")
            com.Fill(MyDataSet1)
            ' count is the last row index: -1 for no match, 0 for exactly one, higher for several,
            ' and the branches below key on that.
            Dim count As Integer = MyDataSet1.Tables("treetable").Rows.Count - 1
            If count < 0 Then
                ' No match: the list stays cleared and the caret goes back to the end so typing
                ' continues.
                Me.TextBox8.Focus()
                Me.TextBox8.SelectionStart = Me.TextBox8.Text.Length
                Me.TextBox8.SelectionLength = 0

            ElseIf count = 0 Then
                MyData1 = MyDataSet1.Tables("treetable").Rows(count)
                ' A single match replaces the typed text with its acom; when that differs from the
                ' current text, setting Text raises this handler again, which re-queries with acom
                ' as the prefix.
                Me.TextBox8.Text = MyData1("acom")
                Me.ListBox4.Items.Add(MyData1("acom"))
            ElseIf count > 0 Then


                For i As Integer = 0 To count
                    MyData1 = MyDataSet1.Tables("treetable").Rows(i)
                    Me.ListBox4.Items.Add(MyData1("acom"))
                Next

                ' Focus and caret are reset only in the no-match and many-match cases; the
                ' single-match case leaves the caret wherever the Text assignment puts it.
                Me.TextBox8.Focus()
                Me.TextBox8.SelectionStart = Me.TextBox8.Text.Length
                Me.TextBox8.SelectionLength = 0
            End If
        Catch ex As Exception
            ' Each method uses its own caption code, so the message box shows which one failed.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1541")
        End Try
    End Sub
    ''' <summary>
    ''' Same lookup as the TextBox8 handler, wired to TextBox12 and ListBox10, including the
    ''' re-entry when a single match rewrites the text.
    ''' </summary>
    Private Sub TextBox12_TextChanged(sender As Object, e As EventArgs) Handles TextBox12.TextChanged
        Try
            Dim ID1 As String
            Dim SQL As String
            Dim MyDataSet1 As New DataSet
            Dim MyData1 As DataRow

            ID1 = Me.TextBox12.Text
            Me.ListBox10.Items.Clear()
            SQL = "select * from treetable where aname like @id AND cchek <> 2 or anumber like @id AND cchek <> 2 order by aname asc"
            Dim com As New SqlClient.SqlDataAdapter(SQL, CSUD)
            com.SelectCommand.Parameters.AddWithValue("@id", ID1 & "%")
            com.TableMappings.Add("Table", "treetable")
            com.Fill(MyDataSet1)
            Dim count As Integer = MyDataSet1.Tables("treetable").Rows.Count - 1
            If count < 0 Then
                Me.TextBox12.Focus()
                Me.TextBox12.SelectionStart = Me.TextBox12.Text.Length
                Me.TextBox12.SelectionLength = 0

            ElseIf count = 0 Then
                MyData1 = MyDataSet1.Tables("treetable").Rows(count)
                Me.TextBox12.Text = MyData1("acom")
                Me.ListBox10.Items.Add(MyData1("acom"))
            ElseIf count > 0 Then


                For i As Integer = 0 To count
                    MyData1 = MyDataSet1.Tables("treetable").Rows(i)
                    Me.ListBox10.Items.Add(MyData1("acom"))
                Next

                Me.TextBox12.Focus()
                Me.TextBox12.SelectionStart = Me.TextBox12.Text.Length
                Me.TextBox12.SelectionLength = 0
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1542")
        End Try
    End Sub
    ''' <summary>
    ''' Reads every billx row to take first_num and last_num from the first and last rnumber,
    ''' ordered by rnumber. An empty table sets both to 0.
    ''' </summary>
    Private Sub get_allnumbers()
        ' A failed query leaves first_num and last_num unchanged, because both are assigned only
        ' after Fill returns.
        Try
            Dim SQL As String
            Dim MyData10 As DataRow
            Dim MyDataSet10 As New DataSet
            SQL = ("select * from billx order by rnumber asc")
            Dim da As New SqlClient.SqlDataAdapter(SQL, CSUD)
            MyDataSet10 = New DataSet
            da.Fill(MyDataSet10)
            ' With one row k10 is 0, so first_num and last_num both get that row's rnumber, which
            ' the click handlers treat as the single-bill case.
            Dim k10 As Integer = MyDataSet10.Tables(0).Rows.Count - 1

            If k10 < 0 Then
                first_num = 0
                last_num = 0
            Else
                MyData10 = MyDataSet10.Tables(0).Rows(0)
                first_num = MyData10("rnumber")
                MyData10 = MyDataSet10.Tables(0).Rows(k10)
                last_num = MyData10("rnumber")
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1543")
        End Try
    End Sub

    ''' <summary>
    ''' Loads the bill whose number comes from h. It first refreshes the bounds with get_allnumbers
    ''' so the enable checks below use the current table contents.
    ''' </summary>
    Private Sub Label64_Click(sender As Object, e As EventArgs) Handles Label64.Click
        Try
            Dim SQL As String
            Dim MyData As DataRow
            Dim MyDataSet As DataSet
            Dim sum, sum3, sboni, sumin, sum6 As Decimal
            get_allnumbers()


            Dim trade As Integer = Label132.Text


            ' Label64 and Label65 are always disabled here. Label66 and Label67 are enabled only
            ' when last_num differs from first_num, that is when at least two distinct numbers
            ' exist.
            Label64.Enabled = False
            Label65.Enabled = False
            If last_num = first_num Then
                Label66.Enabled = False
                Label67.Enabled = False
            Else
                Label66.Enabled = True
                Label67.Enabled = True
            End If

            MyDataSet = New DataSet
            ' k has no local declaration here, so the form-level field is set and keeps this value
            ' after the handler; Val turns non-numeric text into 0.
            Label132.Text = h
            k = Val(Label132.Text)


            SQL = "select * from billx where rnumber = @rnumber"

            Dim da As New SqlClient.SqlDataAdapter(SQL, CSUD)
            da.SelectCommand.Parameters.AddWithValue("@rnumber", Modify_num(k))
            MyDataSet = New DataSet
            da.Fill(MyDataSet)
            ' With no billx row for that number count is -1 and Rows(-1) throws, so the Catch
            ' reports it and the text fields keep their previous contents.
            Dim count As Integer = MyDataSet.Tables(0).Rows.Count - 1

            MyData = MyDataSet.Tables(0).Rows(count)

            ' Rows above urank get blank fields; the load in the Else branch runs only for the
            ' other rows.
            If MyData("rnumber") > urank Then
                Me.TextBox5.Text = ""
                Me.Label48.Text = MyData("rname")
                Me.TextBox6.Text = ""
                Me.Label56.Text = ""
                Me.TextBox7.Text = ""
                Me.DateTimePicker1.Text = MyData("dedate")
                Me.Label60.Enabled = False
                Me.Label63.Enabled = False
                Me.Label62.Enabled = False

                fill_in("smat", 0)
                fill_in("sbon", 0)
                fill_in("ranom", 0)
                fill_in("spromat", 0)
                ' sumin ends as the smallest integer quotient DataGrid5(y,1) \ DataGrid4(y,1) over
                ' rows 0 to lin1; e.g. 7\2=3, 10\3=3, 5\4=1 gives 1. A zero divisor throws into
                ' the Catch, and a negative lin1 leaves sumin at 0.
                For y = 0 To lin1
                    sboni = (DataGrid5(y, 1) \ DataGrid4(y, 1))
                    If (y = 0) Then
                        sumin = sboni
                    End If
                    If (sboni < sumin) Then
                        sumin = sboni
                    End If
                Next
                For w = 0 To lin2
                    sum = sum + (DataGrid2(w, 0))
                Next w
                For w = 0 To lin3
                    sum3 = sum3 + (DataGrid3(w, 4))
                Next w
                For w = 0 To lin4
                    sum6 = sum6 + (DataGrid6(w, 0))
                Next w
                Me.Label36.Text = sumin
                Me.TextBox4.Text = 0
                ' Val reads the leading number of each label, so "12.5" plus "3" puts 15.5 in
                ' Label20.
                Me.Label20.Text = Val(Me.Label12.Text) + Val(Me.Label101.Text)
                Me.Label44.Text = Me.Label9.Text
                Me.Label117.Text = Me.Label44.Text
                Me.Label116.Text = Me.Label12.Text
                Me.Label115.Text = Me.Label101.Text

                ' Label117, Label116 and Label115 are copies of Label9, Label12 and Label101, so
                ' Label114 is their numeric sum, e.g. 10 + 12.5 + 3 = 25.5, which Label109 and
                ' Label56 then repeat.
                Me.Label114.Text = Val(Me.Label117.Text) + Val(Me.Label116.Text) + Val(Me.Label115.Text)
                Me.Label109.Text = Me.Label114.Text
                Me.Label56.Text = Me.Label114.Text
            Else
            Me.TextBox5.Text = MyData("rd")
            Me.Label48.Text = MyData("rname")
            Me.TextBox6.Text = MyData("declaration")
            ' Label56 shows rsum only until the end of this branch, where the computed Label114
            ' total overwrites it.
            Me.Label56.Text = MyData("rsum")
            Me.TextBox7.Text = MyData("ramo")
            Me.DateTimePicker1.Text = MyData("dedate")
            ' car is a form-level field and keeps this row's carde after the handler returns.
            car = MyData("carde")

            ' rmade 1 checks RadioButton1 and 2 checks RadioButton2; both radios are disabled
            ' either way, Label62 is enabled, and Label60 only for 2. Other rmade values leave
            ' these controls as they were.
            If MyData("rmade") = 1 Then
                Me.RadioButton1.Checked = True
                Me.RadioButton2.Checked = False
                Me.RadioButton1.Enabled = False
                Me.RadioButton2.Enabled = False
                Me.Label60.Enabled = False
                Me.Label63.Enabled = False
                Me.Label62.Enabled = True
            ElseIf MyData("rmade") = 2 Then
                Me.RadioButton1.Checked = False
                Me.RadioButton2.Checked = True
                Me.RadioButton1.Enabled = False
                Me.RadioButton2.Enabled = False
                Me.Label60.Enabled = True
                Me.Label63.Enabled = False
                Me.Label62.Enabled = True
            End If

            ' In this handler the four fill_in calls receive last_num, while the blank branch
            ' above passes 0.
            fill_in("smat", last_num)
            fill_in("sbon", last_num)
            fill_in("ranom", last_num)
            fill_in("spromat", last_num)

            For y = 0 To lin1
                sboni = (DataGrid5(y, 1) \ DataGrid4(y, 1))
                If (y = 0) Then
                    sumin = sboni
                End If
                If (sboni < sumin) Then
                    sumin = sboni
                End If
            Next
            For w = 0 To lin2
                sum = sum + (DataGrid2(w, 0))
            Next w
            For w = 0 To lin3
                sum3 = sum3 + (DataGrid3(w, 4))
            Next w
            For w = 0 To lin4
                sum6 = sum6 + (DataGrid6(w, 0))
            Next w
            Me.Label36.Text = sumin

            Me.TextBox4.Text = 0
            Me.Label20.Text = Val(Me.Label12.Text) + Val(Me.Label101.Text)
            Me.Label44.Text = Me.Label9.Text
            Me.Label117.Text = Me.Label44.Text
            Me.Label116.Text = Me.Label12.Text
            Me.Label115.Text = Me.Label101.Text

            Me.Label114.Text = Val(Me.Label117.Text) + Val(Me.Label116.Text) + Val(Me.Label115.Text)
            Me.Label109.Text = Me.Label114.Text
            Me.Label56.Text = Me.Label114.Text
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1544")
        End Try
    End Sub

    ''' <summary>
    ''' Moves to the next existing bill after the one in Label132, skipping numbers with no bill up
    ''' to last_num.
    ''' </summary>
    Private Sub Label65_Click(sender As Object, e As EventArgs) Handles Label65.Click
        Try
            Dim SQL As String
            Dim MyData As DataRow
            Dim MyDataSet As DataSet
            ' This k is local and hides the form-level k, so stepping forward leaves that field
            ' unchanged.
            Dim k, jop As Integer
            Dim sum, sum3, sboni, sumin, sum6 As Decimal
            get_allnumbers()

            ' Adding 1 to the label text converts it to a number, so "5" gives jop 6; non-numeric
            ' text throws into the Catch before any label is touched.
            jop = Label132.Text + 1

            Label64.Enabled = True
            Label65.Enabled = True
            Label66.Enabled = True
            Label67.Enabled = True

            ' The enable states are set in layers: all on, then all off if only one number exists,
            ' then the forward pair off when the next number is the last one. The check after the
            ' query can disable the forward pair again.
            If last_num = first_num Then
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
            If jop = last_num Then
                Label64.Enabled = False
                Label65.Enabled = False


            End If


            MyDataSet = New DataSet
            ' Numbers with no bill are skipped up to last_num; Label132 moves only once a bill is
            ' read.
            k = Val(Label132.Text) + 1

            SQL = "select * from billx where rnumber = @rnumber"

            Dim da As New SqlClient.SqlDataAdapter(SQL, CSUD)
            da.SelectCommand.Parameters.AddWithValue("@rnumber", Modify_num(k))
            MyDataSet = New DataSet
            da.Fill(MyDataSet)
            Dim count As Integer = MyDataSet.Tables(0).Rows.Count - 1
            ' Example: Label132 "5", last_num 9 and no bills 6 or 7, so the loop tries 6 and 7,
            ' then finds 8 and shows it with Label132 "8". If nothing exists up to last_num, count
            ' stays -1 and Rows(-1) throws into the Catch.
            Do While count < 0 And k < last_num
                k = k + 1
                ' The same adapter is reused with only the parameter value changed. A fresh
                ' DataSet on each pass keeps rows from earlier fills from piling up in the table.
                da.SelectCommand.Parameters("@rnumber").Value = Modify_num(k)
                MyDataSet = New DataSet
                da.Fill(MyDataSet)
                count = MyDataSet.Tables(0).Rows.Count - 1
            Loop

            MyData = MyDataSet.Tables(0).Rows(count)
            Label132.Text = k
            jop = k
            ' The forward labels are disabled once the bill actually shown is last_num, which
            ' skipping gaps can reach even when the earlier jop check did not.
            If jop = last_num Then
                Label64.Enabled = False
                Label65.Enabled = False
            End If

            ' Uses the same urank split as the Label64 handler, with the same display and total
            ' logic below it.
            If MyData("rnumber") > urank Then
                Me.TextBox5.Text = ""
                Me.Label48.Text = MyData("rname")
                Me.TextBox6.Text = ""
                Me.Label56.Text = ""
                Me.TextBox7.Text = ""
                Me.DateTimePicker1.Text = MyData("dedate")
                Me.Label60.Enabled = False
                Me.Label63.Enabled = False
                Me.Label62.Enabled = False

                fill_in("smat", 0)
                fill_in("sbon", 0)
                fill_in("ranom", 0)
                fill_in("spromat", 0)
                For y = 0 To lin1
                    sboni = (DataGrid5(y, 1) \ DataGrid4(y, 1))
                    If (y = 0) Then
                        sumin = sboni
                    End If
                    If (sboni < sumin) Then
                        sumin = sboni
                    End If
                Next
                For w = 0 To lin2
                    sum = sum + (DataGrid2(w, 0))
                Next w
                For w = 0 To lin3
                    sum3 = sum3 + (DataGrid3(w, 4))
                Next w
                For w = 0 To lin4
                    sum6 = sum6 + (DataGrid6(w, 0))
                Next w
                Me.Label36.Text = sumin
                Me.TextBox4.Text = 0
                Me.Label20.Text = Val(Me.Label12.Text) + Val(Me.Label101.Text)
                Me.Label44.Text = Me.Label9.Text
                Me.Label117.Text = Me.Label44.Text
                Me.Label116.Text = Me.Label12.Text
                Me.Label115.Text = Me.Label101.Text

                Me.Label114.Text = Val(Me.Label117.Text) + Val(Me.Label116.Text) + Val(Me.Label115.Text)
                Me.Label109.Text = Me.Label114.Text
                Me.Label56.Text = Me.Label114.Text
            Else
            Me.TextBox5.Text = MyData("rd")
            Me.Label48.Text = MyData("rname")
            Me.TextBox6.Text = MyData("declaration")
            Me.Label56.Text = MyData("rsum")
            Me.TextBox7.Text = MyData("ramo")
            Me.DateTimePicker1.Text = MyData("dedate")
            car = MyData("carde")

            If MyData("rmade") = 1 Then
                Me.RadioButton1.Checked = True
                Me.RadioButton2.Checked = False
                Me.RadioButton1.Enabled = False
                Me.RadioButton2.Enabled = False
                Me.Label60.Enabled = False
                Me.Label63.Enabled = False
                Me.Label62.Enabled = True
            ElseIf MyData("rmade") = 2 Then
                Me.RadioButton1.Checked = False
                Me.RadioButton2.Checked = True
                Me.RadioButton1.Enabled = False
                Me.RadioButton2.Enabled = False
                Me.Label60.Enabled = True
                Me.Label63.Enabled = False
                Me.Label62.Enabled = True
            End If

            ' Here fill_in takes jop, the number of the bill actually shown, since jop was set
            ' from k after the gap-skipping loop.
            fill_in("smat", jop)
            fill_in("sbon", jop)
            fill_in("ranom", jop)
            fill_in("spromat", jop)

            For y = 0 To lin1
                sboni = (DataGrid5(y, 1) \ DataGrid4(y, 1))
                If (y = 0) Then
                    sumin = sboni
                End If
                If (sboni < sumin) Then
                    sumin = sboni
                End If
            Next
            For w = 0 To lin2
                sum = sum + (DataGrid2(w, 0))
            Next w
            For w = 0 To lin3
                sum3 = sum3 + (DataGrid3(w, 4))
            Next w
            For w = 0 To lin4
                sum6 = sum6 + (DataGrid6(w, 0))
            Next w
            Me.Label36.Text = sumin
            Me.TextBox4.Text = 0
            Me.Label20.Text = Val(Me.Label12.Text) + Val(Me.Label101.Text)
            Me.Label44.Text = Me.Label9.Text
            Me.Label117.Text = Me.Label44.Text
            Me.Label116.Text = Me.Label12.Text
            Me.Label115.Text = Me.Label101.Text

            Me.Label114.Text = Val(Me.Label117.Text) + Val(Me.Label116.Text) + Val(Me.Label115.Text)
            Me.Label109.Text = Me.Label114.Text
            Me.Label56.Text = Me.Label114.Text
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1545")
        End Try
    End Sub

End Class
