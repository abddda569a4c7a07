' Maintains the branch list in drarador026: the form loads its rows into ListView1, fills two text
' boxes when a row is selected, and then inserts a new branch, renames the selected one or deletes
' it. The field ne_n carries the mode between handlers: clearing the boxes sets it to "n" for
' insert, and selecting a row sets it to "o" for rename. Selection also stores SER1, ert, o_br_ar
' and o_br_er, and Save and Delete read them later. A rename first rewrites the drarador026 row.
' It then looks up bill, account, material and settings records that still hold the old name and
' rewrites each one by serial through small update helpers, and each helper opens and closes its
' own connection.
Imports System.Data.SqlClient
Public Class Form131
    ''' <summary>
    ''' Colour table handed to the ToolStrip renderer when the form loads.
    ''' </summary>
    Dim mnuColoring As New MenuColoring()
    ''' <summary>
    ''' The boxes are cleared before the list is filled, which puts ne_n at "n", so a Save pressed
    ''' before any selection inserts rather than renames.
    ''' </summary>
    Private Sub Form131_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ToolStrip1.Renderer = New ToolStripProfessionalRenderer(mnuColoring)
        ToolStripButton1_Click(sender, e)
        Call lod_view()
    End Sub
    ''' <summary>
    ''' The *3 fields are shared scratch state. lod_view, chk_name and each settings block in Save
    ''' overwrite them, so no value in them carries over from one of these steps to the next.
    ''' </summary>
    Dim data_adapter3 As SqlDataAdapter
    Dim data_set3 As New DataSet
    Dim data_row3 As DataRow
    ''' <summary>
    ''' kk3 and kk17 hold the last row index, count minus one. An empty result gives -1, and the For
    ''' loops that run up to them then do not execute.
    ''' </summary>
    Dim kk3 As Integer
    Dim strSQL3 As String
    ''' <summary>
    ''' The *17 fields are used only by the selection handler.
    ''' </summary>
    Dim data_adapter17 As SqlDataAdapter
    Dim data_set17 As New DataSet
    Dim data_row17 As DataRow
    Dim kk17 As Integer
    Dim strSQL17 As String
    ''' <summary>
    ''' Reused for each row that lod_view adds, so it refers to the last row added.
    ''' </summary>
    Dim Item As New ListViewItem
    ''' <summary>
    ''' Set by chk_name: 0 when the name is free or the check itself failed, and 2 when another row
    ''' already uses the name. Save stops on 2.
    ''' </summary>
    Dim useid As Integer
    ''' <summary>
    ''' Serial of the row picked in the list. Save leaves it out of the duplicate check and uses it
    ''' as the key of the rename.
    ''' </summary>
    Dim SER1 As Integer
    ''' <summary>
    ''' Running number shown in the first list column. It counts rows as they are added and is not
    ''' the table's serial.
    ''' </summary>
    Dim ro_1 As Integer
    ''' <summary>
    ''' Rebuilds the list from drarador026 in the order the query returns. A failure part way leaves
    ''' the rows added so far.
    ''' </summary>
    Public Sub lod_view()
        Try
            ' The list is cleared before the query runs, so an error in the query leaves the list
            ' empty.
            ListView1.Items.Clear()
            ro_1 = 0
            strSQL3 = "select * from drarador026 "
            ' CSUD is the connection string used by every query and command in this form.
            data_adapter3 = New SqlDataAdapter(strSQL3, CSUD)
            data_set3 = New DataSet
            data_adapter3.Fill(data_set3)
            kk3 = data_set3.Tables(0).Rows.Count - 1
            For k3 = 0 To kk3
                data_row3 = data_set3.Tables(0).Rows(k3)
                ro_1 = ro_1 + 1
                ' Column 0 gets ro_1, that is 1, 2, 3 and so on, column 1 gets taa01 and column 2
                ' gets taa02. The selection handler reads column 1, so the name has to stay at
                ' that position.
                Item = ListView1.Items.Add(ro_1)
                Item.SubItems.Add(data_row3("taa01"))
                Item.SubItems.Add(data_row3("taa02"))
            Next
        Catch ex As Exception
            MsgBox(ex.Message(), MsgBoxStyle.Exclamation, ("DorroRio - A3081"))
        End Try
    End Sub
    ''' <summary>
    ''' Save mode: "n" inserts the box contents as a new branch and "o" renames the selected one.
    ''' With any other value, Save only reloads the list.
    ''' </summary>
    Dim ne_n As String
    ''' <summary>
    ''' Arabic name of the last selected row; Delete passes it to delet_record90. It is Nothing
    ''' until a row has been selected.
    ''' </summary>
    Dim ert As String
    Private Sub ListView1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListView1.SelectedIndexChanged
        Dim klk As String
        Dim lvt As ListViewItem
        Try
            ' This event also fires when the selection is cleared. The loop then does not run, and
            ' ne_n returns to "n", so Save adds whatever text is now in the boxes as a new branch.
            For Each lvt In ListView1.SelectedItems
                ' The lookup goes by the name shown in the list, not by serial, because the list
                ' items do not carry the serial.
                klk = lvt.SubItems(1).Text.Trim
                strSQL17 = "select * from drarador026 where taa01 = @taa01 "
                data_adapter17 = New SqlDataAdapter(strSQL17, CSUD)
                data_adapter17.SelectCommand.Parameters.AddWithValue("@taa01", klk)
                data_set17 = New DataSet
                data_adapter17.Fill(data_set17)
                kk17 = data_set17.Tables(0).Rows.Count - 1
                ' If no row has that name, the handler leaves early, so the boxes, SER1 and ne_n
                ' keep their earlier values.
                If kk17 < 0 Then Exit Sub
                ' When several rows share the name, the last row returned wins. With rows of
                ' serial 4 and 9 under one name, kk17 is 1, and SER1 becomes 9 if the server
                ' returns them in that order.
                data_row17 = data_set17.Tables(0).Rows(kk17)
                SER1 = data_row17("serial")
                ert = data_row17("taa01")
                TextBox1.Text = data_row17("taa01")
                ' The old names are kept apart from the text boxes, because the user edits the
                ' boxes before Save while the rename must search for the values as they were.
                o_br_ar = data_row17("taa01")
                TextBox2.Text = data_row17("taa02")
                o_br_er = data_row17("taa02")
            Next
            ' This line is reached only when the loop did not exit early, so a name missing from
            ' the table leaves the previous mode in place.
            ne_n = If(ListView1.SelectedItems.Count > 0, "o", "n")
        Catch ex As Exception
            MsgBox(ex.Message(), MsgBoxStyle.Exclamation, ("DorroRio - A3081"))
        End Try
    End Sub
    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        ' Only the boxes and the mode are reset. SER1, ert, o_br_ar and o_br_er keep the last
        ' selection, so Delete still acts on the name selected earlier.
        TextBox1.Text = ""
        TextBox2.Text = ""
        ne_n = ("n")
    End Sub
    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        Try
            ' An empty Arabic name ends Save before any prompt appears.
            If Me.TextBox1.Text.Trim = "" Then Exit Sub
            ' A blank foreign name takes the trimmed Arabic name, so both names written below are
            ' non-empty.
            If Me.TextBox2.Text.Trim = "" Then
                Me.TextBox2.Text = Me.TextBox1.Text.Trim
            End If
            ' Every exit after this line, including cancel and a taken name, passes through the
            ' Finally block that restores the cursor.
            Cursor = Cursors.WaitCursor
            If ne_n = "n" Then
                If MessageBox.Show("هل تريد حفظ اسم الفرع ", "تنبيه", MessageBoxButtons.OKCancel, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign) <> Windows.Forms.DialogResult.OK Then
                    Exit Sub
                End If
                ' 0 is passed as the serial to leave out, so the check can skip only a row whose
                ' serial is 0.
                Call chk_name(Me.TextBox1.Text.Trim, 0)
                ' chk_name has already shown its message, and useid 2 means the name is taken.
                If useid = 2 Then Exit Sub
                ' insert_record15 supplies values by position with no column list, in taa01 to
                ' taa15 order: the two names, "0" for the third column and empty strings for the
                ' rest.
                Call insert_record15("drarador026", Me.TextBox1.Text.Trim, Me.TextBox2.Text.Trim, "0", "", "", "", "", "", "", "", "", "", "", "", "")
                MsgBox("تمت عملية الحفظ بنجاح" & depdt, MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
                ' Clearing the boxes returns the form to insert mode before the list is reloaded
                ' at the end of this method.
                Call ToolStripButton1_Click(sender, e)
            ElseIf ne_n = "o" Then
                ' The rename prompt warns that earlier transactions are renamed too, because the
                ' steps below spread the new name to them.
                If MessageBox.Show("هل تريد تعديل اسم الفرع سيقوم البرنامج بتعديل اسم الفرع الجديد على جميع الحركات السابقة ", "تنبيه", MessageBoxButtons.OKCancel, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign) <> Windows.Forms.DialogResult.OK Then
                    Exit Sub
                End If
                ' Passing the row's own serial lets a rename keep the same Arabic name, for
                ' example when only the foreign name changes.
                Call chk_name(Me.TextBox1.Text.Trim, SER1)
                If useid = 2 Then Exit Sub
                ' All fifteen columns are written, so the renamed row's taa03 becomes "0" and
                ' taa04 to taa15 become empty. update_record shows its own message when the
                ' execute fails and then returns normally, so the steps below still run.
                Call update_record("drarador026", SER1, Me.TextBox1.Text.Trim, Me.TextBox2.Text.Trim, "0", "", "", "", "", "", "", "", "", "", "", "", "")
                ' Each record below is changed by its own statement on its own connection, with no
                ' transaction around them. An error in a select ends the remaining steps but keeps
                ' every change already written, including the new name in drarador026. An error in a
                ' single update only shows a message, and the loop carries on.
                Try
                    ' Each bill table is searched on bill40 for the old Arabic name. Every match
                    ' gets the new Arabic name in bill40 and the new foreign name in bill56.
                    ' Renaming X to Y with three bill2 rows on X makes three single-row updates
                    ' keyed by serial.
                    strSQL13 = "select * from bill2 where bill40=@br order by bnumber"
                    data_adapter13 = New SqlDataAdapter(strSQL13, CSUD)
                    data_adapter13.SelectCommand.Parameters.AddWithValue("@br", If(o_br_ar, ""))
                    data_set13 = New DataSet
                    data_adapter13.Fill(data_set13)
                    kk13 = data_set13.Tables(0).Rows.Count - 1
                    For k13 = 0 To kk13
                        data_row13 = data_set13.Tables(0).Rows(k13)
                        Call update_record18("bill2", "bill40", Me.TextBox1.Text.Trim, "bill56", Me.TextBox2.Text.Trim, "serial", data_row13("serial"))
                    Next
                    ' bill and bill3 go through the same steps as bill2.
                    strSQL13 = "select * from bill where bill40=@br order by bnumber"
                    data_adapter13 = New SqlDataAdapter(strSQL13, CSUD)
                    data_adapter13.SelectCommand.Parameters.AddWithValue("@br", If(o_br_ar, ""))
                    data_set13 = New DataSet
                    data_adapter13.Fill(data_set13)
                    kk13 = data_set13.Tables(0).Rows.Count - 1
                    For k13 = 0 To kk13
                        data_row13 = data_set13.Tables(0).Rows(k13)
                        Call update_record18("bill", "bill40", Me.TextBox1.Text.Trim, "bill56", Me.TextBox2.Text.Trim, "serial", data_row13("serial"))
                    Next
                    strSQL13 = "select * from bill3 where bill40=@br order by bnumber"
                    data_adapter13 = New SqlDataAdapter(strSQL13, CSUD)
                    data_adapter13.SelectCommand.Parameters.AddWithValue("@br", If(o_br_ar, ""))
                    data_set13 = New DataSet
                    data_adapter13.Fill(data_set13)
                    kk13 = data_set13.Tables(0).Rows.Count - 1
                    For k13 = 0 To kk13
                        data_row13 = data_set13.Tables(0).Rows(k13)
                        Call update_record18("bill3", "bill40", Me.TextBox1.Text.Trim, "bill56", Me.TextBox2.Text.Trim, "serial", data_row13("serial"))
                    Next
                    Dim q As String
                    ' Each treetable row whose cchek is not 2 names an account table through acom,
                    ' and each such table is searched on acunt11.
                    strSQL12 = "select * from treetable where cchek <> 2 order by fraction"
                    data_adapter12 = New SqlDataAdapter(strSQL12, CSUD)
                    data_set12 = New DataSet
                    data_adapter12.Fill(data_set12)
                    kk12 = data_set12.Tables(0).Rows.Count - 1
                    For k12 = 0 To kk12
                        data_row12 = data_set12.Tables(0).Rows(k12)
                        ' The table name comes from passing acom through Modify_table three times
                        ' in a row. The result goes straight into the SQL text, so if it is not a
                        ' usable table name the select fails and the inner Catch ends the rest of
                        ' the rename steps.
                        q = Modify_table(data_row12("acom"))
                        q = Modify_table(q)
                        q = Modify_table(q)
                        strSQL13 = "select * from " & q & "  where acunt11=@br order by serial"
                        data_adapter13 = New SqlDataAdapter(strSQL13, CSUD)
                        data_adapter13.SelectCommand.Parameters.AddWithValue("@br", If(o_br_ar, ""))
                        data_set13 = New DataSet
                        data_adapter13.Fill(data_set13)
                        kk13 = data_set13.Tables(0).Rows.Count - 1
                        For k13 = 0 To kk13
                            data_row13 = data_set13.Tables(0).Rows(k13)
                            ' acunt11 takes the new Arabic name and acunt13 takes the new foreign
                            ' name.
                            Call update_record18(q, "acunt11", Me.TextBox1.Text.Trim, "acunt13", Me.TextBox2.Text.Trim, "serial", data_row13("serial"))
                        Next
                    Next
                    ' Each treetable1 row whose mchek is 1, 4 or 5 names a material table through
                    ' mcom, which is handled like the account tables above.
                    strSQL12 = "select * from treetable1 where mchek = 1 or mchek = 4 or mchek = 5"
                    data_adapter12 = New SqlDataAdapter(strSQL12, CSUD)
                    data_set12 = New DataSet
                    data_adapter12.Fill(data_set12)
                    kk12 = data_set12.Tables(0).Rows.Count - 1
                    For k12 = 0 To kk12
                        data_row12 = data_set12.Tables(0).Rows(k12)
                        q = Modify_table(data_row12("mcom"))
                        q = Modify_table(q)
                        q = Modify_table(q)
                        strSQL13 = "select * from " & q & "  where mat19=@br order by serial"
                        data_adapter13 = New SqlDataAdapter(strSQL13, CSUD)
                        data_adapter13.SelectCommand.Parameters.AddWithValue("@br", If(o_br_ar, ""))
                        data_set13 = New DataSet
                        data_adapter13.Fill(data_set13)
                        kk13 = data_set13.Tables(0).Rows.Count - 1
                        For k13 = 0 To kk13
                            data_row13 = data_set13.Tables(0).Rows(k13)
                            ' mat19 takes the new Arabic name and transport takes the new foreign
                            ' name.
                            Call update_record18(q, "mat19", Me.TextBox1.Text.Trim, "transport", Me.TextBox2.Text.Trim, "serial", data_row13("serial"))
                        Next
                    Next
                    Dim tab_na As String
                    Dim desc_a As String
                    Dim rs_ar As String
                    Dim rs_re As String
                    Dim bes As String
                    ' tab_na and desc_a go into the SQL text and the old name goes in as a
                    ' parameter. rs_re and bes are reassigned in every block, but each time they
                    ' hold the same trimmed box values.
                    tab_na = "basics"
                    desc_a = "reselw"
                    rs_ar = o_br_ar
                    rs_re = Me.TextBox1.Text.Trim
                    bes = Me.TextBox2.Text.Trim
                    ' Settings blocks follow one pattern. Rows in tab_na whose desc_a column holds
                    ' the old name are found, then that column is overwritten row by row
                    ' with either the new Arabic name (rs_re) or the new foreign name (bes).
                    strSQL3 = "select * from " & tab_na & " where " & desc_a & " = @v "
                    data_adapter3 = New SqlDataAdapter(strSQL3, CSUD)
                    ' A name that was never captured is sent as an empty string, which matches
                    ' rows whose column is empty.
                    data_adapter3.SelectCommand.Parameters.AddWithValue("@v", If(rs_ar, ""))
                    data_set3 = New DataSet
                    data_adapter3.Fill(data_set3)
                    kk3 = data_set3.Tables(0).Rows.Count - 1
                    For k3 = 0 To kk3
                        data_row3 = data_set3.Tables(0).Rows(k3)
                        ' Rows are rewritten one at a time by serial, and update_record11 opens a
                        ' new connection for each one.
                        Call update_record11(tab_na, desc_a, rs_re, "serial", data_row3("serial"))
                    Next
                    tab_na = "basics"
                    desc_a = "rsbar"
                    rs_ar = o_br_er
                    rs_re = Me.TextBox1.Text.Trim
                    bes = Me.TextBox2.Text.Trim
                    strSQL3 = "select * from " & tab_na & " where " & desc_a & " = @v "
                    data_adapter3 = New SqlDataAdapter(strSQL3, CSUD)
                    data_adapter3.SelectCommand.Parameters.AddWithValue("@v", If(rs_ar, ""))
                    data_set3 = New DataSet
                    data_adapter3.Fill(data_set3)
                    kk3 = data_set3.Tables(0).Rows.Count - 1
                    For k3 = 0 To kk3
                        data_row3 = data_set3.Tables(0).Rows(k3)
                        ' rsbar takes the foreign name, as do bas250, bas564 and bas682. These
                        ' columns are matched on the old foreign name.
                        Call update_record11(tab_na, desc_a, bes, "serial", data_row3("serial"))
                    Next
                    tab_na = "basics"
                    desc_a = "bas245"
                    rs_ar = o_br_ar
                    rs_re = Me.TextBox1.Text.Trim
                    bes = Me.TextBox2.Text.Trim
                    strSQL3 = "select * from " & tab_na & " where " & desc_a & " = @v "
                    data_adapter3 = New SqlDataAdapter(strSQL3, CSUD)
                    data_adapter3.SelectCommand.Parameters.AddWithValue("@v", If(rs_ar, ""))
                    data_set3 = New DataSet
                    data_adapter3.Fill(data_set3)
                    kk3 = data_set3.Tables(0).Rows.Count - 1
                    For k3 = 0 To kk3
                        data_row3 = data_set3.Tables(0).Rows(k3)
                        Call update_record11(tab_na, desc_a, rs_re, "serial", data_row3("serial"))
                    Next
                    tab_na = "basics"
                    desc_a = "bas250"
                    rs_ar = o_br_er
                    rs_re = Me.TextBox1.Text.Trim
                    bes = Me.TextBox2.Text.Trim
                    strSQL3 = "select * from " & tab_na & " where " & desc_a & " = @v "
                    data_adapter3 = New SqlDataAdapter(strSQL3, CSUD)
                    data_adapter3.SelectCommand.Parameters.AddWithValue("@v", If(rs_ar, ""))
                    data_set3 = New DataSet
                    data_adapter3.Fill(data_set3)
                    kk3 = data_set3.Tables(0).Rows.Count - 1
                    For k3 = 0 To kk3
                        data_row3 = data_set3.Tables(0).Rows(k3)
                        Call update_record11(tab_na, desc_a, bes, "serial", data_row3("serial"))
                    Next
                    tab_na = "basics"
                    desc_a = "reselbox"
                    rs_ar = o_br_ar
                    rs_re = Me.TextBox1.Text.Trim
                    bes = Me.TextBox2.Text.Trim
                    strSQL3 = "select * from " & tab_na & " where " & desc_a & " = @v "
                    data_adapter3 = New SqlDataAdapter(strSQL3, CSUD)
                    data_adapter3.SelectCommand.Parameters.AddWithValue("@v", If(rs_ar, ""))
                    data_set3 = New DataSet
                    data_adapter3.Fill(data_set3)
                    kk3 = data_set3.Tables(0).Rows.Count - 1
                    For k3 = 0 To kk3
                        data_row3 = data_set3.Tables(0).Rows(k3)
                        Call update_record11(tab_na, desc_a, rs_re, "serial", data_row3("serial"))
                    Next
                    tab_na = "basics"
                    desc_a = "rsbashow"
                    rs_ar = o_br_ar
                    rs_re = Me.TextBox1.Text.Trim
                    bes = Me.TextBox2.Text.Trim
                    strSQL3 = "select * from " & tab_na & " where " & desc_a & " = @v "
                    data_adapter3 = New SqlDataAdapter(strSQL3, CSUD)
                    data_adapter3.SelectCommand.Parameters.AddWithValue("@v", If(rs_ar, ""))
                    data_set3 = New DataSet
                    data_adapter3.Fill(data_set3)
                    kk3 = data_set3.Tables(0).Rows.Count - 1
                    For k3 = 0 To kk3
                        data_row3 = data_set3.Tables(0).Rows(k3)
                        Call update_record11(tab_na, desc_a, rs_re, "serial", data_row3("serial"))
                    Next
                    tab_na = "basics"
                    desc_a = "rsdnshow"
                    rs_ar = o_br_ar
                    rs_re = Me.TextBox1.Text.Trim
                    bes = Me.TextBox2.Text.Trim
                    strSQL3 = "select * from " & tab_na & " where " & desc_a & " = @v "
                    data_adapter3 = New SqlDataAdapter(strSQL3, CSUD)
                    data_adapter3.SelectCommand.Parameters.AddWithValue("@v", If(rs_ar, ""))
                    data_set3 = New DataSet
                    data_adapter3.Fill(data_set3)
                    kk3 = data_set3.Tables(0).Rows.Count - 1
                    For k3 = 0 To kk3
                        data_row3 = data_set3.Tables(0).Rows(k3)
                        Call update_record11(tab_na, desc_a, rs_re, "serial", data_row3("serial"))
                    Next
                    tab_na = "basics"
                    desc_a = "rspshow"
                    rs_ar = o_br_ar
                    rs_re = Me.TextBox1.Text.Trim
                    bes = Me.TextBox2.Text.Trim
                    strSQL3 = "select * from " & tab_na & " where " & desc_a & " = @v "
                    data_adapter3 = New SqlDataAdapter(strSQL3, CSUD)
                    data_adapter3.SelectCommand.Parameters.AddWithValue("@v", If(rs_ar, ""))
                    data_set3 = New DataSet
                    data_adapter3.Fill(data_set3)
                    kk3 = data_set3.Tables(0).Rows.Count - 1
                    For k3 = 0 To kk3
                        data_row3 = data_set3.Tables(0).Rows(k3)
                        Call update_record11(tab_na, desc_a, rs_re, "serial", data_row3("serial"))
                    Next
                    ' From here the same pattern runs over columns of basics1 and then basics2.
                    tab_na = "basics1"
                    desc_a = "bas563"
                    rs_ar = o_br_ar
                    rs_re = Me.TextBox1.Text.Trim
                    bes = Me.TextBox2.Text.Trim
                    strSQL3 = "select * from " & tab_na & " where " & desc_a & " = @v "
                    data_adapter3 = New SqlDataAdapter(strSQL3, CSUD)
                    data_adapter3.SelectCommand.Parameters.AddWithValue("@v", If(rs_ar, ""))
                    data_set3 = New DataSet
                    data_adapter3.Fill(data_set3)
                    kk3 = data_set3.Tables(0).Rows.Count - 1
                    For k3 = 0 To kk3
                        data_row3 = data_set3.Tables(0).Rows(k3)
                        Call update_record11(tab_na, desc_a, rs_re, "serial", data_row3("serial"))
                    Next
                    tab_na = "basics1"
                    desc_a = "bas564"
                    rs_ar = o_br_er
                    rs_re = Me.TextBox1.Text.Trim
                    bes = Me.TextBox2.Text.Trim
                    strSQL3 = "select * from " & tab_na & " where " & desc_a & " = @v "
                    data_adapter3 = New SqlDataAdapter(strSQL3, CSUD)
                    data_adapter3.SelectCommand.Parameters.AddWithValue("@v", If(rs_ar, ""))
                    data_set3 = New DataSet
                    data_adapter3.Fill(data_set3)
                    kk3 = data_set3.Tables(0).Rows.Count - 1
                    For k3 = 0 To kk3
                        data_row3 = data_set3.Tables(0).Rows(k3)
                        Call update_record11(tab_na, desc_a, bes, "serial", data_row3("serial"))
                    Next
                    tab_na = "basics1"
                    desc_a = "bas452"
                    rs_ar = o_br_ar
                    rs_re = Me.TextBox1.Text.Trim
                    bes = Me.TextBox2.Text.Trim
                    strSQL3 = "select * from " & tab_na & " where " & desc_a & " = @v "
                    data_adapter3 = New SqlDataAdapter(strSQL3, CSUD)
                    data_adapter3.SelectCommand.Parameters.AddWithValue("@v", If(rs_ar, ""))
                    data_set3 = New DataSet
                    data_adapter3.Fill(data_set3)
                    kk3 = data_set3.Tables(0).Rows.Count - 1
                    For k3 = 0 To kk3
                        data_row3 = data_set3.Tables(0).Rows(k3)
                        Call update_record11(tab_na, desc_a, rs_re, "serial", data_row3("serial"))
                    Next
                    tab_na = "basics1"
                    desc_a = "bas452"
                    rs_ar = o_br_ar
                    rs_re = Me.TextBox1.Text.Trim
                    bes = Me.TextBox2.Text.Trim
                    strSQL3 = "select * from " & tab_na & " where " & desc_a & " = @v "
                    data_adapter3 = New SqlDataAdapter(strSQL3, CSUD)
                    data_adapter3.SelectCommand.Parameters.AddWithValue("@v", If(rs_ar, ""))
                    data_set3 = New DataSet
                    data_adapter3.Fill(data_set3)
                    kk3 = data_set3.Tables(0).Rows.Count - 1
                    For k3 = 0 To kk3
                        data_row3 = data_set3.Tables(0).Rows(k3)
                        Call update_record11(tab_na, desc_a, rs_re, "serial", data_row3("serial"))
                    Next
                    tab_na = "basics1"
                    desc_a = "bas488"
                    rs_ar = o_br_ar
                    rs_re = Me.TextBox1.Text.Trim
                    bes = Me.TextBox2.Text.Trim
                    strSQL3 = "select * from " & tab_na & " where " & desc_a & " = @v "
                    data_adapter3 = New SqlDataAdapter(strSQL3, CSUD)
                    data_adapter3.SelectCommand.Parameters.AddWithValue("@v", If(rs_ar, ""))
                    data_set3 = New DataSet
                    data_adapter3.Fill(data_set3)
                    kk3 = data_set3.Tables(0).Rows.Count - 1
                    For k3 = 0 To kk3
                        data_row3 = data_set3.Tables(0).Rows(k3)
                        Call update_record11(tab_na, desc_a, rs_re, "serial", data_row3("serial"))
                    Next
                    tab_na = "basics1"
                    desc_a = "bas550"
                    rs_ar = o_br_ar
                    rs_re = Me.TextBox1.Text.Trim
                    bes = Me.TextBox2.Text.Trim
                    strSQL3 = "select * from " & tab_na & " where " & desc_a & " = @v "
                    data_adapter3 = New SqlDataAdapter(strSQL3, CSUD)
                    data_adapter3.SelectCommand.Parameters.AddWithValue("@v", If(rs_ar, ""))
                    data_set3 = New DataSet
                    data_adapter3.Fill(data_set3)
                    kk3 = data_set3.Tables(0).Rows.Count - 1
                    For k3 = 0 To kk3
                        data_row3 = data_set3.Tables(0).Rows(k3)
                        Call update_record11(tab_na, desc_a, rs_re, "serial", data_row3("serial"))
                    Next
                    tab_na = "basics1"
                    desc_a = "bas634"
                    rs_ar = o_br_ar
                    rs_re = Me.TextBox1.Text.Trim
                    bes = Me.TextBox2.Text.Trim
                    strSQL3 = "select * from " & tab_na & " where " & desc_a & " = @v "
                    data_adapter3 = New SqlDataAdapter(strSQL3, CSUD)
                    data_adapter3.SelectCommand.Parameters.AddWithValue("@v", If(rs_ar, ""))
                    data_set3 = New DataSet
                    data_adapter3.Fill(data_set3)
                    kk3 = data_set3.Tables(0).Rows.Count - 1
                    For k3 = 0 To kk3
                        data_row3 = data_set3.Tables(0).Rows(k3)
                        Call update_record11(tab_na, desc_a, rs_re, "serial", data_row3("serial"))
                    Next
                    tab_na = "basics1"
                    desc_a = "bas350"
                    rs_ar = o_br_ar
                    rs_re = Me.TextBox1.Text.Trim
                    bes = Me.TextBox2.Text.Trim
                    strSQL3 = "select * from " & tab_na & " where " & desc_a & " = @v "
                    data_adapter3 = New SqlDataAdapter(strSQL3, CSUD)
                    data_adapter3.SelectCommand.Parameters.AddWithValue("@v", If(rs_ar, ""))
                    data_set3 = New DataSet
                    data_adapter3.Fill(data_set3)
                    kk3 = data_set3.Tables(0).Rows.Count - 1
                    For k3 = 0 To kk3
                        data_row3 = data_set3.Tables(0).Rows(k3)
                        Call update_record11(tab_na, desc_a, rs_re, "serial", data_row3("serial"))
                    Next
                    tab_na = "basics2"
                    desc_a = "bas681"
                    rs_ar = o_br_ar
                    rs_re = Me.TextBox1.Text.Trim
                    bes = Me.TextBox2.Text.Trim
                    strSQL3 = "select * from " & tab_na & " where " & desc_a & " = @v "
                    data_adapter3 = New SqlDataAdapter(strSQL3, CSUD)
                    data_adapter3.SelectCommand.Parameters.AddWithValue("@v", If(rs_ar, ""))
                    data_set3 = New DataSet
                    data_adapter3.Fill(data_set3)
                    kk3 = data_set3.Tables(0).Rows.Count - 1
                    For k3 = 0 To kk3
                        data_row3 = data_set3.Tables(0).Rows(k3)
                        Call update_record11(tab_na, desc_a, rs_re, "serial", data_row3("serial"))
                    Next
                    tab_na = "basics2"
                    desc_a = "bas682"
                    rs_ar = o_br_er
                    rs_re = Me.TextBox1.Text.Trim
                    bes = Me.TextBox2.Text.Trim
                    strSQL3 = "select * from " & tab_na & " where " & desc_a & " = @v "
                    data_adapter3 = New SqlDataAdapter(strSQL3, CSUD)
                    data_adapter3.SelectCommand.Parameters.AddWithValue("@v", If(rs_ar, ""))
                    data_set3 = New DataSet
                    data_adapter3.Fill(data_set3)
                    kk3 = data_set3.Tables(0).Rows.Count - 1
                    For k3 = 0 To kk3
                        data_row3 = data_set3.Tables(0).Rows(k3)
                        Call update_record11(tab_na, desc_a, bes, "serial", data_row3("serial"))
                    Next
                    tab_na = "basics2"
                    desc_a = "bas739"
                    rs_ar = o_br_ar
                    rs_re = Me.TextBox1.Text.Trim
                    bes = Me.TextBox2.Text.Trim
                    strSQL3 = "select * from " & tab_na & " where " & desc_a & " = @v "
                    data_adapter3 = New SqlDataAdapter(strSQL3, CSUD)
                    data_adapter3.SelectCommand.Parameters.AddWithValue("@v", If(rs_ar, ""))
                    data_set3 = New DataSet
                    data_adapter3.Fill(data_set3)
                    kk3 = data_set3.Tables(0).Rows.Count - 1
                    For k3 = 0 To kk3
                        data_row3 = data_set3.Tables(0).Rows(k3)
                        Call update_record11(tab_na, desc_a, rs_re, "serial", data_row3("serial"))
                    Next
                Catch ex As Exception
                    ' A failure here skips only the remaining rename steps; the cursor is still
                    ' reset and the list reloaded below.
                    MsgBox(ex.Message(), MsgBoxStyle.Exclamation, ("DorroRio - A4886"))
                End Try
            End If
            Cursor = Cursors.Default
            ' The list is reloaded after both insert and rename, so the numbering and the names
            ' match the table.
            Call lod_view()
        Catch ex As Exception
            ' Reached when an exception escapes the mode branches, such as a failure while
            ' building the drarador026 update; the list is then not reloaded.
            MsgBox(ex.Message(), MsgBoxStyle.Exclamation, ("DorroRio - A3122"))
        Finally
            Cursor = Cursors.Default
        End Try
    End Sub
    ''' <summary>
    ''' Sets one column to a value on the rows whose key column equals a second value. Table and
    ''' column names are joined into the SQL text, and the two values go in as parameters. Errors
    ''' from the statement are shown here and are not passed to the caller.
    ''' </summary>
    Sub update_record11(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String)
        Try
            oCmd = New SqlCommand
            oCmd.Connection = New SqlConnection(CSUD)
            Dim SQL As String = "update " & table_name & " set " & t1 & " = @t2 where " & t3 & " = @t4"
            Dim cmd As New SqlCommand(SQL, oCmd.Connection)
            cmd.Parameters.AddWithValue("@t2", If(t2, ""))
            ' The key arrives as text, here a serial read from a DataRow, and is sent as a string
            ' parameter.
            cmd.Parameters.AddWithValue("@t4", If(t4, ""))
            oCmd.Connection.Open()
            cmd.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message(), MsgBoxStyle.Exclamation, ("DorroRio - A5396"))
        Finally
            ' The connection is closed on every exit, so each call releases it before the next row
            ' is processed.
            oCmd.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Shows a message and sets useid to 2 when another drarador026 row already has this Arabic name.
    ''' t1 is the serial to leave out of the search and arrives as text.
    ''' </summary>
    Sub chk_name(ByVal aname As String, ByVal t1 As String)
        Try
            Dim chname As String
            ' useid is reset first, so an error in the query below leaves it at 0 and Save goes
            ' on.
            useid = 0
            chname = aname
            ' Example: renaming the row with serial 7 to X searches for taa01 = X and serial <> 7,
            ' so only a different row named X sets useid to 2.
            strSQL3 = "select * from drarador026 where taa01 = @aname and serial <> @t1"
            data_adapter3 = New SqlDataAdapter(strSQL3, CSUD)
            data_adapter3.SelectCommand.Parameters.AddWithValue("@aname", If(aname, ""))
            data_adapter3.SelectCommand.Parameters.AddWithValue("@t1", If(t1, ""))
            data_set3 = New DataSet
            data_adapter3.Fill(data_set3)
            kk3 = data_set3.Tables(0).Rows.Count - 1
            If kk3 >= 0 Then
                MsgBox("الرجاء التحقق من اسم الفرع لأنه مستخدم  ", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
                useid = 2
            End If
        Catch ex As Exception
            MsgBox(ex.Message(), MsgBoxStyle.Exclamation, ("DorroRio - A3124"))
        End Try
    End Sub
    ''' <summary>
    ''' Overwrites taa01 to taa15 of the row whose serial equals SER1. Inside this method the SER1
    ''' parameter hides the form field of the same name.
    ''' </summary>
    Sub update_record(ByVal table_name As String, ByVal SER1 As Integer, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String, ByVal t5 As String, ByVal t6 As String, ByVal t7 As String, ByVal t8 As String, ByVal t9 As String, ByVal t10 As String, ByVal t11 As String, ByVal t12 As String, ByVal t13 As String, ByVal t14 As String, ByVal t15 As String)
        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSUD)
        Dim SQL As String = "update " & table_name & " set " _
                            & " taa01 = @t1," _
                            & "taa02 = @t2, " _
                            & "taa03 = @t3, " _
                            & "taa04 = @t4, " _
                            & "taa05 = @t5, " _
                            & "taa06 = @t6, " _
                            & "taa07 = @t7, " _
                            & "taa08 = @t8, " _
                            & "taa09 = @t9, " _
                            & "taa10 = @t10, " _
                            & "taa11 = @t11, " _
                            & "taa12 = @t12, " _
                            & "taa13 = @t13, " _
                            & "taa14 = @t14, " _
                            & "taa15 = @t15 " _
                            & "where serial = @SER1"
        Dim cmd As New SqlCommand(SQL, oCmd.Connection)
        ' Holding the values in an array lets one loop name the parameters: index 0 becomes @t1
        ' and index 14 becomes @t15. A Nothing value is sent as an empty string.
        Dim vals() As String = {t1, t2, t3, t4, t5, t6, t7, t8, t9, t10, t11, t12, t13, t14, t15}
        For n = 0 To 14
            cmd.Parameters.AddWithValue("@t" & (n + 1), If(vals(n), ""))
        Next
        cmd.Parameters.AddWithValue("@SER1", SER1)
        ' The command is built outside the Try, so a failure there reaches the caller; only the
        ' open and the execute are caught here.
        Try
            oCmd.Connection.Open()
            cmd.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message(), MsgBoxStyle.Exclamation, ("DorroRio - A3123"))
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Sets two columns on the rows whose key column equals a value: column t1 to t2 and column t3
    ''' to t4 where column t5 equals t6. Table and column names go into the SQL text, and the three
    ''' values go in as parameters.
    ''' </summary>
    Sub update_record18(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String, ByVal t5 As String, ByVal t6 As String)
        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSUD)
        Dim SQL As String = "update " & table_name & " set " & t1 & " = @t2 ," & t3 & " = @t4 where " & t5 & " = @t6"
        Dim cmd As New SqlCommand(SQL, oCmd.Connection)
        cmd.Parameters.AddWithValue("@t2", If(t2, ""))
        cmd.Parameters.AddWithValue("@t4", If(t4, ""))
        cmd.Parameters.AddWithValue("@t6", If(t6, ""))
        Try
            oCmd.Connection.Open()
            cmd.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message(), MsgBoxStyle.Exclamation, ("DorroRio - A4887"))
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
    Sub insert_record15(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String, ByVal t5 As String, ByVal t6 As String, ByVal t7 As String, ByVal t8 As String, ByVal t9 As String, ByVal t10 As String, ByVal t11 As String, ByVal t12 As String, ByVal t13 As String, ByVal t14 As String, ByVal t15 As String)
        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSUD)
        Dim SQL As String = "insert into " & table_name & " values ( @t1,@t2,@t3,@t4,@t5,@t6,@t7,@t8,@t9,@t10,@t11,@t12,@t13,@t14,@t15)"
        Dim cmd As New SqlCommand(SQL, oCmd.Connection)
        Dim vals() As String = {t1, t2, t3, t4, t5, t6, t7, t8, t9, t10, t11, t12, t13, t14, t15}
        For n = 0 To 14
            cmd.Parameters.AddWithValue("@t" & (n + 1), If(vals(n), ""))
        Next
        Try
            oCmd.Connection.Open()
            cmd.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message(), MsgBoxStyle.Exclamation, ("DorroRio - A3123"))
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Closes the form without saving what is in the boxes.
    ''' </summary>
    Private Sub ToolStripButton5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton5.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' Asks for confirmation in the language chosen by close_lan, then deletes by the Arabic name
    ''' of the last selected row.
    ''' </summary>
    Private Sub ToolStripButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton3.Click
        Try
            ' "1" and "3" show the Arabic prompt and "2" shows the English one; any other value
            ' deletes without asking.
            If close_lan = "1" Then
                If MessageBox.Show("هل تريد حذف فرع الشركة", "تنبيه", MessageBoxButtons.OKCancel, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign) <> Windows.Forms.DialogResult.OK Then
                    Exit Sub
                End If
            ElseIf close_lan = "2" Then
                If MessageBox.Show("Do you want to delete company branch", "Warning", MessageBoxButtons.OKCancel, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign) <> Windows.Forms.DialogResult.OK Then
                    Exit Sub
                End If
            ElseIf close_lan = "3" Then
                If MessageBox.Show("هل تريد حذف فرع الشركة", "تنبيه", MessageBoxButtons.OKCancel, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign) <> Windows.Forms.DialogResult.OK Then
                    Exit Sub
                End If
            End If
            ' Only drarador026 is changed; invoices, accounts and settings keep the deleted name.
            ' Every row with this Arabic name is removed.
            Call delet_record90("drarador026", "taa01", ert)
            ' The list is reloaded, while the boxes and the stored selection are left as they
            ' were.
            Call lod_view()
        Catch EX As Exception
            MsgBox(EX.Message(), MsgBoxStyle.Exclamation, ("DorroRio - A4616"))
        End Try
    End Sub
    ''' <summary>
    ''' Deletes every row of the table whose column t1 equals t2. With no match nothing is removed
    ''' and no message is shown.
    ''' </summary>
    Sub delet_record90(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String)
        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSUD)
        Dim SQL As String = "delete from " & table_name & " where " & t1 & " = @t2 "
        Dim cmd As New SqlCommand(SQL, oCmd.Connection)
        cmd.Parameters.AddWithValue("@t2", If(t2, ""))
        Try
            oCmd.Connection.Open()
            cmd.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message(), MsgBoxStyle.Exclamation, ("DorroRio - A1068"))
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Old Arabic name of the selected branch, captured when the row is selected. The rename code
    ''' matches dependent records on this value after drarador026 already holds the new name, so
    ''' it must not change between selecting and saving.
    ''' </summary>
    Dim o_br_ar As String
    ''' <summary>
    ''' Companion to o_br_ar that holds the old foreign name, captured at the same moment; the
    ''' foreign-name settings columns are matched on it during a rename.
    ''' </summary>
    Dim o_br_er As String
End Class
