' Maintains the employee card on this form: it writes an edited employee back, inserts a new one,
' empties the card for a fresh entry, finds a tree node by its text and proposes the next employee
' or department code. An edit in up_m reads the stored serial by selected_mat, lets chk_name
' reject a clashing id or name through useid, writes every field with update_record, renames the
' agent in three linked tables through update_record16, then calls lode_tree and select_node to
' show the record again. sav_m runs the same check, inserts with insert_record, clears most fields
' and asks new_id for the next code under the department in ComboBox6. The methods pass data
' through form-level fields such as selected_mat, old_sales, nodeup, useid, NFI and the scratch
' fields of new_id rather than through parameters, so each value read is the one the last writer
' left there.
Imports System.Data.SqlClient
Imports DevComponents.DotNetBar
Imports DevComponents.DotNetBar.Controls
Partial Public Class Form123
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Saves changes to the employee currently loaded in selected_mat, renames the agent in linked
    ''' tables when the name changed, then rebuilds the tree and reselects the record.
    ''' </summary>
    Sub up_m()
        ' Any exception in the steps below, including one rethrown by update_record16, lands in
        ' the Catch at the end, so lode_tree is skipped, the success message is not shown and the
        ' progress bar keeps the value it had reached.
        Try


            ' Builds the composite key from name and id, for example "Ali" and "M7" give "Ali
            ' -M7"; it is compared with selected_mat and is also the tree node text to select
            ' again after the reload.
            namedd = TextBox18.Text.Trim & " -" & TextBox19.Text.Trim
            ' nodeup keeps the edited key because lode_tree rebuilds the tree from the saved data,
            ' so the node has to be found afterwards by its new text, not its old one.
            nodeup = namedd
            ' The lookup uses selected_mat, the key the card was loaded under, rather than namedd,
            ' so a record whose name or id was just edited is still found under its stored key.
            query3 = "select * from employee where ecom = @ecom"
            data_adapter3 = New SqlDataAdapter(query3, CSUD)
            data_adapter3.SelectCommand.Parameters.AddWithValue("@ecom", selected_mat)
            data_set3 = New DataSet
            ' The adapter handles the connection for Fill itself, so no Open or Close is needed
            ' here, unlike the shared connection used in update_record16.
            data_adapter3.Fill(data_set3)
            ' If several rows match, the last one's serial is used; with none, se keeps whatever
            ' value it held before.
            kk3 = data_set3.Tables(0).Rows.Count - 1
            ' kk3 is -1 when no row has ecom equal to selected_mat, for instance after new_mat
            ' emptied selected_mat, and then se is not refreshed from the database.
            If kk3 >= 0 Then
                data_row3 = data_set3.Tables(0).Rows(kk3)
                se = data_row3.Item("serial")
            End If
            ' The duplicate check is skipped when the composite key is unchanged. Otherwise the
            ' record's own serial is passed so it can be told apart from other records.
            If namedd = selected_mat Then
            Else
                ' chk_name takes the id first and the name second, the reverse of their order in
                ' namedd; its outcome comes back only through the shared useid field, which the
                ' two tests below read.
                chk_name(TextBox19.Text.Trim, TextBox18.Text.Trim, se)
                ' useid 1 flags the id box and 3 the name box; it is reset to 0 before leaving so
                ' the next attempt starts clean.
                If useid = 1 Then
                    useid = 0
                    ' Select, Focus and SelectAll leave the id box active with its whole text
                    ' highlighted, so the user can type a replacement straight away.
                    TextBox19.Select()
                    TextBox19.Focus()
                    TextBox19.SelectAll()
                    ' The red label marks the rejected field; none of the methods here sets its
                    ' color back.
                    Label88.BackColor = Color.Red
                    Exit Sub

                End If
                If useid = 3 Then
                    useid = 0
                    TextBox18.Select()
                    TextBox18.Focus()
                    TextBox18.SelectAll()
                    Label87.BackColor = Color.Red
                    Exit Sub

                End If



                ' The bar reaches 10 only when the duplicate check ran; with an unchanged key it
                ' goes from its previous value straight to 50.
                ProgressBar1.Value = 10
            End If
            ' sfraction is called with the department text and the typed id before the record is
            ' written, the same order sav_m uses before its insert.
            sfraction(ComboBox6.Text.Trim, TextBox19.Text.Trim)
            ' Arguments are positional, so the order of form values must match the parameter list
            ' of update_record exactly; sav_m passes the same list without se to insert_record, so
            ' a new field has to be added to both calls in the same place. Val turns numeric boxes
            ' into Double by reading only a leading number, so "12abc" becomes 12 and an empty or
            ' non-numeric box becomes 0.
            update_record("employee", se, TextBox19.Text.Trim, TextBox18.Text.Trim, ComboBox6.Text.Trim, namedd, des, level1, 0, TextBox15.Text.Trim, TextBox16.Text.Trim, TextBox17.Text, d_date2, TextBox19.Text.Trim, TextBox18.Text.Trim, ComboBox3.Text, ComboBox5.Text, TextBox5.Text.Trim, TextBox9.Text.Trim, Label31.Text, "", ComboBox4.Text.Trim, TextBox20.Text.Trim, d_date3, ComboBox2.Text.Trim, chh, Val(TextBox49.Text.Trim), rr1, TextBox6.Text.Trim, ComboBox1.Text.Trim, TextBox12.Text.Trim, TextBox10.Text.Trim, TextBox14.Text.Trim, TextBox67.Text.Trim, TextBox68.Text.Trim, TextBox13.Text.Trim, TextBox24.Text.Trim, TextBox23.Text.Trim, d_date4, TextBox29.Text.Trim, TextBox27.Text.Trim, d_date5, TextBox26.Text.Trim, d_date6, TextBox25.Text.Trim, d_date7, TextBox28.Text.Trim, TextBox32.Text.Trim, TextBox31.Text.Trim, d_date8, d_date9, TextBox30.Text.Trim, TextBox33.Text.Trim, TextBox37.Text.Trim, TextBox36.Text.Trim, d_date11, d_date10, ComboBox7.Text.Trim, TextBox34.Text.Trim, TextBox38.Text.Trim, TextBox41.Text.Trim, TextBox40.Text.Trim, d_date12, TextBox47.Text.Trim, TextBox4.Text.Trim, TextBox7.Text.Trim, Val(TextBox8.Text.Trim), ComboBox9.Text, d_date13, Val(Label106.Text.Trim), Val(TextBox35.Text.Trim), Val(TextBox48.Text.Trim), Val(TextBox50.Text.Trim), Val(TextBox51.Text.Trim), Val(TextBox52.Text.Trim), Val(TextBox53.Text.Trim), Val(Label113.Text.Trim), Val(TextBox54.Text.Trim), Val(TextBox55.Text.Trim), Val(TextBox57.Text.Trim), Val(TextBox56.Text.Trim), Val(TextBox58.Text.Trim), Val(Label115.Text.Trim), Val(Label125.Text.Trim), TextBox59.Text.Trim, ComboBox8.Text.Trim, TextBox60.Text.Trim, stst01, Label131.Text, Label133.Text, Label136.Text, Label140.Text, TextBox11.Text.Trim, d_date14, TextBox22.Text.Trim, TextBox65.Text.Trim, TextBox30.Text.Trim, ComboBox11.Text.Trim, Label132.Text, TextBox61.Text.Trim, TextBox62.Text.Trim, TextBox63.Text.Trim, TextBox66.Text.Trim, TextBox64.Text.Trim, chhh1, chhh4, chhh5, chhh6, chhh7, ComboBox12.Text, chhh8, TextBox69.Text.Trim, TextBox70.Text.Trim, rr2, "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "")
            ' Runs only for an existing agent name that actually changed; new_mat clears
            ' old_sales, so a blank form never reaches the renames below.
            If old_sales <> TextBox18.Text.Trim And old_sales <> "" Then
                ' Each of the three tables is read first and then updated row by row by serial, so
                ' every row is a separate statement and connection cycle with no shared
                ' transaction.
                strSQL8 = "select * from treetable where trea14 = @old"
                data_adapter8 = New SqlDataAdapter(strSQL8, CSUD)
                ' old_sales holds the agent name the record had before editing; rows still
                ' carrying that name are found here and rewritten to the trimmed text of
                ' TextBox18.
                data_adapter8.SelectCommand.Parameters.AddWithValue("@old", old_sales)
                data_set8 = New DataSet
                data_adapter8.Fill(data_set8)
                ' kk8 is the index of the last row, so the loop covers indexes 0 to kk8 inclusive;
                ' one matching row gives kk8 = 0 and a single pass.
                kk8 = data_set8.Tables(0).Rows.Count - 1
                ' With no matching rows kk8 is -1 and the loop body never runs.
                For i8 = 0 To kk8
                    data_row8 = data_set8.Tables(0).Rows(i8)
                    ser13 = data_row8.Item("serial")
                    ' The new name and the serial both travel as strings. If update_record16
                    ' throws, its rethrow skips the remaining rows and tables and reaches the
                    ' Catch of up_m, which shows a second message box, while the employee row
                    ' itself was already written by update_record.
                    update_record16("treetable", "trea14", TextBox18.Text.Trim, "serial", ser13)

                Next
                strSQL8 = "select * from bill2 where agent = @old"
                ' A fresh adapter and DataSet are built for bill2, so rows read from treetable
                ' never mix into this loop; kk8, data_row8 and ser13 are simply overwritten.
                data_adapter8 = New SqlDataAdapter(strSQL8, CSUD)
                data_adapter8.SelectCommand.Parameters.AddWithValue("@old", old_sales)
                data_set8 = New DataSet
                data_adapter8.Fill(data_set8)
                kk8 = data_set8.Tables(0).Rows.Count - 1
                For i8 = 0 To kk8
                    data_row8 = data_set8.Tables(0).Rows(i8)
                    ser13 = data_row8.Item("serial")
                    update_record16("bill2", "agent", TextBox18.Text.Trim, "serial", ser13)

                Next
                ' drarador36 is handled like the other two tables, matching taa09 against the old
                ' name; the tables are renamed in this fixed order, so a failure while renaming
                ' bill2 leaves drarador36 untouched.
                strSQL8 = "select * from drarador36 where taa09 = @old"
                data_adapter8 = New SqlDataAdapter(strSQL8, CSUD)
                data_adapter8.SelectCommand.Parameters.AddWithValue("@old", old_sales)
                data_set8 = New DataSet
                data_adapter8.Fill(data_set8)
                kk8 = data_set8.Tables(0).Rows.Count - 1
                For i8 = 0 To kk8
                    data_row8 = data_set8.Tables(0).Rows(i8)
                    ser13 = data_row8.Item("serial")
                    update_record16("drarador36", "taa09", TextBox18.Text.Trim, "serial", ser13)

                Next
            End If
            ' 50 is set whether or not any renames ran.
            ProgressBar1.Value = 50
            ' The tree is rebuilt here, so the node has to be searched only after this call;
            ' selecting earlier would point at replaced nodes.
            lode_tree()
            ' 75 marks the reload as finished before the node search starts.
            ProgressBar1.Value = 75
            ' In this method nodeup always contains " -", so this test always passes here.
            If nodeup <> "" Then

                ' select_node walks the rebuilt tree for a node whose text equals nodeup; when
                ' none matches, nothing is selected and no error is raised.
                select_node(nodeup)
                ' Giving TreeView1 the focus shows its selection highlight in the active color.
                TreeView1.Select()
            End If
            ProgressBar1.Value = 100
            ' 64 adds the information icon and 524288 turns on right-to-left reading.
            MsgBox("تمت عملية التعديل بنجاح", 64 + 524288, "تنبيه")
            ' MsgBox is modal, so the bar shows 100 until the user closes the message and only
            ' then drops back to 0.
            ProgressBar1.Value = 0

        Catch ex As Exception
            ' Style 48 shows the exclamation icon; each method here uses its own title text, so
            ' the box tells which handler caught the error.
            MsgBox(ex.Message, 48, "DorroRio - A1656")
        End Try
    End Sub
    ''' <summary>
    ''' update_record16 sets column t1 to t2 on every row whose column t3 equals t4. Both values are
    ''' sent as strings through AddWithValue, so SQL Server converts them for comparison and
    ''' assignment; a serial therefore arrives as text, and zero matching rows is not an error.
    ''' </summary>
    Public Sub update_record16(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String)
        ' Table and column names cannot be SQL parameters, so table_name, t1 and t3 are joined
        ' into the command text as given; only fixed names from code belong there, while the
        ' values travel as @t2 and @t4.
        Dim sqLstr As String = "update " & table_name & " set " & t1 & " = @t2 where " & t3 & " = @t4"
        ' The command borrows the connection of oCmd instead of opening its own, so it shares one
        ' connection object with any other code in the form that uses oCmd.
        Dim cmd As SqlCommand = New SqlCommand(sqLstr, oCmd.Connection)
        cmd.Parameters.AddWithValue("@t2", t2)
        cmd.Parameters.AddWithValue("@t4", t4)
        Try
            ' The connection is shared through oCmd, so it must be closed on entry; ADO.NET throws
            ' when Open is called on an open connection. Finally closes it again even after an
            ' error.
            oCmd.Connection.Open()
            ' ExecuteNonQuery returns the number of changed rows, which is discarded here.
            cmd.ExecuteNonQuery()
        Catch ex As Exception
            ' Errors are shown here and then rethrown, so a caller looping over rows stops; rows
            ' already updated stay changed.
            MsgBox(ex.Message, 48, "DorroRio - A4039")
            ' Throw without an argument rethrows the same exception with its original stack trace,
            ' so the caller's Catch receives the database error itself.
            Throw
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Depth-first search for a node by text; NFI is the shared stop flag and is reset before the
    ''' walk.
    ''' </summary>
    Sub select_node(ByVal nnode As String)
        NFI = 0
        ' Roots are tried in order and each subtree is searched fully before the next root, so
        ' when two nodes share the same text the first one in that order is selected.
        For Each objnode As TreeNode In TreeView1.Nodes
            select_node1(objnode, nnode)
            ' The outer loop stops at the first root whose subtree reported a match, so later
            ' roots are never visited.
            If NFI = 1 Then Exit For

        Next
    End Sub
    ''' <summary>
    ''' select_node1 tests n itself before its children, recursing one call per tree level, and
    ''' reports a hit only through NFI.
    ''' </summary>
    Sub select_node1(ByVal n As TreeNode, ByVal t1 As String)
        ' A match returns at once, before its children can reset NFI, so the loops stop there.
        If n.Text = t1 Then
            ' Setting SelectedNode also expands the node's parents and scrolls it into view;
            ' Expand then opens the node's own children.
            TreeView1.SelectedNode = n
            TreeView1.SelectedNode.Expand()
            NFI = 1
            Exit Sub
        Else
            ' Each non-matching node clears NFI, so the flag reads 1 only right after a match in
            ' the current chain of calls.
            NFI = 0
        End If
        For Each objnode As TreeNode In n.Nodes
            select_node1(objnode, t1)
            If NFI = 1 Then Exit For
        Next
    End Sub
    ''' <summary>
    ''' sav_m inserts the card as a new employee: it runs the same duplicate check as up_m with
    ''' serial 0, writes the row, clears most fields, proposes the next id and reloads the tree
    ''' without reselecting anything.
    ''' </summary>
    Sub sav_m()
        Try


            ' The employee is saved under the code as typed (TextBox19), which namedd also holds.
            namedd = TextBox18.Text.Trim & " -" & TextBox19.Text.Trim

            ' Empty so nothing is reselected after a new record is saved.
            nodeup = ""
            ' Serial 0 is passed because the new record has none yet.
            chk_name(TextBox19.Text.Trim, TextBox18.Text.Trim, 0)
            ' A rejected save returns before anything is written, so the card keeps everything the
            ' user typed and only the offending box is highlighted.
            If useid = 1 Then
                useid = 0
                TextBox19.Select()
                TextBox19.Focus()
                TextBox19.SelectAll()
                Label88.BackColor = Color.Red
                Exit Sub

            End If
            If useid = 3 Then
                useid = 0
                TextBox18.Select()
                TextBox18.Focus()
                TextBox18.SelectAll()
                Label87.BackColor = Color.Red
                Exit Sub

            End If
            ProgressBar1.Value = 10
            sfraction(ComboBox6.Text.Trim, TextBox19.Text.Trim)
            ProgressBar1.Value = 30

            ' The bar is set to 10, 30 and 50 in direct succession, then to 90 after the insert
            ' and to 20 before lode_tree, so it moves backwards before the tree reloads.
            ProgressBar1.Value = 50
            ' insert_record gets the same positional list that up_m gives update_record, minus the
            ' serial, since the new row has none yet; the two lists have to stay in step.
            insert_record("employee", TextBox19.Text.Trim, TextBox18.Text.Trim, ComboBox6.Text.Trim, namedd, des, level1, 0, TextBox15.Text.Trim, TextBox16.Text.Trim, TextBox17.Text, d_date2, TextBox19.Text.Trim, TextBox18.Text.Trim, ComboBox3.Text, ComboBox5.Text, TextBox5.Text.Trim, TextBox9.Text.Trim, Label31.Text, "", ComboBox4.Text.Trim, TextBox20.Text.Trim, d_date3, ComboBox2.Text.Trim, chh, Val(TextBox49.Text.Trim), rr1, TextBox6.Text.Trim, ComboBox1.Text.Trim, TextBox12.Text.Trim, TextBox10.Text.Trim, TextBox14.Text.Trim, TextBox67.Text.Trim, TextBox68.Text.Trim, TextBox13.Text.Trim, TextBox24.Text.Trim, TextBox23.Text.Trim, d_date4, TextBox29.Text.Trim, TextBox27.Text.Trim, d_date5, TextBox26.Text.Trim, d_date6, TextBox25.Text.Trim, d_date7, TextBox28.Text.Trim, TextBox32.Text.Trim, TextBox31.Text.Trim, d_date8, d_date9, TextBox30.Text.Trim, TextBox33.Text.Trim, TextBox37.Text.Trim, TextBox36.Text.Trim, d_date11, d_date10, ComboBox7.Text.Trim, TextBox34.Text.Trim, TextBox38.Text.Trim, TextBox41.Text.Trim, TextBox40.Text.Trim, d_date12, TextBox47.Text.Trim, TextBox4.Text.Trim, TextBox7.Text.Trim, Val(TextBox8.Text.Trim), ComboBox9.Text, d_date13, Val(Label106.Text.Trim), Val(TextBox35.Text.Trim), Val(TextBox48.Text.Trim), Val(TextBox50.Text.Trim), Val(TextBox51.Text.Trim), Val(TextBox52.Text.Trim), Val(TextBox53.Text.Trim), Val(Label113.Text.Trim), Val(TextBox54.Text.Trim), Val(TextBox55.Text.Trim), Val(TextBox57.Text.Trim), Val(TextBox56.Text.Trim), Val(TextBox58.Text.Trim), Val(Label115.Text.Trim), Val(Label125.Text.Trim), TextBox59.Text.Trim, ComboBox8.Text.Trim, TextBox60.Text.Trim, stst01, Label131.Text, Label133.Text, Label136.Text, Label140.Text, TextBox11.Text.Trim, d_date14, TextBox22.Text.Trim, TextBox65.Text.Trim, TextBox30.Text.Trim, ComboBox11.Text.Trim, Label132.Text, TextBox61.Text.Trim, TextBox62.Text.Trim, TextBox63.Text.Trim, TextBox66.Text.Trim, TextBox64.Text.Trim, chhh1, chhh4, chhh5, chhh6, chhh7, ComboBox12.Text, chhh8, TextBox69.Text.Trim, TextBox70.Text.Trim, rr2, "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "")
            ' 90 is reached only when insert_record returned without throwing; an exception from
            ' it goes straight to the outer Catch and the card keeps its contents.
            ProgressBar1.Value = 90
            ' Clearing the form has its own handler, so a failure here only refocuses the id box;
            ' the record is already inserted and the tree still reloads.
            Try
                ' Clearing selected_mat detaches the card from any loaded record, as new_mat does.
                selected_mat = ""
                RadioButton1.Checked = True
                RadioButton9.Checked = True
                TextBox1.Text = ""
                TextBox2.Text = ""
                TextBox16.Text = ""
                TextBox15.Text = ""
                TextBox16.Text = ""
                TextBox17.Text = ""

                ' Date pickers go back to the current date and time rather than to an empty value,
                ' since a DateTimePicker always holds a date.
                DateTimePicker2.Value = Now
                DateTimePicker15.Value = Now
                DateTimePicker14.Value = Now

                ' TextBox19 is not cleared along with the name box, because new_id below reads the
                ' code it still holds.
                TextBox18.Text = ""
                ComboBox3.Text = ""
                ComboBox5.Text = ""
                TextBox5.Text = ""
                TextBox9.Text = ""
                Label31.Text = ""
                ComboBox4.Text = ""
                TextBox20.Text = ""
                DateTimePicker3.Value = Now
                ComboBox2.Text = ""
                ' chh and rr1 go back to 1, the same defaults new_mat sets, because the save calls
                ' read these fields rather than the controls.
                chh = 1
                TextBox49.Text = "0"
                rr1 = 1
                TextBox6.Text = ""
                TextBox11.Text = ""
                TextBox22.Text = ""
                TextBox25.Text = ""
                TextBox30.Text = ""
                TextBox61.Text = ""
                TextBox62.Text = ""
                TextBox63.Text = ""
                TextBox66.Text = ""
                TextBox64.Text = ""
                ' Each check box is cleared together with its chhh field, since insert_record and
                ' update_record receive the chhh fields and not the check boxes themselves.
                CheckBox1.Checked = False
                chhh1 = 0
                CheckBox4.Checked = False
                chhh4 = 0

                CheckBox5.Checked = False
                chhh5 = 0
                CheckBox6.Checked = False
                chhh6 = 0
                CheckBox7.Checked = False
                chhh7 = 0
                ComboBox1.Text = ""
                TextBox12.Text = ""
                TextBox10.Text = ""
                TextBox14.Text = ""
                TextBox67.Text = ""
                TextBox68.Text = ""
                TextBox13.Text = ""
                TextBox24.Text = ""
                TextBox23.Text = ""
                DateTimePicker4.Value = Now
                TextBox29.Text = ""
                TextBox27.Text = ""
                DateTimePicker5.Value = Now
                TextBox26.Text = ""
                DateTimePicker6.Value = Now
                TextBox25.Text = ""
                DateTimePicker7.Value = Now
                TextBox28.Text = ""

                TextBox32.Text = ""
                TextBox31.Text = ""
                DateTimePicker8.Value = Now
                DateTimePicker9.Value = Now
                TextBox30.Text = ""

                TextBox33.Text = ""
                TextBox37.Text = ""
                TextBox36.Text = ""
                DateTimePicker10.Value = Now
                DateTimePicker11.Value = Now
                ComboBox7.Text = ""
                TextBox34.Text = ""
                TextBox38.Text = ""
                TextBox41.Text = ""
                TextBox40.Text = ""
                DateTimePicker12.Value = Now
                TextBox47.Text = ""
                TextBox4.Text = ""
                ' The next id is built from ComboBox6, which this block leaves as is, so a further
                ' entry keeps the same selection.
                TextBox19.Text = new_id(ComboBox6.Text.Trim, TextBox19.Text.Trim, "M")
                ' The card switches to TabPage3 once the fields are cleared.
                TabControl1.SelectTab(TabPage3)
            Catch ex As Exception

                ' The error is swallowed without a message; only the id box is focused and its
                ' text selected.
                TextBox19.Select()
                TextBox19.Focus()
                TextBox19.SelectAll()
            End Try
            ProgressBar1.Value = 20

            ' lode_tree is the last step, so the new employee appears in the tree only after both
            ' the insert and the clearing have finished.
            lode_tree()

        Catch ex As Exception
            MsgBox(ex.Message, 48, "DorroRio - A1666")
        End Try
    End Sub
    ''' <summary>
    ''' new_mat resets every card control to its blank or default value and clears the shared flags
    ''' that the save calls read; it calls neither insert_record nor update_record.
    ''' </summary>
    Sub new_mat()
        ' Clearing selected_mat and old_sales puts the form in new-record state, so a following
        ' save inserts instead of renaming linked rows.
        selected_mat = ""
        RadioButton1.Checked = True
        RadioButton9.Checked = True
        TextBox1.Text = ""
        TextBox2.Text = ""
        TextBox16.Text = ""
        TextBox15.Text = ""
        TextBox16.Text = ""
        TextBox17.Text = ""

        DateTimePicker2.Value = Now
        DateTimePicker15.Value = Now
        DateTimePicker14.Value = Now

        TextBox19.Text = ""
        TextBox18.Text = ""
        old_sales = ""
        ComboBox11.Text = ""
        ComboBox3.Text = ""
        ComboBox5.Text = ""
        TextBox5.Text = ""
        TextBox9.Text = ""
        Label31.Text = ""
        ComboBox6.Text = ""
        ' lod_c6 is called right after ComboBox6 is emptied, so it runs with a blank department
        ' text.
        lod_c6()

        ComboBox4.Text = ""
        TextBox20.Text = ""
        DateTimePicker3.Value = Now
        ComboBox2.Text = ""
        chh = 1
        TextBox49.Text = "0"
        rr1 = 1
        TextBox6.Text = ""
        TextBox11.Text = ""
        TextBox22.Text = ""
        TextBox25.Text = ""
        TextBox30.Text = ""
        TextBox61.Text = ""
        TextBox62.Text = ""
        TextBox63.Text = ""
        TextBox66.Text = ""
        TextBox64.Text = ""
        ComboBox1.Text = ""
        TextBox12.Text = ""
        TextBox10.Text = ""
        TextBox14.Text = ""
        TextBox67.Text = ""
        TextBox68.Text = ""
        TextBox13.Text = ""
        TextBox24.Text = ""
        TextBox23.Text = ""
        DateTimePicker4.Value = Now
        TextBox29.Text = ""
        TextBox27.Text = ""
        DateTimePicker5.Value = Now
        TextBox26.Text = ""
        DateTimePicker6.Value = Now
        TextBox25.Text = ""
        DateTimePicker7.Value = Now
        TextBox28.Text = ""

        TextBox32.Text = ""
        TextBox31.Text = ""
        DateTimePicker8.Value = Now
        DateTimePicker9.Value = Now
        TextBox30.Text = ""

        TextBox33.Text = ""
        TextBox37.Text = ""
        TextBox36.Text = ""
        DateTimePicker10.Value = Now
        DateTimePicker11.Value = Now
        ComboBox7.Text = ""
        TextBox34.Text = ""
        TextBox38.Text = ""
        TextBox41.Text = ""
        TextBox40.Text = ""
        DateTimePicker12.Value = Now
        TextBox47.Text = ""
        TextBox4.Text = ""

        TextBox1.Text = ""
        TextBox2.Text = ""
        TextBox3.Text = ""
        ' The three list boxes are hidden so none stays open over the blank card.
        ListBox1.Visible = False
        ListBox2.Visible = False
        ListBox22.Visible = False
        CheckBox1.Checked = False
        chhh1 = 0
        CheckBox4.Checked = False
        chhh4 = 0

        CheckBox5.Checked = False
        chhh5 = 0
        CheckBox6.Checked = False
        chhh6 = 0
        CheckBox7.Checked = False
        chhh7 = 0
        ' RadioButton3 is checked so its option group starts from the same choice on every new
        ' card.
        RadioButton3.Checked = True
        TextBox7.Text = ""
        ' TextBox59 starts at "1", unlike the other numeric boxes, which start at "0".
        TextBox59.Text = "1"
        DateTimePicker13.Value = Now
        ' ComboBox9 gets a fixed default text, which is saved as is unless the user changes it.
        ComboBox9.Text = "شهري"
        ' Numeric boxes are set to "0" so that Val reads 0 from them when the card is saved;
        ' TextBox14 was emptied above and is given "0" here.
        TextBox14.Text = "0"
        TextBox8.Text = "0"
        TextBox35.Text = "0"
        TextBox48.Text = "0"
        TextBox50.Text = "0"
        TextBox51.Text = "0"
        TextBox52.Text = "0"
        TextBox53.Text = "0"
        TextBox54.Text = "0"
        TextBox55.Text = "0"
        TextBox57.Text = "0"
        TextBox56.Text = "0"
        TextBox58.Text = "0"
        ' The numeric 0 is converted implicitly to the text "0".
        Label106.Text = 0
        Label113.Text = 0
        Label115.Text = 0
        Label125.Text = 0
        TextBox60.Text = ""
        ComboBox8.Text = ""
        ' Throws if ComboBox10 has no items.
        ComboBox10.Text = ComboBox10.Items(0)
        ' Label149 is set to "N"; none of the methods here read it.
        Label149.Text = "N"
        ' TextBox8 ends up empty after being set to "0" above; Val turns the empty text into 0
        ' when the record is saved.
        TextBox8.Text = ""
        DateTimePicker13.Value = Now
    End Sub

    ''' <summary>
    ''' New card: new_mat empties the card and puts the form in new-record state.
    ''' </summary>
    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        new_mat()
    End Sub

    ''' <summary>
    ''' Proposes the next code under the department f_name in the employee tree ("M" an employee,
    ''' "G" a department), as Form104's new_id does for the item tree; cutnum finds the carry.
    ''' </summary>
    Public Function new_id(ByVal f_name As String, ByVal last_id As String, ByVal t1 As String) As String
        Try

            ' In Visual Basic a string compares equal to Nothing when it is empty, so both a null
            ' and an empty f_name skip the lookups and increment last_id directly.
            If Not f_name = Nothing Then
                ' The parent is found by ecom, the same composite key column the employee lookup
                ' in up_m uses, with f_name being the department text taken from ComboBox6.
                strSQL1 = "select * from employee where ecom=@mcom"
                data_adapter1 = New SqlClient.SqlDataAdapter(strSQL1, CSUD)
                data_adapter1.SelectCommand.Parameters.AddWithValue("@mcom", f_name)
                data_set1 = New DataSet
                data_adapter1.Fill(data_set1)
                ' kk1 is the index of the last row, so 0 means exactly one parent row matched.
                kk1 = data_set1.Tables(0).Rows.Count - 1
                ' frak and fnumbr are refreshed only when the parent lookup returns exactly one
                ' row. Otherwise the values these fields already hold are used below.
                If kk1 = 0 Then
                    data_row1 = data_set1.Tables(0).Rows(kk1)

                    ' fraction is the parent's prefix for the LIKE search below, and enumber is
                    ' its code, the base for a first child.
                    frak = data_row1.Item("fraction")
                    fnumbr = data_row1.Item("enumber")

                End If

                ' SQL binds AND before OR, so every alternative repeats the fraction and eprime
                ' conditions. Dropping them from any alternative would match rows under other
                ' parents.
                If t1 = "M" Then
                    ' eprime must equal f_name, so only rows recorded under this parent count,
                    ' while the fraction prefix keeps the search inside the parent's branch.
                    strSQL2 = "select * from employee where fraction like @frak and chek = 1 and eprime = @fname or fraction like @frak and chek = 4 and eprime = @fname or fraction like @frak and " +
                        "chek = 5 and eprime = @fname order by fraction asc"
                ElseIf t1 = "G" Then
                    ' This query takes the same children as the "M" query with the chek test
                    ' inverted, so each kind is numbered from its own last child.
                    strSQL2 = "select * from employee where fraction like @frak and chek <> 1 and chek <> 4 and chek <> 5 and eprime = @fname order by fraction asc "
                End If

                ' strSQL2 is a shared field, so for t1 other than "M" or "G" it still holds the
                ' query text of an earlier call.
                data_adapter2 = New SqlClient.SqlDataAdapter(strSQL2, CSUD)
                ' The trailing % turns LIKE into a prefix match, so every row whose fraction
                ' starts with the parent's fraction is a candidate.
                data_adapter2.SelectCommand.Parameters.AddWithValue("@frak", frak & "%")
                data_adapter2.SelectCommand.Parameters.AddWithValue("@fname", f_name)
                data_set2 = New DataSet
                ' Fill returns every candidate child of the chosen kind, but only the last row is
                ' used below.
                data_adapter2.Fill(data_set2)
                ' Rows come back sorted by fraction ascending, so the last index holds the
                ' highest fraction, and its enumber is the code to increment.
                kk2 = data_set2.Tables(0).Rows.Count - 1

                If kk2 >= 0 Then
                    data_row2 = data_set2.Tables(0).Rows(kk2)
                    lnumbr = data_row2.Item("enumber")
                ElseIf kk2 < 0 Then
                    ' There is no child of this kind yet, which the first-child rule below
                    ' handles.
                    lnumbr = ""
                End If

            Else
                lnumbr = last_id
            End If

            If lnumbr = "" Then
                ' A first child is the parent code plus "001" for "M" or "01" for "G". For
                ' example, parent "12" gives "12001" or "1201".
                If t1 = "M" Then
                    ' & converts the integer 1 to text, so the pieces are joined as strings rather
                    ' than added.
                    lnumbr = fnumbr & "00" & (1)
                    new_id1 = lnumbr
                ElseIf t1 = "G" Then
                    lnumbr = fnumbr & "0" & (1)
                    new_id1 = lnumbr
                End If
            Else
                ' Only the last character decides the path: a trailing "9" needs a carry, and
                ' anything else is bumped by one character code.
                xx = lnumbr.Substring(lnumbr.Length - 1, 1)

                If xx = "9" Then
                    ' These are shared fields, so they are cleared first. Otherwise a shorter code
                    ' would leave characters from an earlier call in the slots it does not fill.
                    xx1 = Nothing
                    xx2 = Nothing
                    xx3 = Nothing
                    xx4 = Nothing
                    xx5 = Nothing
                    xx6 = Nothing

                    ' xx1 is the second-to-last character, xx2 the third-to-last, and so on. cuti
                    ' becomes k for the nearest xxk, moving left, for which cutnum returns "st",
                    ' or 0 if none does. Later checks run only while cuti is still 0, so the first
                    ' match wins.
                    If lnumbr.Length = 2 Then
                        ' xxx records the code length, capped at 7 for longer codes, and selects
                        ' the rollover branch further down.
                        xxx = 2
                        xx1 = lnumbr.Substring(lnumbr.Length - 2, 1)
                        nt = cutnum(xx1)
                        If nt = "st" Then
                            cuti = 1
                        Else
                            cuti = 0
                        End If
                    ElseIf lnumbr.Length = 3 Then
                        xxx = 3
                        xx1 = lnumbr.Substring(lnumbr.Length - 2, 1)
                        nt = cutnum(xx1)
                        If nt = "st" Then
                            cuti = 1
                        Else
                            cuti = 0
                        End If
                        xx2 = lnumbr.Substring(lnumbr.Length - 3, 1)
                        If cuti = 0 Then
                            nt = cutnum(xx2)
                            If nt = "st" Then
                                cuti = 2
                            Else
                                cuti = 0
                            End If
                        End If
                    ElseIf lnumbr.Length = 4 Then
                        xxx = 4
                        ' Trace for "1299", assuming cutnum returns "st" for none of its
                        ' characters: xx1 is "9", xx2 "2", xx3 "1", cuti stays 0 and xxx is 4.
                        xx1 = lnumbr.Substring(lnumbr.Length - 2, 1)
                        nt = cutnum(xx1)
                        If nt = "st" Then
                            cuti = 1
                        Else
                            cuti = 0
                        End If
                        xx2 = lnumbr.Substring(lnumbr.Length - 3, 1)
                        If cuti = 0 Then
                            nt = cutnum(xx2)
                            If nt = "st" Then
                                cuti = 2
                            Else
                                cuti = 0
                            End If
                        End If
                        xx3 = lnumbr.Substring(lnumbr.Length - 4, 1)
                        If cuti = 0 Then
                            nt = cutnum(xx3)
                            If nt = "st" Then
                                cuti = 3
                            Else
                                cuti = 0
                            End If
                        End If
                    ElseIf lnumbr.Length = 5 Then
                        xxx = 5
                        xx1 = lnumbr.Substring(lnumbr.Length - 2, 1)
                        nt = cutnum(xx1)
                        If nt = "st" Then
                            cuti = 1
                        Else
                            cuti = 0
                        End If
                        xx2 = lnumbr.Substring(lnumbr.Length - 3, 1)
                        If cuti = 0 Then
                            nt = cutnum(xx2)
                            If nt = "st" Then
                                cuti = 2
                            Else
                                cuti = 0
                            End If
                        End If
                        xx3 = lnumbr.Substring(lnumbr.Length - 4, 1)
                        If cuti = 0 Then
                            nt = cutnum(xx3)
                            If nt = "st" Then
                                cuti = 3
                            Else
                                cuti = 0
                            End If
                        End If
                        xx4 = lnumbr.Substring(lnumbr.Length - 5, 1)
                        If cuti = 0 Then
                            nt = cutnum(xx4)
                            If nt = "st" Then
                                cuti = 4
                            Else
                                cuti = 0
                            End If
                        End If
                    ElseIf lnumbr.Length = 6 Then
                        xxx = 6
                        xx1 = lnumbr.Substring(lnumbr.Length - 2, 1)
                        nt = cutnum(xx1)
                        If nt = "st" Then
                            cuti = 1
                        Else
                            cuti = 0
                        End If
                        xx2 = lnumbr.Substring(lnumbr.Length - 3, 1)
                        If cuti = 0 Then
                            nt = cutnum(xx2)
                            If nt = "st" Then
                                cuti = 2
                            Else
                                cuti = 0
                            End If
                        End If
                        xx3 = lnumbr.Substring(lnumbr.Length - 4, 1)
                        If cuti = 0 Then
                            nt = cutnum(xx3)
                            If nt = "st" Then
                                cuti = 3
                            Else
                                cuti = 0
                            End If
                        End If
                        xx4 = lnumbr.Substring(lnumbr.Length - 5, 1)
                        If cuti = 0 Then
                            nt = cutnum(xx4)
                            If nt = "st" Then
                                cuti = 4
                            Else
                                cuti = 0
                            End If
                        End If
                        xx5 = lnumbr.Substring(lnumbr.Length - 6, 1)
                        If cuti = 0 Then
                            nt = cutnum(xx5)
                            If nt = "st" Then
                                cuti = 5
                            Else
                                cuti = 0
                            End If
                        End If
                    ElseIf lnumbr.Length >= 7 Then
                        ' Codes of seven or more characters are treated alike: only their last
                        ' seven characters are inspected.
                        xxx = 7
                        xx1 = lnumbr.Substring(lnumbr.Length - 2, 1)
                        nt = cutnum(xx1)
                        If nt = "st" Then
                            cuti = 1
                        Else
                            cuti = 0
                        End If
                        xx2 = lnumbr.Substring(lnumbr.Length - 3, 1)
                        If cuti = 0 Then
                            nt = cutnum(xx2)
                            If nt = "st" Then
                                cuti = 2
                            Else
                                cuti = 0
                            End If
                        End If
                        xx3 = lnumbr.Substring(lnumbr.Length - 4, 1)
                        If cuti = 0 Then
                            nt = cutnum(xx3)
                            If nt = "st" Then
                                cuti = 3
                            Else
                                cuti = 0
                            End If
                        End If
                        xx4 = lnumbr.Substring(lnumbr.Length - 5, 1)
                        If cuti = 0 Then
                            nt = cutnum(xx4)
                            If nt = "st" Then
                                cuti = 4
                            Else
                                cuti = 0
                            End If
                        End If
                        xx5 = lnumbr.Substring(lnumbr.Length - 6, 1)
                        If cuti = 0 Then
                            nt = cutnum(xx5)
                            If nt = "st" Then
                                cuti = 5
                            Else
                                cuti = 0
                            End If
                        End If
                        xx6 = lnumbr.Substring(lnumbr.Length - 7, 1)
                        If cuti = 0 Then
                            nt = cutnum(xx6)
                            If nt = "st" Then
                                cuti = 6
                            Else
                                cuti = 0
                            End If
                        End If
                    End If

                    If (AscW(xx) >= 65 And AscW(xx) <= 90) Or (AscW(xx) >= 97 And AscW(xx) <= 122) Then
                        If xx = "z" Then
                            new_id1 = lnumbr.Substring(0, lnumbr.Length - 1) & "aa"
                        ElseIf xx = "Z" Then
                            new_id1 = lnumbr.Substring(0, lnumbr.Length - 1) & "AA"
                        Else
                            new_id1 = lnumbr.Substring(0, lnumbr.Length - 1) & Chr(AscW(xx) + 1)
                        End If
                    Else
                        ' This is the "9" rollover. With cuti = 0 the scanned characters form one
                        ' number that is incremented with carry, each digit raised through its
                        ' character code: "129" gives "130", "199" gives "200" and "999" gives
                        ' "1000". Tests such as xx1 < 9 convert the one-character string to a
                        ' number, so a non-digit there raises an exception and ends in the Catch.
                        If xxx = 2 Then
                            If cuti = 0 Then
                                ' For "39", xx1 is "3", so the result is "4" & "0", giving "40";
                                ' for "99" it is "100".
                                If xx1 < 9 Then
                                    new_id1 = Chr(AscW(xx1) + 1) & "0"
                                ElseIf xx1 = 9 Then
                                    new_id1 = "100"
                                End If
                            ElseIf cuti = 1 Then
                                Dim new_fn As String
                                ' new_fn keeps lnumbr without its last cuti characters; with cuti
                                ' 1 only the trailing "9" is dropped, so "A9" with cutnum
                                ' reporting "st" for "A" becomes "A10".
                                new_fn = lnumbr.Substring(0, lnumbr.Length - cuti)
                                new_id1 = new_fn & "10"
                            End If
                        ElseIf xxx = 3 Then
                            If cuti = 0 Then
                                If xx2 < 9 And xx1 < 9 Then
                                    new_id1 = xx2 & Chr(AscW(xx1) + 1) & "0"
                                ElseIf xx2 < 9 And xx1 = 9 Then
                                    new_id1 = Chr(AscW(xx2) + 1) & "00"
                                ElseIf xx2 = 9 And xx1 = 9 Then
                                    new_id1 = "1000"
                                End If
                            ElseIf cuti = 1 Then
                                Dim new_fn As String
                                new_fn = lnumbr.Substring(0, lnumbr.Length - cuti)
                                new_id1 = new_fn & "10"
                            ElseIf cuti = 2 Then
                                Dim new_fn As String
                                ' With cuti 2 the last two characters are dropped and the
                                ' character cutnum reported is kept: "A19" with "st" for "A" gives
                                ' new_fn "A" and the result "A20".
                                new_fn = lnumbr.Substring(0, lnumbr.Length - cuti)
                                If xx1 < 9 Then
                                    new_id1 = new_fn & Chr(AscW(xx1) + 1) & "0"
                                ElseIf xx1 = 9 Then
                                    ' When xx1 is also "9", as in "A99" with "st" for "A", the
                                    ' result is "A100".
                                    new_id1 = new_fn & "100"
                                End If
                            End If
                        ElseIf xxx = 4 Then
                            If cuti = 0 Then
                                If xx3 < 9 And xx2 < 9 And xx1 < 9 Then
                                    new_id1 = xx3 & xx2 & Chr(AscW(xx1) + 1) & "0"
                                ElseIf xx3 < 9 And xx2 < 9 And xx1 = 9 Then
                                    ' For "1299" from the trace above, xx3 "1" and xx2 "2" are
                                    ' below 9 and xx1 is 9, so the result is "1" & "3" & "00",
                                    ' that is "1300".
                                    new_id1 = xx3 & Chr(AscW(xx2) + 1) & "00"
                                ElseIf xx3 < 9 And xx2 = 9 And xx1 = 9 Then
                                    new_id1 = Chr(AscW(xx3) + 1) & "000"
                                ElseIf xx3 = 9 And xx2 = 9 And xx1 = 9 Then
                                    new_id1 = "10000"
                                End If
                            ElseIf cuti = 1 Then
                                Dim new_fn As String
                                new_fn = lnumbr.Substring(0, lnumbr.Length - cuti)
                                new_id1 = new_fn & "10"
                            ElseIf cuti = 2 Then
                                Dim new_fn As String
                                new_fn = lnumbr.Substring(0, lnumbr.Length - cuti)
                                If xx1 < 9 Then
                                    ' For a four-character code and cuti 2, new_fn is all but the
                                    ' last two characters, so "AB19" with "st" for "B" gives
                                    ' "AB20".
                                    new_id1 = new_fn & Chr(AscW(xx1) + 1) & "0"
                                ElseIf xx1 = 9 Then
                                    new_id1 = new_fn & "100"
                                End If
                            ElseIf cuti = 3 Then
                                Dim new_fn As String
                                ' "B129" with "st" only for "B" gives cuti 3 and new_fn "B"; xx2
                                ' "1" and xx1 "2" are below 9, so the result is "B130".
                                new_fn = lnumbr.Substring(0, lnumbr.Length - cuti)
                                If xx2 < 9 And xx1 < 9 Then
                                    new_id1 = new_fn & xx2 & Chr(AscW(xx1) + 1) & "0"
                                ElseIf xx2 < 9 And xx1 = 9 Then
                                    new_id1 = new_fn & Chr(AscW(xx2) + 1) & "00"
                                ElseIf xx2 = 9 And xx1 = 9 Then
                                    new_id1 = new_fn & "1000"
                                End If
                            ElseIf cuti = 4 Then
                                Dim new_fn As String
                                new_fn = lnumbr.Substring(0, lnumbr.Length - cuti)
                                If xx3 < 9 And xx2 < 9 And xx1 < 9 Then
                                    new_id1 = new_fn & xx2 & Chr(AscW(xx1) + 1) & "0"
                                ElseIf xx2 < 9 And xx1 = 9 Then
                                    new_id1 = new_fn & Chr(AscW(xx2) + 1) & "00"
                                ElseIf xx2 = 9 And xx1 = 9 Then
                                    new_id1 = new_fn & "1000"
                                End If
                            End If
                        ElseIf xxx = 5 Then
                            If cuti = 0 Then
                                If xx4 < 9 And xx3 < 9 And xx2 < 9 And xx1 < 9 Then
                                    ' With five characters and cuti 0, "12349" gives xx4 "1", xx3
                                    ' "2", xx2 "3", xx1 "4" and the result "12350".
                                    new_id1 = xx4 & xx3 & xx2 & Chr(AscW(xx1) + 1) & "0"
                                ElseIf xx4 < 9 And xx3 < 9 And xx2 < 9 And xx1 = 9 Then
                                    new_id1 = xx4 & xx3 & Chr(AscW(xx2) + 1) & "00"
                                ElseIf xx4 < 9 And xx3 < 9 And xx2 = 9 And xx1 = 9 Then
                                    new_id1 = xx4 & Chr(AscW(xx3) + 1) & "000"
                                ElseIf xx4 < 9 And xx3 = 9 And xx2 = 9 And xx1 = 9 Then
                                    new_id1 = Chr(AscW(xx4) + 1) & "0000"
                                ElseIf xx4 = 9 And xx3 = 9 And xx2 = 9 And xx1 = 9 Then
                                    ' Five nines, "99999", become "100000", one character longer
                                    ' than the code it replaces.
                                    new_id1 = "100000"
                                End If
                            ElseIf cuti = 1 Then
                                Dim new_fn As String
                                new_fn = lnumbr.Substring(0, lnumbr.Length - cuti)
                                new_id1 = new_fn & "10"
                            ElseIf cuti = 2 Then
                                Dim new_fn As String
                                new_fn = lnumbr.Substring(0, lnumbr.Length - cuti)
                                If xx1 < 9 Then
                                    new_id1 = new_fn & Chr(AscW(xx1) + 1) & "0"
                                ElseIf xx1 = 9 Then
                                    new_id1 = new_fn & "100"
                                End If
                            ElseIf cuti = 3 Then
                                Dim new_fn As String
                                new_fn = lnumbr.Substring(0, lnumbr.Length - cuti)
                                If xx2 < 9 And xx1 < 9 Then
                                    new_id1 = new_fn & xx2 & Chr(AscW(xx1) + 1) & "0"
                                ElseIf xx2 < 9 And xx1 = 9 Then
                                    new_id1 = new_fn & Chr(AscW(xx2) + 1) & "00"
                                ElseIf xx2 = 9 And xx1 = 9 Then
                                    new_id1 = new_fn & "1000"
                                End If
                            ElseIf cuti = 4 Then
                                Dim new_fn As String
                                new_fn = lnumbr.Substring(0, lnumbr.Length - cuti)
                                If xx3 < 9 And xx2 < 9 And xx1 < 9 Then
                                    ' "C1239" with "st" only for "C" gives cuti 4 and new_fn "C";
                                    ' xx3 "1", xx2 "2" and xx1 "3" are below 9, so the result is
                                    ' "C1240".
                                    new_id1 = new_fn & xx3 & xx2 & Chr(AscW(xx1) + 1) & "0"
                                ElseIf xx3 < 9 And xx2 < 9 And xx1 = 9 Then
                                    new_id1 = new_fn & xx3 & Chr(AscW(xx2) + 1) & "00"
                                ElseIf xx3 < 9 And xx2 = 9 And xx1 = 9 Then
                                    new_id1 = new_fn & Chr(AscW(xx3) + 1) & "000"
                                ElseIf xx3 = 9 And xx2 = 9 And xx1 = 9 Then
                                    new_id1 = new_fn & "10000"
                                End If
                            End If
                        ElseIf xxx = 6 Then
                            If cuti = 0 Then
                                If xx5 < 9 And xx4 < 9 And xx3 < 9 And xx2 < 9 And xx1 < 9 Then
                                    ' With six characters and cuti 0, "123459" gives the result
                                    ' "123460".
                                    new_id1 = xx5 & xx4 & xx3 & xx2 & Chr(AscW(xx1) + 1) & "0"
                                ElseIf xx5 < 9 And xx4 < 9 And xx3 < 9 And xx2 < 9 And xx1 = 9 Then
                                    new_id1 = xx5 & xx4 & xx3 & Chr(AscW(xx2) + 1) & "00"
                                ElseIf xx5 < 9 And xx4 < 9 And xx3 < 9 And xx2 = 9 And xx1 = 9 Then
                                    new_id1 = xx5 & xx4 & Chr(AscW(xx3) + 1) & "000"
                                ElseIf xx5 < 9 And xx4 < 9 And xx3 = 9 And xx2 = 9 And xx1 = 9 Then
                                    new_id1 = xx5 & Chr(AscW(xx4) + 1) & "0000"
                                ElseIf xx5 < 9 And xx4 = 9 And xx3 = 9 And xx2 = 9 And xx1 = 9 Then
                                    new_id1 = Chr(AscW(xx5) + 1) & "00000"
                                ElseIf xx5 = 9 And xx4 = 9 And xx3 = 9 And xx2 = 9 And xx1 = 9 Then
                                    new_id1 = "1000000"
                                End If
                            ElseIf cuti = 1 Then
                                Dim new_fn As String
                                new_fn = lnumbr.Substring(0, lnumbr.Length - cuti)
                                new_id1 = new_fn & "10"
                            ElseIf cuti = 2 Then
                                Dim new_fn As String
                                new_fn = lnumbr.Substring(0, lnumbr.Length - cuti)
                                If xx1 < 9 Then
                                    new_id1 = new_fn & Chr(AscW(xx1) + 1) & "0"
                                ElseIf xx1 = 9 Then
                                    new_id1 = new_fn & "100"
                                End If
                            ElseIf cuti = 3 Then
                                Dim new_fn As String
                                new_fn = lnumbr.Substring(0, lnumbr.Length - cuti)
                                If xx2 < 9 And xx1 < 9 Then
                                    new_id1 = new_fn & xx2 & Chr(AscW(xx1) + 1) & "0"
                                ElseIf xx2 < 9 And xx1 = 9 Then
                                    new_id1 = new_fn & Chr(AscW(xx2) + 1) & "00"
                                ElseIf xx2 = 9 And xx1 = 9 Then
                                    new_id1 = new_fn & "1000"
                                End If
                            ElseIf cuti = 4 Then
                                Dim new_fn As String
                                new_fn = lnumbr.Substring(0, lnumbr.Length - cuti)
                                If xx3 < 9 And xx2 < 9 And xx1 < 9 Then
                                    new_id1 = new_fn & xx3 & xx2 & Chr(AscW(xx1) + 1) & "0"
                                ElseIf xx3 < 9 And xx2 < 9 And xx1 = 9 Then
                                    new_id1 = new_fn & xx3 & Chr(AscW(xx2) + 1) & "00"
                                ElseIf xx3 < 9 And xx2 = 9 And xx1 = 9 Then
                                    new_id1 = new_fn & Chr(AscW(xx3) + 1) & "000"
                                ElseIf xx3 = 9 And xx2 = 9 And xx1 = 9 Then
                                    new_id1 = new_fn & "10000"
                                End If
                            ElseIf cuti = 5 Then
                                Dim new_fn As String
                                new_fn = lnumbr.Substring(0, lnumbr.Length - cuti)
                                If xx4 < 9 And xx3 < 9 And xx2 < 9 And xx1 < 9 Then
                                    new_id1 = new_fn & xx4 & xx3 & xx2 & Chr(AscW(xx1) + 1) & "0"
                                ElseIf xx4 < 9 And xx3 < 9 And xx2 < 9 And xx1 = 9 Then
                                    new_id1 = new_fn & xx4 & xx3 & Chr(AscW(xx2) + 1) & "00"
                                ElseIf xx4 < 9 And xx3 < 9 And xx2 = 9 And xx1 = 9 Then
                                    new_id1 = new_fn & xx4 & Chr(AscW(xx3) + 1) & "000"
                                ElseIf xx4 < 9 And xx3 = 9 And xx2 = 9 And xx1 = 9 Then
                                    new_id1 = new_fn & Chr(AscW(xx4) + 1) & "0000"
                                ElseIf xx4 = 9 And xx3 = 9 And xx2 = 9 And xx1 = 9 Then
                                    new_id1 = new_fn & "1000000"
                                End If
                            End If
                        ElseIf xxx = 7 Then
                            If cuti = 0 Then
                                If xx6 < 9 And xx5 < 9 And xx4 < 9 And xx3 < 9 And xx2 < 9 And xx1 < 9 Then
                                    new_id1 = xx5 & xx4 & xx3 & xx2 & Chr(AscW(xx1) + 1) & "0"
                                ElseIf xx6 < 9 And xx5 < 9 And xx4 < 9 And xx3 < 9 And xx2 < 9 And xx1 = 9 Then
                                    new_id1 = xx5 & xx4 & xx3 & Chr(AscW(xx2) + 1) & "00"
                                ElseIf xx6 < 9 And xx5 < 9 And xx4 < 9 And xx3 < 9 And xx2 = 9 And xx1 = 9 Then
                                    new_id1 = xx5 & xx4 & Chr(AscW(xx3) + 1) & "000"
                                ElseIf xx6 < 9 And xx5 < 9 And xx4 < 9 And xx3 = 9 And xx2 = 9 And xx1 = 9 Then
                                    new_id1 = xx5 & Chr(AscW(xx4) + 1) & "0000"
                                ElseIf xx6 < 9 And xx5 < 9 And xx4 = 9 And xx3 = 9 And xx2 = 9 And xx1 = 9 Then
                                    new_id1 = Chr(AscW(xx5) + 1) & "00000"
                                ElseIf xx6 < 9 And xx5 = 9 And xx4 = 9 And xx3 = 9 And xx2 = 9 And xx1 = 9 Then
                                    new_id1 = Chr(AscW(xx6) + 1) & "000000"
                                ElseIf xx6 = 9 And xx5 = 9 And xx4 = 9 And xx3 = 9 And xx2 = 9 And xx1 = 9 Then
                                    new_id1 = "10000000"
                                End If
                            ElseIf cuti = 1 Then
                                Dim new_fn As String
                                new_fn = lnumbr.Substring(0, lnumbr.Length - cuti)
                                new_id1 = new_fn & "10"
                            ElseIf cuti = 2 Then
                                Dim new_fn As String
                                new_fn = lnumbr.Substring(0, lnumbr.Length - cuti)
                                If xx1 < 9 Then
                                    new_id1 = new_fn & Chr(AscW(xx1) + 1) & "0"
                                ElseIf xx1 = 9 Then
                                    new_id1 = new_fn & "100"
                                End If
                            ElseIf cuti = 3 Then
                                Dim new_fn As String
                                new_fn = lnumbr.Substring(0, lnumbr.Length - cuti)
                                If xx2 < 9 And xx1 < 9 Then
                                    new_id1 = new_fn & xx2 & Chr(AscW(xx1) + 1) & "0"
                                ElseIf xx2 < 9 And xx1 = 9 Then
                                    new_id1 = new_fn & Chr(AscW(xx2) + 1) & "00"
                                ElseIf xx2 = 9 And xx1 = 9 Then
                                    new_id1 = new_fn & "1000"
                                End If
                            ElseIf cuti = 4 Then
                                Dim new_fn As String
                                new_fn = lnumbr.Substring(0, lnumbr.Length - cuti)
                                If xx3 < 9 And xx2 < 9 And xx1 < 9 Then
                                    new_id1 = new_fn & xx3 & xx2 & Chr(AscW(xx1) + 1) & "0"
                                ElseIf xx3 < 9 And xx2 < 9 And xx1 = 9 Then
                                    new_id1 = new_fn & xx3 & Chr(AscW(xx2) + 1) & "00"
                                ElseIf xx3 < 9 And xx2 = 9 And xx1 = 9 Then
                                    new_id1 = new_fn & Chr(AscW(xx3) + 1) & "000"
                                ElseIf xx3 = 9 And xx2 = 9 And xx1 = 9 Then
                                    new_id1 = new_fn & "10000"
                                End If
                            ElseIf cuti = 5 Then
                                Dim new_fn As String
                                new_fn = lnumbr.Substring(0, lnumbr.Length - cuti)
                                If xx4 < 9 And xx3 < 9 And xx2 < 9 And xx1 < 9 Then
                                    new_id1 = new_fn & xx4 & xx3 & xx2 & Chr(AscW(xx1) + 1) & "0"
                                ElseIf xx4 < 9 And xx3 < 9 And xx2 < 9 And xx1 = 9 Then
                                    new_id1 = new_fn & xx4 & xx3 & Chr(AscW(xx2) + 1) & "00"
                                ElseIf xx4 < 9 And xx3 < 9 And xx2 = 9 And xx1 = 9 Then
                                    new_id1 = new_fn & xx4 & Chr(AscW(xx3) + 1) & "000"
                                ElseIf xx4 < 9 And xx3 = 9 And xx2 = 9 And xx1 = 9 Then
                                    new_id1 = new_fn & Chr(AscW(xx4) + 1) & "0000"
                                ElseIf xx4 = 9 And xx3 = 9 And xx2 = 9 And xx1 = 9 Then
                                    new_id1 = new_fn & "1000000"
                                End If
                            ElseIf cuti = 5 Then
                                Dim new_fn As String
                                new_fn = lnumbr.Substring(0, lnumbr.Length - cuti)
                                If xx5 < 9 And xx4 < 9 And xx3 < 9 And xx2 < 9 And xx1 < 9 Then
                                    new_id1 = new_fn & xx4 & xx3 & xx2 & Chr(AscW(xx1) + 1) & "0"
                                ElseIf xx5 < 9 And xx4 < 9 And xx3 < 9 And xx2 < 9 And xx1 = 9 Then
                                    new_id1 = new_fn & xx4 & xx3 & Chr(AscW(xx2) + 1) & "00"
                                ElseIf xx5 < 9 And xx4 < 9 And xx3 < 9 And xx2 = 9 And xx1 = 9 Then
                                    new_id1 = new_fn & xx4 & Chr(AscW(xx3) + 1) & "000"
                                ElseIf xx5 < 9 And xx4 < 9 And xx3 = 9 And xx2 = 9 And xx1 = 9 Then
                                    new_id1 = new_fn & Chr(AscW(xx4) + 1) & "0000"
                                ElseIf xx5 < 9 And xx4 = 9 And xx3 = 9 And xx2 = 9 And xx1 = 9 Then
                                    new_id1 = new_fn & Chr(AscW(xx5) + 1) & "0000"
                                ElseIf xx5 = 9 And xx4 = 9 And xx3 = 9 And xx2 = 9 And xx1 = 9 Then
                                    new_id1 = new_fn & "10000000"
                                End If
                            End If
                        End If
                    End If
                Else
                    ' Without a carry the last character moves up by one character code, so "1203"
                    ' gives "1204" and a letter advances the same way, "b" to "c".
                    new_id1 = lnumbr.Substring(0, lnumbr.Length - 1) & Chr(AscW(xx) + 1)
                End If
            End If

            ' new_id1 is a shared field, so when no branch above assigns it, for example t1 other
            ' than "M" or "G" with lnumbr empty, the value from the previous call is returned.
            Return new_id1
        Catch ex As Exception
            ' On any exception the message is shown and the function ends without reaching Return,
            ' so the caller receives Nothing.
            MsgBox(ex.Message, vbExclamation, "DorroRio - A1662")
        End Try
    End Function
End Class
