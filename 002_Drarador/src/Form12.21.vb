' Handles a grid of item lines whose column layout depends on use_kind, together with a lookup
' panel (GroupBox3) that lists treetable1 rows for the current row and various small form events.
' A menu command reads the current grid cell and does one of three things: it fills empty cells
' with defaults and opens the panel, or it passes a cell value to store1 or unite11. Showing the
' panel loads ComboBox6 from category rows, and picking a category refills the panel's two list
' boxes. ListBox1 and ListBox9 are always cleared and filled together, so item i of one belongs
' with item i of the other. Handlers share form-level state: the CSUD connection string, the
' data_row field, the last row index cr11, and the mode flags use_kind, use_valid and umata.
Imports System.Data.Common
Imports System.Data.SqlClient
Imports System.Drawing.Printing
Partial Public Class Form12
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Dispatches on the current cell's column and on use_kind. Most branches leave with Exit Sub,
    ''' so the use_valid block at the end runs only in three cases: when use_kind is neither 0 nor
    ''' 1, when the column matches no branch, or when the column 0 lookup returned rows or failed.
    ''' </summary>
    Private Sub MenuItem35_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem35.Click
        Dim c1 As Integer = DataGrid1.CurrentCell.ColumnNumber
        Dim r1 As Integer = DataGrid1.CurrentCell.RowNumber
        If use_kind = 0 Then
            ' Focus returns True only if the grid actually takes focus; if it does not, the
            ' handler does nothing.
            If DataGrid1.Focus() Then
                If c1 = 0 Then

                    ' Layout for use_kind 0: empty cells get defaults before the lookup. Column 1
                    ' becomes 1, columns 3 to 5 become 0, and column 6 takes ComboBox2's text. For
                    ' example, a new row with only column 0 typed ends up as 1, 0, 0, 0 plus the
                    ' ComboBox2 text. A column 1 value of "1" is simply rewritten as 1.
                    If (DataGrid1(r1, 1).ToString = "") Or (DataGrid1(r1, 1).ToString = "1") Then DataGrid1(r1, 1) = 1
                    If (DataGrid1(r1, 3).ToString = "") Then DataGrid1(r1, 3) = 0
                    If (DataGrid1(r1, 4).ToString = "") Then DataGrid1(r1, 4) = 0
                    If (DataGrid1(r1, 5).ToString = "") Then DataGrid1(r1, 5) = 0
                    If (DataGrid1(r1, 6).ToString = "") Then DataGrid1(r1, 6) = ComboBox2.Text

                    '1aaa*************************************************************************************************************
                    Dim query1 As String
                    Dim data_adapter As SqlDataAdapter
                    Dim data_set As New DataSet
                    Dim k1, ol1 As Integer
                    Dim cc11 As String

                    ' The search text comes from column 0 of the current row.
                    cc11 = DataGrid1(r1, 0).ToString
                    ' Both lists are cleared together so their indexes stay paired (mcom in
                    ' ListBox1, unite1 in ListBox9).
                    ListBox1.Items.Clear()
                    ListBox9.Items.Clear()

                    ' With an empty search the query returns every mchek = 1 row. Otherwise the
                    ' text is wrapped in wildcards on both sides, so "ab" becomes "%ab%" and
                    ' matches any mcom containing ab. k1 records which of the two queries was
                    ' built.
                    If cc11 = "" Then
                        query1 = "select * from treetable1 where mchek = 1 order by mname"
                        k1 = 1
                    Else
                        query1 = "select * from treetable1 where mchek = 1 and mcom like @mcom order by mname"
                        k1 = 2
                    End If

                    Try
                        data_adapter = New SqlDataAdapter(query1, CSUD)
                        ' The parameter is added only for k1 = 2, because only that query text
                        ' contains @mcom.
                        If k1 = 2 Then data_adapter.SelectCommand.Parameters.AddWithValue("@mcom", "%" & cc11 & "%")
                        ' Maps the adapter's default "Table" name to treetable1, so the
                        ' Tables("treetable1") lookups below find the filled table.
                        data_adapter.TableMappings.Add("Table", "treetable1")
                        data_adapter.Fill(data_set)

                        Dim dataview As New DataView(data_set.Tables("treetable1"))
                        ' ol1 is the last row index, so it is -1 when nothing matched, and the
                        ' loops below are skipped by the ol1 >= 0 guards.
                        ol1 = data_set.Tables("treetable1").Rows.Count - 1
                        If k1 = 1 Then
                            If ol1 >= 0 Then
                                For i = 0 To ol1
                                    data_row = data_set.Tables("treetable1").Rows(i)
                                    ListBox1.Items.Add(data_row("mcom"))

                                    ListBox9.Items.Add(data_row("unite1"))
                                Next
                            Else
                                ' With no filter and no rows, the panel is not opened and the grid
                                ' stays enabled.
                                Exit Sub
                            End If
                            ' The grid is disabled while the panel is open. Making GroupBox3
                            ' visible fires GroupBox3_VisibleChanged, which reloads ComboBox6.
                            ' When umata is 0, Label41 and MenuItem3 are also disabled.
                            DataGrid1.Enabled = False
                            GroupBox3.Visible = True
                            GroupBox3.BringToFront()
                            If umata = 0 Then
                                Label41.Enabled = False
                                MenuItem3.Enabled = False
                            End If
                            GroupBox3.Focus()
                            TextBox10.Focus()
                        ElseIf k1 = 2 Then
                            If ol1 >= 0 Then
                                For i = 0 To ol1
                                    data_row = data_set.Tables("treetable1").Rows(i)
                                    ListBox1.Items.Add(data_row("mcom"))

                                    ListBox9.Items.Add(data_row("unite1"))
                                Next
                                DataGrid1.Enabled = False
                                GroupBox3.Visible = True
                                GroupBox3.BringToFront()
                                If umata = 0 Then
                                    Label41.Enabled = False
                                    MenuItem3.Enabled = False
                                End If
                                GroupBox3.Focus()
                                TextBox10.Focus()
                                ' The search text is copied into TextBox10 so the panel shows the
                                ' filter that produced the lists; the unfiltered path leaves
                                ' TextBox10 as it was.
                                TextBox10.Text = cc11
                            Else
                                ' With a filter but no matches, the panel still opens with empty
                                ' lists and the typed text. Exit Sub then skips the use_valid
                                ' block.
                                DataGrid1.Enabled = False
                                GroupBox3.Visible = True
                                GroupBox3.BringToFront()
                                If umata = 0 Then
                                    Label41.Enabled = False
                                    MenuItem3.Enabled = False
                                End If
                                GroupBox3.Focus()
                                TextBox10.Focus()
                                TextBox10.Text = cc11
                                Exit Sub
                            End If
                        End If
                    Catch exc As Exception
                        ' If Fill throws, nothing has been disabled yet, so the grid stays usable
                        ' after the message.
                        MsgBox(exc.Message, MsgBoxStyle.Exclamation, "DorroRio - A4964")
                    End Try
                ElseIf c1 = 6 Then
                    '==========================================
                    store1(DataGrid1(r1, 6).ToString)
                    Exit Sub
                ElseIf c1 = 2 Then
                    '==========================================
                    unite11(DataGrid1(r1, 0).ToString)
                    Exit Sub
                End If
            Else
                Exit Sub
            End If
        ElseIf use_kind = 1 Then

            ' Layout for use_kind 1 has one more column, so every default and the store column
            ' shift one place to the right compared with use_kind 0.
            If DataGrid1.Focus() Then
                If c1 = 0 Then

                    ' Column 1 becomes 1, column 2 becomes 1, columns 4 to 6 become 0, and column
                    ' 7 takes ComboBox2's text.
                    If (DataGrid1(r1, 1).ToString = "") Or (DataGrid1(r1, 1).ToString = "1") Then DataGrid1(r1, 1) = 1
                    If (DataGrid1(r1, 2).ToString = "") Then DataGrid1(r1, 2) = 1
                    If (DataGrid1(r1, 4).ToString = "") Then DataGrid1(r1, 4) = 0
                    If (DataGrid1(r1, 5).ToString = "") Then DataGrid1(r1, 5) = 0
                    If (DataGrid1(r1, 6).ToString = "") Then DataGrid1(r1, 6) = 0
                    If (DataGrid1(r1, 7).ToString = "") Then DataGrid1(r1, 7) = ComboBox2.Text

                    '1aaa*************************************************************************************************************
                    Dim query1 As String
                    Dim data_adapter As SqlDataAdapter
                    Dim data_set As New DataSet
                    Dim k1, ol1 As Integer
                    Dim cc11 As String

                    ' From here on, the lookup is the same as in the use_kind 0 branch; only the
                    ' message caption differs.
                    cc11 = DataGrid1(r1, 0).ToString
                    ListBox1.Items.Clear()
                    ListBox9.Items.Clear()

                    If cc11 = "" Then
                        query1 = "select * from treetable1 where mchek = 1 order by mname"
                        k1 = 1
                    Else
                        query1 = "select * from treetable1 where mchek = 1 and mcom like @mcom order by mname"
                        k1 = 2
                    End If

                    Try
                        data_adapter = New SqlDataAdapter(query1, CSUD)
                        If k1 = 2 Then data_adapter.SelectCommand.Parameters.AddWithValue("@mcom", "%" & cc11 & "%")
                        data_adapter.TableMappings.Add("Table", "treetable1")
                        data_adapter.Fill(data_set)

                        Dim dataview As New DataView(data_set.Tables("treetable1"))
                        ol1 = data_set.Tables("treetable1").Rows.Count - 1
                        If k1 = 1 Then
                            If ol1 >= 0 Then
                                For i = 0 To ol1
                                    data_row = data_set.Tables("treetable1").Rows(i)
                                    ListBox1.Items.Add(data_row("mcom"))

                                    ListBox9.Items.Add(data_row("unite1"))
                                Next
                            Else
                                Exit Sub
                            End If
                            DataGrid1.Enabled = False
                            GroupBox3.Visible = True
                            GroupBox3.BringToFront()
                            If umata = 0 Then
                                Label41.Enabled = False
                                MenuItem3.Enabled = False
                            End If
                            GroupBox3.Focus()
                            TextBox10.Focus()
                        ElseIf k1 = 2 Then
                            If ol1 >= 0 Then
                                For i = 0 To ol1
                                    data_row = data_set.Tables("treetable1").Rows(i)
                                    ListBox1.Items.Add(data_row("mcom"))

                                    ListBox9.Items.Add(data_row("unite1"))
                                Next
                                DataGrid1.Enabled = False
                                GroupBox3.Visible = True
                                GroupBox3.BringToFront()
                                If umata = 0 Then
                                    Label41.Enabled = False
                                    MenuItem3.Enabled = False
                                End If
                                GroupBox3.Focus()
                                TextBox10.Focus()
                                TextBox10.Text = cc11
                            Else
                                DataGrid1.Enabled = False
                                GroupBox3.Visible = True
                                GroupBox3.BringToFront()
                                If umata = 0 Then
                                    Label41.Enabled = False
                                    MenuItem3.Enabled = False
                                End If
                                GroupBox3.Focus()
                                TextBox10.Focus()
                                TextBox10.Text = cc11
                                Exit Sub
                            End If
                        End If
                    Catch exc As Exception
                        MsgBox(exc.Message, MsgBoxStyle.Exclamation, "DorroRio - A4965")
                    End Try
                ElseIf c1 = 7 Then
                    '==========================================
                    store1(DataGrid1(r1, 7).ToString)
                    Exit Sub
                ElseIf c1 = 2 Then
                    '==========================================
                    unite11(DataGrid1(r1, 0).ToString)
                    Exit Sub
                End If
            Else
                Exit Sub
            End If
        End If
        ' Second dispatch by column: column 6 sends column 0's value to Date_v, column 7 sends the
        ' store cell to store1, and column 2 sends column 0's value to unite11.
        If use_valid = 1 Then
            If c1 = 6 Then
                '========================================================================
                Date_v(DataGrid1(r1, 0).ToString)
            ElseIf c1 = 7 Then
                '========================================================================
                store1(DataGrid1(r1, 7).ToString)
            ElseIf c1 = 2 Then
                '========================================================================
                unite11(DataGrid1(r1, 0).ToString)
            End If

        End If


    End Sub

    ''' <summary>
    ''' Clicking any of the listed labels hides ListBox2.
    ''' </summary>
    Private Sub Label2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label2.Click, Label3.Click, Label4.Click, Label5.Click, Label6.Click, Label7.Click, Label8.Click, Label9.Click, Label10.Click, Label11.Click, Label12.Click, Label19.Click, Label20.Click, Label21.Click, Label22.Click, Label23.Click, Label24.Click, Label26.Click, Label27.Click, Label28.Click, Label29.Click, Label30.Click, Label45.Click, Label48.Click, Label49.Click, Label78.Click, Label79.Click, Label80.Click, Label207.Click
        ListBox2.Visible = False
    End Sub
    ''' <summary>
    ''' Clicking any of these labels both empties and hides ListBox5 and ListBox11, so they hold no
    ''' stale items when shown again.
    ''' </summary>
    Private Sub Label58_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label56.Click, Label58.Click, Label59.Click, Label34.Click, Label57.Click, Label96.Click, Label97.Click, Label94.Click, Label93.Click, Label92.Click, Label91.Click, Label90.Click, Label87.Click
        ListBox5.Items.Clear()
        ListBox5.Visible = False

        ListBox11.Items.Clear()
        ListBox11.Visible = False
    End Sub

    ''' <summary>
    ''' Runs on both show and hide. On show it rebuilds ComboBox6 from mchek = 3 rows ordered by
    ''' mfraction; on hide it only empties the combo.
    ''' </summary>
    Private Sub GroupBox3_VisibleChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GroupBox3.VisibleChanged
        If GroupBox3.Visible Then
            ComboBox6.Items.Clear()
            ComboBox6.Text = ""
            Dim query As String
            Dim data_set As New DataSet
            Dim oledbdataadapter1 As SqlDataAdapter
            '---------------------------------

            Try
                query = "select * from treetable1 where mchek = 3 order by mfraction asc"
                oledbdataadapter1 = New SqlDataAdapter(query, CSUD)
                oledbdataadapter1.TableMappings.Add("Table", "treetable1")
                data_set = New DataSet
                oledbdataadapter1.Fill(data_set)
                Dim ol1 As Integer
                ol1 = data_set.Tables("treetable1").Rows.Count - 1
                If ol1 >= 0 Then
                    ' A single-space entry goes first. Selecting it yields " ", which passes the s
                    ' <> "" test in ComboBox6_SelectedIndexChanged and filters with "% %", so only
                    ' mprime values containing a space match.
                    ComboBox6.Items.Add(" ")
                    For i = 0 To ol1
                        data_row = data_set.Tables("treetable1").Rows(i)
                        ComboBox6.Items.Add(data_row("mcom"))
                    Next
                Else
                    ' With no category rows the combo stays empty, without even the blank entry.
                    Exit Sub
                End If
            Catch exc As Exception
                MsgBox(exc.Message, MsgBoxStyle.Exclamation, "DorroRio - A4966")

            End Try
        Else
            ComboBox6.Items.Clear()
        End If
    End Sub
    ''' <summary>
    ''' Refills the panel lists with mchek = 1 rows whose mprime contains the selected category
    ''' text, ordered by mfraction.
    ''' </summary>
    Private Sub ComboBox6_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox6.SelectedIndexChanged

        Dim s, ss As String
        Dim data_set As New DataSet
        Dim oledbdataadapter1 As SqlDataAdapter

        Dim k As Integer
        s = CStr(ComboBox6.SelectedItem)

        '---------------------------------
        ss = TextBox10.Text
        ' An empty selection, such as the one after Items.Clear, leaves the lists with their
        ' earlier contents.
        If s <> "" Then
            ListBox1.Items.Clear()
            ListBox9.Items.Clear()

            Try
                oledbdataadapter1 = New SqlDataAdapter("select * from treetable1 where mchek = 1 and mprime like @mprime order by mfraction asc", CSUD)
                oledbdataadapter1.SelectCommand.Parameters.AddWithValue("@mprime", "%" & s & "%")
                oledbdataadapter1.TableMappings.Add("Table", "treetable1")
                data_set = New DataSet
                oledbdataadapter1.Fill(data_set)

                k = data_set.Tables("treetable1").Rows.Count - 1
                If k >= 0 Then
                    ' With exactly one match, the item's mcom is also put into TextBox10. With
                    ' several matches the lists are only filled.
                    If k = 0 Then
                        data_row = data_set.Tables("treetable1").Rows(k)
                        ListBox1.Items.Add(data_row("mcom"))
                        ListBox9.Items.Add(data_row("unite1"))
                        TextBox10.Text = CStr(data_row("mcom"))
                        Exit Sub
                    ElseIf k > 0 Then
                        For i = 0 To k
                            data_row = data_set.Tables("treetable1").Rows(i)
                            ListBox1.Items.Add(data_row("mcom"))
                            ListBox9.Items.Add(data_row("unite1"))
                        Next
                    End If
                Else
                    ' With no matches the lists stay empty, because they were cleared before the
                    ' query.
                    Exit Sub
                End If
            Catch exc As Exception
                MsgBox(exc.Message, MsgBoxStyle.Exclamation, "DorroRio - A4967")

            End Try

        End If

        '************************************************************************

    End Sub


    ''' <summary>
    ''' Toggles between normal and maximized, and keeps the label's image in step: index 0 when
    ''' maximized, index 1 when normal.
    ''' </summary>
    Private Sub Label98_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label98.Click
        If Me.WindowState = System.Windows.Forms.FormWindowState.Normal Then
            Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
            Label98.ImageIndex = 0
        Else
            Me.WindowState = System.Windows.Forms.FormWindowState.Normal
            Label98.ImageIndex = 1
        End If

    End Sub

    ''' <summary>
    ''' Fills ComboBox10 with the acom value of each treetable row whose aend is '3'.
    ''' </summary>
    Private Sub la_aco()
        Dim data_adapter As SqlDataAdapter
        Dim data_set As New DataSet
        Dim st As String
        Dim aa As Integer = 0
        ComboBox10.Items.Clear()


        st = "select * from treetable where aend ='3' "
        ' The adapter below is built from CSUD itself and manages its own connection. The
        ' connection c is only opened here and then disposed in Finally.
        Dim c As New SqlConnection(CSUD)
        Try
            c.Open()
            data_adapter = New SqlDataAdapter(st, CSUD)
            data_set = New DataSet()
            ' Any database error here is shown in a message and the list is left empty.
            data_adapter.Fill(data_set)
        Catch exc As Exception
            MsgBox(exc.Message, MsgBoxStyle.Exclamation, "DorroRio")
            ' Finally still runs after this Exit Sub, so c is disposed on the error path too.
            Exit Sub
        Finally
            c.Dispose()
        End Try

        ' There is no table mapping here, so the result is read as Tables(0).
        aa = data_set.Tables(0).Rows.Count - 1


        If aa >= 0 Then

            For i = 0 To aa

                data_row = data_set.Tables(0).Rows(i)


                ComboBox10.Items.Add(data_row("acom"))


            Next

        Else
            Exit Sub
        End If


    End Sub

    ''' <summary>
    ''' la_aco runs each time GroupBox1 becomes visible, so ComboBox10 is rebuilt from the database
    ''' on every show.
    ''' </summary>
    Private Sub GroupBox1_VisibleChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GroupBox1.VisibleChanged
        If GroupBox1.Visible Then
            la_aco()
        End If
    End Sub

    Private Sub MenuItem20_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem20.Click
        ' Reuses Label44's click logic for this menu item.
        Label44_Click(sender, e)
    End Sub

    Private Sub DataGrid1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles DataGrid1.MouseDown
        Try
            Dim c1 As Integer = DataGrid1.CurrentCell.ColumnNumber
            Dim r1 As Integer = DataGrid1.CurrentCell.RowNumber
            ' Only when the current cell is in row 0 and that row's column 0 is empty is
            ' add_row(0) called. total2 then recomputes on every mouse down.
            If (r1 = 0) And (DataGrid1(r1, 0).ToString = "") Then add_row(r1)
            total2()
        Catch exc As Exception
            MsgBox(exc.Message, MsgBoxStyle.Exclamation, "DorroRio - A4968")
        End Try

    End Sub
    ''' <summary>
    ''' For use_kind 0, checks each row's column 7 against stores1.sname with one query per row,
    ''' rows 0 through cr11. Database errors are not caught here, so they reach the caller.
    ''' </summary>
    Sub chek_store()
        If use_kind = 0 Then
            Dim k, F_val1 As String
            Dim n As Integer
            Dim data_set As New DataSet
            Dim data_adapter As SqlDataAdapter
            For j = 0 To cr11

                F_val1 = DataGrid1(j, 7).ToString

                k = "select * from stores1 where sname = @sname "

                data_adapter = New SqlDataAdapter(k, CSUD)
                data_adapter.SelectCommand.Parameters.AddWithValue("@sname", F_val1)
                data_set = New DataSet()
                data_adapter.Fill(data_set)

                ' n is the match count minus 1. A name found once gives n = 0 and is kept. Not
                ' found gives -1 and a duplicate gives 1; both are replaced by ComboBox2's text.
                n = data_set.Tables(0).Rows.Count - 1

                If n <> 0 Then
                    DataGrid1(j, 7) = ComboBox2.Text
                Else

                End If

            Next
        End If

    End Sub
    ''' <summary>
    ''' Steps through every bill4 row ordered by bnumber and runs the load sequence once per
    ''' distinct number. Equal numbers are adjacent after sorting, so 3, 3, 5 loads 3 and then 5.
    ''' The query, dataset and counters are form-level fields.
    ''' </summary>
    Private Sub MenuItem37_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem37.Click
        Try
            query35 = "select * from bill4 order by bnumber"
            data_adapter35 = New SqlDataAdapter(query35, CSUD)
            data_set35 = New DataSet()
            data_adapter35.Fill(data_set35)
            kk35 = data_set35.Tables(0).Rows.Count - 1
            If kk35 >= 0 Then
                For rj = 0 To kk35
                    data_row35 = data_set35.Tables(0).Rows(rj)
                    ' Val turns a non-numeric bnumber into 0 instead of throwing.
                    n22 = CInt(Val(data_row35("bnumber")))

                    If rj = 0 Then
                        n23 = n22
                        TextBox1.Text = CStr(n23)
                        ' Each number is put in TextBox1 and loaded through TextBox1_Leave.
                        ' Label15_Click and Button5_Click follow only while Label115 is hidden.
                        TextBox1_Leave(sender, e)
                        If Not (Label115.Visible) Then
                            Label15_Click(sender, e)
                            Button5_Click(sender, e)
                        End If
                    Else
                        If n22 <> n23 Then
                            n23 = n22
                            TextBox1.Text = CStr(n23)
                            TextBox1_Leave(sender, e)
                            If Not (Label115.Visible) Then
                                Label15_Click(sender, e)
                                Button5_Click(sender, e)
                            End If
                        End If
                    End If
                Next
            End If
        Catch exc As Exception
            MsgBox(exc.Message, MsgBoxStyle.Exclamation, "DorroRio - A1945")
        End Try
    End Sub

    Private Sub Button51_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button51.Click
        ' Each click opens a new, non-modal Form59.
        Dim g As New Form59()
        g.Show()
    End Sub

    Private Sub Button52_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button52.Click
        GroupBox23.Visible = False
    End Sub

    Private Sub DataGrid1_Navigate(ByVal sender As Object, ByVal ne As System.Windows.Forms.NavigateEventArgs) Handles DataGrid1.Navigate

    End Sub

    ''' <summary>
    ''' Only RadioButton1 is wired to this handler, but it also fires when RadioButton1 is
    ''' unchecked, and it then reads the other two buttons. If none of the three is checked, ch1
    ''' keeps its previous value.
    ''' </summary>
    Private Sub RadioButton1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton1.CheckedChanged
        If RadioButton1.Checked Then
            ch1 = 0
        ElseIf RadioButton3.Checked Then
            ch1 = 1
        ElseIf RadioButton4.Checked Then
            ch1 = 2
        End If
        Try
            ' For use_kind 0 the totals come from total2. For use_kind 1 they are summed inline
            ' over rows 0 through cr11.
            If use_kind = 0 Then
                total2()
            ElseIf use_kind = 1 Then
                dis = 0
                ' ch1 = 1 adds column 5 times column 6 divided by 100 per row, so 200 and 10 give
                ' 20. ch1 = 0 adds column 6 directly. ch1 = 2 leaves dis at 0. d ends equal to
                ' dis.
                If ch1 = 1 Then
                    For i = 0 To cr11
                        dis = dis + (Val(DataGrid1(i, 5).ToString()) * Val(DataGrid1(i, 6).ToString())) / 100
                        d = dis
                    Next
                ElseIf ch1 = 0 Then
                    For i = 0 To cr11
                        dis = dis + (Val(DataGrid1(i, 6)))
                        d = dis
                    Next
                End If
                ' c is the plain sum of column 5 over the same rows.
                c = 0
                For i = 0 To cr11
                    c = c + (Val(DataGrid1(i, 5).ToString))
                Next
            End If
        Catch ex As Exception
            ' Any error ends the handler silently, leaving dis, d and c with whatever had been
            ' added up to that point.
            Exit Sub
        End Try
    End Sub

    Private Sub ComboBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox1.SelectedIndexChanged
        ' When ComboBox1 shows the first literal, ComboBox4 copies TextBox2's text; when it shows
        ' the second, it takes repaybox. Any other text leaves ComboBox4 unchanged.
        If ComboBox1.Text = "آجل" Then
            ComboBox4.Text = TextBox2.Text
        ElseIf ComboBox1.Text = "نقدي" Then
            ComboBox4.Text = repaybox
        End If
    End Sub

    ''' <summary>
    ''' A handler of this type takes a string identifier and a DataRowView.
    ''' </summary>
    Public Delegate Sub RecordSelectedEventHandler(ByVal form_id As String, ByVal data_row_view As DataRowView)

    ''' <summary>
    ''' Plain holder that pairs a database column name with a display name, a delimiter, select and
    ''' display flags, and a text alignment. The constructor copies each argument unchanged into its
    ''' matching public field and checks nothing.
    ''' </summary>
    Private Class FieldInfo
        Public DbName As String
        Public DisplayName As String
        Public Delimiter As String
        Public IsSelectField As Boolean
        Public IsDisplayField As Boolean
        Public FieldAlignment As HorizontalAlignment

        Public Sub New(ByVal db_name As String, ByVal display_name As String, ByVal field_delimiter As String, ByVal is_select_field As Boolean, ByVal is_display_field As Boolean, ByVal field_alignment As HorizontalAlignment)
            Me.DbName = db_name
            Me.DisplayName = display_name
            Me.Delimiter = field_delimiter
            Me.IsSelectField = is_select_field
            Me.IsDisplayField = is_display_field
            Me.FieldAlignment = field_alignment
        End Sub
    End Class

End Class
