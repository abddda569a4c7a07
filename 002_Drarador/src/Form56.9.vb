' Loads rows from a database table chosen by name into this form's grids, labels and text boxes;
' reprices item rows from per-item cost tables; shows a right-click action panel over TreeView1;
' proposes the next code for a new tree entry; and fills several pick lists. State is shared
' through form-level fields: data_set, lin1 to lin4, wanttosum, number1, prim1, ch and xnew.
' fill_in for "smat" sets lin1 before call_mat reads it to cap ListBox5. Both add handlers call
' new_sub first for the selected node and then for its last child, reading number1 after each
' call, so the order of those two calls decides which code is the parent's and which is the
' child's.
Partial Public Class Form56
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fills the form from one table. For "billx" rows are matched on rname, and for any other name
    ''' on scom. Then one branch per known table name updates its controls, and for tables other
    ''' than sbon, ranom and spromat a final pass can reprice every row through call_mat.
    ''' </summary>
    Sub fill_in(ByVal tablename As String, ByVal ssname As String)
        Try
            Dim selectsql As String
            Dim lin As Integer

            Dim mydata As New DataSet

            If tablename = "billx" Then
                ' Ordering by rnumber ascending makes the last row the one with the highest
                ' rnumber, which the billx branch below reads.
                selectsql = "select * from " & tablename & " where rname = @ssname" & " order by rnumber asc"
            Else
                selectsql = "select * from " & tablename & " where scom = @ssname"
            End If

            Dim d As New SqlClient.SqlDataAdapter(selectsql, CSUD)
            ' A Nothing name is sent as an empty string, so the filter then matches only rows
            ' whose column is empty rather than failing for a missing value.
            d.SelectCommand.Parameters.AddWithValue("@ssname", If(ssname, ""))
            ' data_set is replaced on every call, and the repricing pass at the end of this method
            ' walks this new set.
            data_set = New DataSet
            d.Fill(data_set)
            ' lin is the last row index, so it is -1 for an empty result and every For loop up to
            ' lin then runs zero times.
            lin = data_set.Tables(0).Rows.Count - 1
            Dim I As Integer
            Dim mat_name, sql1, da_, mmed, unite, selectsred As String
            Dim count, c_siz As Integer
            Dim myrowred As DataRow
            Dim i_, c_amo As Integer
            Dim ksumma, sum3 As Decimal
            Dim myrowred2, myrowred3, myrowred4 As DataRow
            Dim y, coded As String

            If tablename = "smat" Then

                ' The loop walks the rows already copied into data_set, so deleting and
                ' reinserting records in the database inside the loop does not change which rows
                ' are visited.
                For I = 0 To lin

                    myrowred = data_set.Tables(0).Rows(I)
                    mat_name = myrowred("material")
                    da_ = myrowred("amo")
                    y = myrowred("stor")
                    coded = myrowred("scom")
                    ' The item's cost table name is derived by feeding each Modify_table result
                    ' back into Modify_table, three passes in all, and is then placed directly
                    ' into the query text.
                    sql1 = Modify_table(mat_name)
                    sql1 = Modify_table(sql1)
                    sql1 = Modify_table(sql1)

                    ' Ordering by bnumber makes the last row the one with the highest bnumber, and
                    ' that row supplies the current mmed and unite.
                    selectsred = "select * from " & sql1 & "  order by bnumber "
                    Dim a2 As New SqlClient.SqlDataAdapter(selectsred, CSUD)
                    mydata = New DataSet
                    a2.Fill(mydata)
                    count = mydata.Tables(0).Rows.Count - 1
                    ' An empty item table has no cost yet, so that item is left as it is and the
                    ' remaining items are still processed.
                    If count < 0 Then Continue For
                    myrowred2 = mydata.Tables(0).Rows(count)
                    mmed = myrowred2("mmed")
                    unite = myrowred2("unite")

                    ' Both values are strings, and the Double product is kept as a Decimal, so
                    ' 3 × 2.5 gives 7.5 and 5 × 0.5 gives 2.5.
                    ksumma = da_ * mmed

                    ' The record is replaced rather than edited in place: the old record for this
                    ' material and code is removed first, then written again with the latest unite
                    ' and mmed and the recomputed total.
                    delet_record70("smat", mat_name, coded)
                    insert_record1("smat", mat_name, da_, unite, mmed, ksumma, y, 0, coded, 0)


                    ' sum3 starts at zero and only grows for items that were repriced, so items
                    ' 7.5 and 2.5 show 10 in Label9.
                    sum3 = sum3 + ksumma
                    Label9.Text = sum3

                Next I
                DisplayResults(DataGrid1)
                DisplayResults(DataGrid4)
                ' lin1 keeps the last row index of the smat load, and call_mat uses it to stop
                ' ListBox5 from growing past one entry per row.
                lin1 = lin

            ElseIf tablename = "sbon" Then
                ' Only the last row's gsum is shown, and it is also kept in ri.
                DisplayResults1()
                lin2 = lin
                If lin2 >= 0 Then
                    myrowred2 = data_set.Tables(0).Rows(lin2)
                    Label12.Text = myrowred2("gsum")
                    ri = Label12.Text
                Else
                    ' With no rows the label shows 0, but ri is only assigned when a row exists,
                    ' so it keeps its earlier value.
                    Label12.Text = 0
                End If
            ElseIf tablename = "ranom" Then

                DisplayResults4()
                lin4 = lin
                If lin4 >= 0 Then
                    myrowred4 = data_set.Tables(0).Rows(lin4)
                    Label101.Text = myrowred4("gsum")
                    ' The last row's gsum is both shown and copied into re, in the same way as the
                    ' sbon branch.
                    re = Label101.Text
                Else
                    Label101.Text = 0
                End If

            ElseIf tablename = "spromat" Then
                For I = 0 To lin
                    myrowred = data_set.Tables(0).Rows(I)
                    i_ = myrowred("sum_pro")
                    c_amo = myrowred("c_amo")
                    Label37.Text = c_amo
                    ' The + here adds numbers to the label's current value, which is not reset
                    ' first, so a label showing 5 and rows with 2 and 3 end up showing 10.
                    Me.Label17.Text = Me.Label17.Text + c_amo
                    ksumma = myrowred("ksum")
                    c_siz = myrowred("c_siz")

                Next I
                DisplayResults2()
                lin3 = lin
            ElseIf tablename = "billx" Then
                If lin >= 0 Then
                    ' The last row, which has the highest rnumber, fills the editing controls.
                    myrowred3 = data_set.Tables(0).Rows(lin)
                    I = lin

                    ' Shows the row count, for example 4 when lin is 3.
                    Label141.Text = (I + 1)
                    TextBox5.Text = myrowred3("rd")

                    TextBox6.Text = myrowred3("declaration")
                    Label56.Text = myrowred3("rsum")
                    TextBox7.Text = myrowred3("ramo")
                    Label92.Text = myrowred3("bname")
                    ' Proposes the next number, so a last rnumber of 7 shows 8.
                    Me.Label132.Text = myrowred3("rnumber") + 1
                    DomainUpDown1.Text = myrowred3("brank")
                    Me.DateTimePicker1.Text = myrowred3("dedate")

                    ' Any rmade value other than 1 or 2 leaves both radio buttons and Label60 as
                    ' they were.
                    If myrowred3("rmade") = 1 Then
                        RadioButton1.Checked = True
                        RadioButton2.Checked = False
                        Label60.Enabled = False
                    ElseIf myrowred3("rmade") = 2 Then
                        RadioButton1.Checked = False
                        RadioButton2.Checked = True
                        Label60.Enabled = True
                    End If

                End If

            End If
            If (tablename <> "sbon") And (tablename <> "ranom") And (tablename <> "spromat") Then
                ' lin >= 0 needs at least one row.
                ' wanttosum is reset so the repricing runs once per request.
                If lin >= 0 Then
                    If wanttosum = 2 Then
                        For I = 0 To lin
                            myrowred = data_set.Tables(0).Rows(I)
                            call_mat(myrowred(1), I)

                        Next I
                        wanttosum = 0
                    End If
                End If
            End If


        Catch ex As Exception
            ' The first error stops the whole method, so rows and labels after the failing step
            ' keep their earlier contents.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1520")
        End Try

    End Sub
    ''' <summary>
    ''' Puts the latest mmed from the item's cost table into grid row rn of both DataGrid1 and
    ''' DataGrid4. Column 3 gets the unit cost and column 4 gets that cost times column 1.
    ''' </summary>
    Sub call_mat(ByVal mat_name As String, ByVal rn As Integer)
        Try
            Dim ds_percent As New DataSet
            Dim mmed As Decimal
            Dim sql1, selectsred As String
            Dim count As Integer
            Dim myrowred As DataRow

            ' The table name is derived with the same three Modify_table passes that fill_in uses,
            ' so both methods read the same cost table for a given item.
            sql1 = Modify_table(mat_name)
            sql1 = Modify_table(sql1)
            sql1 = Modify_table(sql1)
            selectsred = "select * from " & sql1 & " order by bnumber"

            Dim a2 As New SqlClient.SqlDataAdapter(selectsred, CSUD)
            ds_percent = New DataSet
            a2.Fill(ds_percent)
            count = ds_percent.Tables(0).Rows.Count - 1
            If count >= 0 Then
                ' The last row after ordering by bnumber is the one with the highest bnumber, the
                ' same row fill_in reads.
                myrowred = ds_percent.Tables(0).Rows(count)
                mmed = myrowred("mmed")
                DataGrid1.Item(rn, 3) = mmed
                ' For example, column 1 holding 4 with mmed 2.5 gives 10 in column 4.
                DataGrid1.Item(rn, 4) = mmed * DataGrid1.Item(rn, 1)
                DataGrid4.Item(rn, 3) = mmed
                DataGrid4.Item(rn, 4) = mmed * DataGrid4.Item(rn, 1)
                aa = myrowred("c_amount")
                ' The list is only appended while it holds no more than lin1 entries. With lin1 =
                ' 2 it grows to 3 entries and then stops, so repeated repricing does not duplicate
                ' values.
                If ListBox5.Items.Count - 1 < lin1 Then
                    ListBox5.Items.Add(aa)
                End If
            Else
                ' With an empty cost table mmed keeps its default of 0, so both cost columns are
                ' set to 0.
                DataGrid1.Item(rn, 3) = mmed
                DataGrid1.Item(rn, 4) = mmed * DataGrid1.Item(rn, 1)
                DataGrid4.Item(rn, 3) = mmed
                DataGrid4.Item(rn, 4) = mmed * DataGrid4.Item(rn, 1)


            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1521")
        End Try
    End Sub

    ''' <summary>
    ''' A right click shows Panel1 as a small action panel near the pointer and enables Label58 and
    ''' Label82 according to ch; any other button hides the panel.
    ''' </summary>
    Private Sub TreeView1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles TreeView1.MouseDown
        Try


            If e.Button = Windows.Forms.MouseButtons.Right Then
                Me.Panel1.Left = e.X + 10
                Me.Panel1.Top = e.Y + 99

                ' Flips the panel to the left of the pointer when it would run past the tree. For
                ' a 300-wide tree and a click at X = 200, 354 > 300, so Left becomes 66.
                If e.X + 154 > Me.TreeView1.Width Then
                    Me.Panel1.Left = e.X - 134
                End If
                ' In the same way, the panel moves up by 56 when its bottom would fall below the
                ' tree.
                If e.Y + 99 + 56 > Me.TreeView1.Height Then
                    Me.Panel1.Top = e.Y + 99 - 56
                End If
                Me.Panel1.Visible = True


                ' ch = 2 allows only Label82, ch = 1 or 3 allows only Label58, and ch = 0 allows
                ' both; any other value leaves both labels as they were.
                If ch = 2 Then
                    Me.Label58.Enabled = False
                    Me.Label82.Enabled = True
                ElseIf ch = 3 Or ch = 1 Then
                    Me.Label82.Enabled = False
                    Me.Label58.Enabled = True
                ElseIf ch = 0 Then
                    Me.Label82.Enabled = True
                    Me.Label58.Enabled = True
                End If
            Else

                Me.Panel1.Visible = False

            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1522")
        End Try
    End Sub

    Private Sub Label58_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Label58.MouseMove
        ' Both labels are reset first and then the hovered one is underlined; in the other order
        ' the reset would remove the underline just set.
        Panel1_MouseMove(sender, e)
        Me.Label58.Font = New System.Drawing.Font("Traditional Arabic", 13.0!, CType((System.Drawing.FontStyle.Underline _
              Or System.Drawing.FontStyle.Bold), System.Drawing.FontStyle))

    End Sub

    Private Sub Label82_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Label82.MouseMove
        Panel1_MouseMove(sender, e)
        Me.Label82.Font = New System.Drawing.Font("Traditional Arabic", 13.0!, CType((System.Drawing.FontStyle.Underline _
              Or System.Drawing.FontStyle.Bold), System.Drawing.FontStyle))

    End Sub

    Private Sub Panel1_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Panel1.MouseMove
        ' Removes the hover underline from both labels whenever the pointer is over the panel
        ' outside them.
        Me.Label58.Font = New System.Drawing.Font("Traditional Arabic", 13.0!, System.Drawing.FontStyle.Bold)
        Me.Label82.Font = New System.Drawing.Font("Traditional Arabic", 13.0!, System.Drawing.FontStyle.Bold)

    End Sub

    ''' <summary>
    ''' Looks up a treetable2 row by its trimmed scom and stores that row's snumber in number1 and
    ''' its sprim in prim1; when several rows match, the last one wins.
    ''' </summary>
    Sub new_sub(ByVal names As String)
        Try
            Dim mydata As New DataSet
            Dim selectsred As String
            selectsred = "select * from treetable2 where scom = @scom"
            Dim s3 As New SqlClient.SqlDataAdapter(selectsred, CSUD)
            s3.SelectCommand.Parameters.AddWithValue("@scom", names.Trim)

            mydata = New DataSet

            s3.Fill(mydata)

            Dim count As Integer

            count = mydata.Tables(0).Rows.Count - 1
            ' With no match, number1 and prim1 keep their previous values, which callers then read
            ' as if the lookup had succeeded.
            If count < 0 Then
                Exit Sub
            End If
            Dim myrowred As DataRow

            myrowred = mydata.Tables(0).Rows(count)

            number1 = myrowred("snumber").ToString


            prim1 = myrowred("sprim")

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1523")
        End Try

    End Sub
    ''' <summary>
    ''' Prepares the form for a new entry under the selected tree node and fills TextBox19 with a
    ''' proposed code. An empty tree starts at "01", and a leaf node's child starts at the leaf's
    ''' code plus "01". Under a node with children the last child's code is incremented.
    ''' </summary>
    Private Sub Label58_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label58.Click
        Try
            Dim n1, n2 As String
            Dim mouse_e As System.Windows.Forms.MouseEventArgs

            ' mouse_e is never assigned, which is fine only because Panel1_MouseMove does not use
            ' its arguments.
            Panel1_MouseMove(sender, mouse_e)
            Me.Panel1.Visible = False

            ' With no nodes at all the first code is "01" and the method exits before the group
            ' boxes are enabled.
            If TreeView1.TopNode Is Nothing Then
                Label32_Click(sender, e)
                Label51_Click(sender, e)
                TextBox19.Text = "01"
                TextBox16.Text = ""
                ListBox2.Visible = False
                TextBox9.Text = ""
                ListBox6.Visible = False
                TextBox13.Text = ""
                ListBox11.Visible = False
                TextBox14.Text = ""
                ListBox12.Visible = False
                Me.TextBox18.Focus()
                Me.TextBox18.SelectAll()
                Exit Sub
            End If
            If TreeView1.SelectedNode.FirstNode Is Nothing Then
                If xnew = 0 Then
                    ' Both values are read before Label51_Click and Label32_Click run, so the new
                    ' code and parent name come from the form as it stood when this was clicked.
                    n2 = TextBox1.Text
                    n1 = TreeView1.SelectedNode.Text
                    Label51_Click(sender, e)
                    Label32_Click(sender, e)
                    ' For example, "12" in TextBox1 proposes "1201".
                    TextBox19.Text = n2 + "01"
                    TextBox16.Text = n1
                    ListBox2.Visible = False
                    TextBox9.Text = ""
                    ListBox6.Visible = False
                    TextBox13.Text = ""
                    ListBox11.Visible = False
                    TextBox14.Text = ""
                    ListBox12.Visible = False
                    Me.TextBox18.Focus()
                    Me.TextBox18.SelectAll()


                ElseIf xnew = 1 Then
                    ' When xnew is 1 a message is shown in GroupBox5 and the method exits before
                    ' the group boxes are enabled.
                    Label79.Text = "لا يمكن الإضافة لهذا النموذج"
                    GroupBox5.Visible = True
                    Me.Button9.Select()
                    Exit Sub
                End If

            Else
                n1 = Me.TreeView1.SelectedNode.LastNode.Text
                Label32_Click(sender, e)
                Label51_Click(sender, e)
                ' PRIM takes the selected node's code, and the next new_sub call overwrites
                ' number1 with the last child's code.
                Call new_sub(Me.TreeView1.SelectedNode.Text)
                Dim PRIM, num_first, num_at, c_letter, b_number As String
                PRIM = number1

                Call new_sub(n1)

                Try
                    c_letter = Me.number1.Substring(number1.Length - 1, 1)
                    If number1.Length > 3 Then
                        num_at = number1.Substring(number1.Length - 2, 1)
                        num_first = number1.Substring(number1.Length - 3, 1)
                    End If

                    ' b_number is the child's part after the parent code. For parent "12" and
                    ' child "1219" it is "19".
                    If PRIM IsNot Nothing Then b_number = number1.Substring(PRIM.Length, number1.Length - PRIM.Length)


                    ' In Visual Basic And binds tighter than Or, so this tests for an ASCII letter
                    ' from either A to Z or a to z.
                    If AscW(c_letter) >= 65 And AscW(c_letter) <= 90 Or AscW(c_letter) >= 97 And AscW(c_letter) <= 122 Then

                        If c_letter = "z" Then
                            ' The letter sequence rolls over by replacing the last letter, so
                            ' "12z" becomes "12aa".
                            Me.TextBox19.Text = number1.Substring(0, number1.Length - 1) & "aa"
                        ElseIf c_letter = "Z" Then
                            Me.TextBox19.Text = number1.Substring(0, number1.Length - 1) & "AA"
                        Else
                            Me.TextBox19.Text = number1.Substring(0, number1.Length - 1) & Chr(AscW(c_letter) + 1)
                        End If
                    Else
                        ' CDbl throws for a character that is neither a digit nor an ASCII letter,
                        ' which drops into the Catch below.
                        If CDbl(c_letter) = 9 Then

                            If b_number.Length = 1 Then
                                ' For a one-character suffix "129" becomes "1210", and for a
                                ' two-character suffix "1219" becomes "1220". A longer suffix
                                ' ending in 9 leaves TextBox19 unchanged.
                                Me.TextBox19.Text = number1.Substring(0, number1.Length - 1) & "10"

                            ElseIf b_number.Length = 2 Then
                                Me.TextBox19.Text = number1.Substring(0, number1.Length - 2) & CStr(Val(b_number) + 1)
                            End If
                        Else
                            ' Any other digit goes up by one character code, so "125" becomes
                            ' "126".
                            Me.TextBox19.Text = number1.Substring(0, number1.Length - 1) & Chr(AscW(c_letter) + 1)

                        End If

                    End If

                Catch ex As Exception

                    ' When no code can be derived, TextBox19 is focused with its text selected so
                    ' the user can type one.
                    Me.TextBox19.Focus()
                    Me.TextBox19.SelectAll()

                End Try
                TextBox16.Text = TreeView1.SelectedNode.Text
                ListBox2.Visible = False
                TextBox9.Text = ""
                ListBox6.Visible = False
                TextBox13.Text = ""
                ListBox11.Visible = False
                TextBox14.Text = ""
                ListBox12.Visible = False
                Me.TextBox18.Focus()
            End If
            ListBox2.Visible = False
            ListBox6.Visible = False
            ListBox11.Visible = False
            ListBox12.Visible = False
            Me.TextBox18.Focus()
            ' This step is reached only on the paths that did not exit early. It locks GroupBox7
            ' and unlocks the groups used to enter the new record.
            Me.GroupBox7.Enabled = False
            Me.GroupBox12.Enabled = True
            Me.GroupBox13.Enabled = True
            Me.GroupBox11.Enabled = True
            Me.GroupBox6.Enabled = True
            Me.GroupBox3.Enabled = True
            Me.GroupBox2.Enabled = True
            Me.GroupBox1.Enabled = True

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1524")
        End Try
    End Sub

    ''' <summary>
    ''' Does the same job as Label58_Click for the other entry form: it proposes the next code in
    ''' TextBox1, fills the parent name into TextBox3 and prepares the form through Label50_Click.
    ''' It does not enable the group boxes.
    ''' </summary>
    Private Sub Label82_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label82.Click
        Try
            Dim n1, n2 As String
            Dim mouse_e As System.Windows.Forms.MouseEventArgs

            Panel1_MouseMove(sender, mouse_e)
            Me.Panel1.Visible = False

            If TreeView1.TopNode Is Nothing Then
                Label32_Click(sender, e)
                Label50_Click(sender, e)
                TextBox1.Text = "01"
                TextBox3.Text = ""
                Me.TextBox2.Focus()
                Exit Sub
            End If
            If TreeView1.SelectedNode.FirstNode Is Nothing Then
                If xnew = 0 Then
                    n2 = TextBox1.Text
                    n1 = TreeView1.SelectedNode.Text
                    Label32_Click(sender, e)
                    Label50_Click(sender, e)
                    ' For example, "12" already in TextBox1 becomes "1201".
                    TextBox1.Text = n2 + "01"
                    TextBox3.Text = n1
                    Me.TextBox2.Focus()
                ElseIf xnew = 1 Then
                    Label79.Text = "لا يمكن الإضافة لهذا النموذج"
                    GroupBox5.Visible = True
                    Me.Button9.Select()
                    Exit Sub
                End If

            Else
                n1 = Me.TreeView1.SelectedNode.LastNode.Text
                Label32_Click(sender, e)
                Label50_Click(sender, e)


                Call new_sub(Me.TreeView1.SelectedNode.Text)

                Dim PRIM, num_first, num_at, c_letter, b_number As String

                PRIM = number1

                Call new_sub(n1)
                Try
                    c_letter = Me.number1.Substring(number1.Length - 1, 1)

                    If number1.Length > 3 Then
                        num_at = number1.Substring(number1.Length - 2, 1)
                        num_first = number1.Substring(number1.Length - 3, 1)
                    End If

                    If PRIM IsNot Nothing Then b_number = number1.Substring(PRIM.Length, number1.Length - PRIM.Length)

                    If AscW(c_letter) >= 65 And AscW(c_letter) <= 90 Or AscW(c_letter) >= 97 And AscW(c_letter) <= 122 Then

                        If c_letter = "z" Then
                            Me.TextBox1.Text = number1.Substring(0, number1.Length - 1) & "aa"
                        ElseIf c_letter = "Z" Then
                            Me.TextBox1.Text = number1.Substring(0, number1.Length - 1) & "AA"
                        Else
                            Me.TextBox1.Text = number1.Substring(0, number1.Length - 1) & Chr(AscW(c_letter) + 1)
                        End If
                    Else
                        If CDbl(c_letter) = 9 Then


                            If b_number.Length = 1 Then
                                Me.TextBox1.Text = number1.Substring(0, number1.Length - 1) & "10"

                            ElseIf b_number.Length = 2 Then
                                ' This two-digit rollover uses the second-last character: "1239"
                                ' becomes "1240", and "1299" becomes "12100". num_at is only set
                                ' when the code is longer than three characters.
                                If num_at = 9 Then
                                    Me.TextBox1.Text = number1.Substring(0, number1.Length - 2) & "100"
                                Else
                                    Me.TextBox1.Text = number1.Substring(0, number1.Length - 2) & (num_at + 1) & "0"
                                End If
                            End If

                        Else

                            Me.TextBox1.Text = number1.Substring(0, number1.Length - 1) & Chr(AscW(c_letter) + 1)

                        End If
                    End If

                Catch ex As Exception

                    ' When no code can be derived, TextBox1 is focused with its text selected so
                    ' the user can enter the code by hand.
                    Me.TextBox1.Focus()
                    Me.TextBox1.SelectAll()

                End Try
                TextBox3.Text = TreeView1.SelectedNode.Text
                Me.TextBox2.Focus()
            End If
            ListBox1.Visible = False
            Me.TextBox2.Focus()


        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1525")
        End Try
    End Sub

    ''' <summary>
    ''' Splits Label36 minus TextBox4 into two labels. A positive remainder goes to Label23 and
    ''' anything else goes to Label46 as a positive amount: 100 and 30 give Label23 = 70, 100 and
    ''' 120 give Label46 = 20, and equal values give 0 in both.
    ''' </summary>
    Private Sub TextBox4_TextChanged(sender As Object, e As EventArgs) Handles TextBox4.TextChanged, Label44.TextChanged
        ' Writing 0 raises this handler once more, and that second pass finds the text non-empty
        ' and simply computes.
        If TextBox4.Text = "" Then TextBox4.Text = 0
        Dim nn As Decimal
        ' Val reads only the leading number and gives 0 for non-numeric text, so "12abc" counts as
        ' 12.
        nn = Val(Label36.Text) - Val(TextBox4.Text)
        If nn > 0 Then
            Label23.Text = nn
            Label46.Text = 0
        Else
            Label23.Text = 0
            Label46.Text = Math.Abs(nn)

        End If

    End Sub

    ''' <summary>
    ''' Lists the scom of every treetable2 row whose schek is 0 or 2 in ListBox1, shown in front as
    ''' a pick list.
    ''' </summary>
    Private Sub Label5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label5.Click
        Try

            Dim selectsred As String
            Dim myred As DataSet
            Dim c, count As Integer
            Dim r As DataRow
            myred = New DataSet
            ' Clearing first keeps repeated clicks from stacking duplicate entries.
            Me.ListBox1.Items.Clear()


            selectsred = "select * from treetable2 where schek = 0 or schek = 2 "
            Dim s3 As New SqlClient.SqlDataAdapter(selectsred, CSUD)

            s3.Fill(myred)
            Me.ListBox1.Visible = True
            Me.ListBox1.BringToFront()
            count = myred.Tables(0).Rows.Count - 1
            ' With no rows the list is hidden again rather than shown empty.
            If count < 0 Then
                Me.ListBox1.Visible = False
                Exit Sub
            Else
                For c = 0 To count
                    r = myred.Tables(0).Rows(c)
                    ListBox1.Items.Add(r("scom"))

                Next
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1526")
        End Try
    End Sub

    ''' <summary>
    ''' Lists in ListBox6 the acom of every treetable row that contains a space and whose cchek is
    ''' not 2, sorted by aname; the list is hidden when nothing matches.
    ''' </summary>
    Private Sub Label100_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label100.Click
        Try
            Dim selectsred As String
            Dim myred As New DataSet
            Dim c, count As Integer
            Dim r As Data.DataRow
            Me.ListBox6.Items.Clear()


            ' LIKE '% %' matches any value that contains at least one space.
            selectsred = "select * from treetable where acom like'% %' and cchek <> 2 order by aname asc"
            Dim s3 As New SqlClient.SqlDataAdapter(selectsred, CSUD)
            ' The mapping names the filled table "treetable", so Tables("treetable") and Tables(0)
            ' refer to the same table.
            s3.TableMappings.Add("Table", "treetable")

            myred = New DataSet
            s3.Fill(myred)

            Dim tbl As DataTable = myred.Tables("treetable")
            Dim tblView As New DataView(tbl)

            Me.ListBox6.Visible = True
            Me.ListBox6.BringToFront()
            count = myred.Tables("treetable").Rows.Count - 1
            If count < 0 Then
                Me.ListBox6.Visible = False
                Exit Sub
            Else
                For c = 0 To count
                    r = myred.Tables(0).Rows(c)
                    Me.ListBox6.Items.Add(r("acom"))
                Next
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1527")
        End Try
    End Sub


    ''' <summary>
    ''' Works like Label100_Click but lists only rows whose aend is "3", sorted by fraction, into
    ''' ListBox11.
    ''' </summary>
    Private Sub Label133_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Label133.Click
        Try
            Dim selectsred As String
            Dim myred As New DataSet
            Dim c, count As Integer, nam As String
            Dim r As Data.DataRow
            Me.ListBox11.Items.Clear()


            nam = "3"
            ' nam is fixed at "3", so the value placed in the query text never changes.
            selectsred = "select * from treetable where acom like'% %' and  aend = '" & nam & "' and cchek <> 2 order by fraction"
            Dim s3 As New SqlClient.SqlDataAdapter(selectsred, CSUD)
            s3.TableMappings.Add("Table", "treetable")

            myred = New DataSet
            s3.Fill(myred)

            Dim tbl As DataTable = myred.Tables("treetable")
            Dim tblView As New DataView(tbl)

            Me.ListBox11.Visible = True
            count = myred.Tables("treetable").Rows.Count - 1
            If count < 0 Then
                Me.ListBox11.Visible = False
                Exit Sub
            Else
                For c = 0 To count
                    r = myred.Tables(0).Rows(c)
                    ListBox11.Items.Add(r("acom"))
                Next
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1528")
        End Try
    End Sub
End Class
