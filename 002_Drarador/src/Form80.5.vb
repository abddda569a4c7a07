' Fills rows of DataGridView1 from items checked or selected in ListView1, looking each one up in
' treetable1 by the trimmed text of the item's fourth column. Button1_Click counts the checked
' items and writes one or more grid rows, starting at mow_data1_row and moving that index down so
' the next click continues below. The form-level counters lap1, halh and cr11 decide which row a
' multi-item batch starts on. CheckBox1 decides whether the picker closes and focus returns to the
' grid, or stays open for more picks. Lap_datagrid1 sets cr11 to the index of the last filled row
' in the unbroken run at the top of the grid.
Imports System.Data.SqlClient
Partial Public Class Form80
    Inherits System.Windows.Forms.Form

    Friend WithEvents TextBox10 As System.Windows.Forms.TextBox
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents ListView1 As System.Windows.Forms.ListView

    ''' <summary>
    ''' Holds the first-column value of the row Lap_datagrid1 is currently reading. The loop leaves
    ''' it set to the last value it read.
    ''' </summary>
    Public u_name As String
    ''' <summary>
    ''' Index of the grid row that the next lookup writes into. Button1_Click moves it forward after
    ''' each pick, or resets the picker when CheckBox1 is checked.
    ''' </summary>
    Public mow_data1_row As Integer
    ''' <summary>
    ''' Index of the last row in the leading run of rows whose first cell is filled. It is -1 when
    ''' the first row is empty. Lap_datagrid1 sets it, and Button1_Click compares it against
    ''' mow_data1_row - lap1 when several items are checked.
    ''' </summary>
    Public cr11 As Integer
    ''' <summary>
    ''' Row count of the grid, as captured by Lap_datagrid1 for its loop bound.
    ''' </summary>
    Public uuu As Integer
    ''' <summary>
    ''' Loop index used by Lap_datagrid1. It is a field, so its value after the loop stays visible
    ''' to the rest of the form.
    ''' </summary>
    Public li As Integer
    ''' <summary>
    ''' Set to 0 at the start of each click and to 1 once the first checked item has been written.
    ''' Later checked items in the same click therefore go to following rows instead of overwriting
    ''' the first one.
    ''' </summary>
    Public halh As Integer

    ''' <summary>
    ''' 0 until a click finishes without closing the picker, then 1. It is reset to 0 whenever
    ''' CheckBox1 closes the picker. The multi-item branch subtracts it from mow_data1_row before
    ''' comparing with cr11.
    ''' </summary>
    Private lap1 As Integer
    ''' <summary>
    ''' The count of checked items picks one of three paths: none checked uses the selected items,
    ''' exactly one checked fills the current row, and several checked fill consecutive rows. Each
    ''' path runs the same query and cell assignments, so a change to how a row is filled has to be
    ''' made in every one of them. Any exception is shown in a message box, and the cursor is always
    ''' restored in Finally.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim c As String
        Try
            ' The wait cursor stays on until Finally runs, including on the Exit Sub paths,
            ' because Exit Sub inside Try still runs Finally.
            Cursor = Cursors.WaitCursor
            Lap_datagridveiw1()
            ' Resetting halh makes the first checked item of this click go to the current row.
            halh = 0
            Dim d, s, kk As Integer

            With Me.ListView1

                ' s ends as (number of checked items) - 1. For example, 0 checked gives -1, 1
                ' checked gives 0, and 3 checked gives 2.
                kk = .Items.Count - 1
                s = -1
                For d = 0 To kk
                    If .Items(d).Checked Then
                        s = s + 1
                    End If
                Next d

                ' One empty row is appended on every click, before any branch decides where to
                ' write.
                DataGridView1.Rows.Add()

                ' No item is checked, so the item comes from the ListView selection instead.
                If s < 0 Then
                    ' When several items are selected, c keeps the fourth-column text of the last
                    ' one. When nothing is selected, c stays Nothing and the query below receives
                    ' an empty string.
                    For Each itm As ListViewItem In .SelectedItems
                        c = itm.SubItems(3).Text.Trim

                    Next
                    ' Column3 is treated as a combo cell so the three unit values can be offered
                    ' as its choices.
                    Dim kk4 As DataGridViewComboBoxCell = CType(DataGridView1.Rows(mow_data1_row).Cells("Column3"), DataGridViewComboBoxCell)
                    ' The item number is passed as a parameter rather than joined into the SQL
                    ' text. Only rows with mchek = 1 are considered.
                    strSQL11 = "select * from treetable1 where mchek = 1 and mnumber = @mnumber "
                    data_adapter11 = New SqlDataAdapter(strSQL11, CSUD)
                    data_adapter11.SelectCommand.Parameters.AddWithValue("@mnumber", If(c, ""))

                    data_set11 = New DataSet
                    data_adapter11.Fill(data_set11)
                    ' kk11 is the row count minus one. The fill below runs only when exactly one
                    ' row matched (kk11 = 0). With zero or several matches the grid row is left as
                    ' it was, but the later steps still run.
                    kk11 = data_set11.Tables(0).Rows.Count - 1
                    If kk11 = 0 Then

                        data_row11 = data_set11.Tables(0).Rows(kk11)
                        DataGridView1.Rows(mow_data1_row).Cells("Column7").Value = data_row11.Item("mnumber")
                        DataGridView1.Rows(mow_data1_row).Cells("Column1").Value = data_row11.Item("mname")
                        ' Val of an empty or non-numeric cell is 0, so a missing quantity in
                        ' column index 2 becomes 1. A typed value of 1 is also rewritten as 1.
                        If Val(DataGridView1(2, mow_data1_row).Value) <= 1 Then
                            DataGridView1.Rows(mow_data1_row).Cells("Column2").Value = 1
                        End If
                        ' The three unit values are appended to whatever choices the cell already
                        ' holds. The first one is then shown as the current value.
                        kk4.Items.Add(data_row11.Item("unite1"))
                        kk4.Items.Add(data_row11.Item("unite2"))
                        kk4.Items.Add(data_row11.Item("unite3"))
                        kk4.Value = data_row11.Item("unite1")
                        ' Get_price leaves its result in d_price, which the next two lines read.
                        ' The call must stay before them.
                        Get_price(data_row11.Item("mname"))
                        DataGridView1.Rows(mow_data1_row).Cells("Column4").Value = d_price 'd_price
                        ' Line total is price times the quantity in Column2. For example, d_price
                        ' 2.5 with quantity 1 gives 2.5, and with quantity 4 gives 10.
                        DataGridView1.Rows(mow_data1_row).Cells("Column5").Value = d_price * DataGridView1.Rows(mow_data1_row).Cells("Column2").Value
                        DataGridView1.Rows(mow_data1_row).Cells("Column6").Value = ComboBox2.Text
                        ' The location is looked up from the item number together with the text
                        ' currently in ComboBox2, the same text stored in Column6.
                        DataGridView1.Rows(mow_data1_row).Cells("Column12").Value = Location(data_row11.Item("mnumber"), ComboBox2.Text)

                        ' When trem67 is "1", Column13 gets today's date as yyyy/MM/dd. Column14
                        ' gets trem67 in every case.
                        If data_row11.Item("trem67") = "1" Then
                            DataGridView1.Rows(mow_data1_row).Cells("Column13").Value = Format(Now, "yyyy/MM/dd")
                        End If
                        ' A negative trem34 is divided by sub1: trem34 -6 with sub1 3 gives -2. A
                        ' zero or positive trem34 gives 0.
                        If Val(data_row11.Item("trem34")) < 0 Then
                            DataGridView1.Rows(mow_data1_row).Cells("Column16").Value = data_row11.Item("trem34") / data_row11.Item("sub1")
                        Else
                            DataGridView1.Rows(mow_data1_row).Cells("Column16").Value = 0
                        End If
                        DataGridView1.Rows(mow_data1_row).Cells("Column14").Value = data_row11.Item("trem67")

                    End If

                    ' When checked, the picker closes after this pick and the user goes back to
                    ' editing the grid. When unchecked, the picker stays open and the next pick
                    ' lands on the following row.
                    If CheckBox1.Checked = True Then

                        GroupBox3.Visible = False
                        ' Resetting lap1 here matters because Exit Sub below skips the lap1 = 1
                        ' step at the end of the method.
                        lap1 = 0
                        TextBox10.Text = ""
                        ListView1.Items.Clear()

                        DataGridView1.Enabled = True
                        DataGridView1.Select()
                        DataGridView1.Focus()
                        ' The cell that gets focus depends on which column is visible, tested in
                        ' the order Column8, Column9, Column2: cell index 2, 3 or 4 of the row
                        ' just written.
                        If Column8.Visible = True Then
                            DataGridView1.CurrentCell = DataGridView1.Rows(mow_data1_row).Cells(2)
                        ElseIf Column9.Visible = True Then
                            DataGridView1.CurrentCell = DataGridView1.Rows(mow_data1_row).Cells(3)
                        ElseIf Column2.Visible = True Then
                            DataGridView1.CurrentCell = DataGridView1.Rows(mow_data1_row).Cells(4)
                        End If
                        ' Refdata runs only on the closing path, after the last row of the batch
                        ' has been written.
                        Refdata()
                        Exit Sub

                    Else

                        ' The next pick goes into the row below. Unchecking every item gives the
                        ' next click a fresh count.
                        mow_data1_row = mow_data1_row + 1

                        For i As Integer = 0 To ListView1.Items.Count - 1 Step 1
                            ListView1.Items(i).Checked = False
                        Next

                    End If
                Else


                    ' Exactly one item is checked. The loop walks every item, but only the checked
                    ' one is looked up and written to mow_data1_row.
                    If s = 0 Then
                        Dim d1, s1, kk1 As Integer

                        For d1 = 0 To ListView1.Items.Count - 1 Step 1
                            If ListView1.Items(d1).Checked Then
                                ' The item number is taken from the checked item, not from the
                                ' selection as in the branch above.
                                c = ListView1.Items(d1).SubItems(3).Text.Trim

                                Dim kk4 As DataGridViewComboBoxCell = CType(DataGridView1.Rows(mow_data1_row).Cells("Column3"), DataGridViewComboBoxCell)
                                strSQL11 = "select * from treetable1 where mchek = 1 and mnumber = @mnumber "
                                data_adapter11 = New SqlDataAdapter(strSQL11, CSUD)
                                data_adapter11.SelectCommand.Parameters.AddWithValue("@mnumber", If(c, ""))

                                data_set11 = New DataSet
                                data_adapter11.Fill(data_set11)
                                kk11 = data_set11.Tables(0).Rows.Count - 1
                                If kk11 = 0 Then

                                    data_row11 = data_set11.Tables(0).Rows(kk11)
                                    DataGridView1.Rows(mow_data1_row).Cells("Column7").Value = data_row11.Item("mnumber")
                                    DataGridView1.Rows(mow_data1_row).Cells("Column1").Value = data_row11.Item("mname")
                                    If Val(DataGridView1(2, mow_data1_row).Value) <= 1 Then
                                        DataGridView1.Rows(mow_data1_row).Cells("Column2").Value = 1
                                    End If
                                    kk4.Items.Add(data_row11.Item("unite1"))
                                    kk4.Items.Add(data_row11.Item("unite2"))
                                    kk4.Items.Add(data_row11.Item("unite3"))
                                    kk4.Value = data_row11.Item("unite1")
                                    Get_price(data_row11.Item("mname"))
                                    DataGridView1.Rows(mow_data1_row).Cells("Column4").Value = d_price 'd_price
                                    DataGridView1.Rows(mow_data1_row).Cells("Column5").Value = d_price * DataGridView1.Rows(mow_data1_row).Cells("Column2").Value
                                    DataGridView1.Rows(mow_data1_row).Cells("Column6").Value = ComboBox2.Text
                                    DataGridView1.Rows(mow_data1_row).Cells("Column12").Value = Location(data_row11.Item("mnumber"), ComboBox2.Text)

                                    If data_row11.Item("trem67") = "1" Then
                                        DataGridView1.Rows(mow_data1_row).Cells("Column13").Value = Format(Now, "yyyy/MM/dd")
                                    End If
                                    If Val(data_row11.Item("trem34")) < 0 Then
                                        DataGridView1.Rows(mow_data1_row).Cells("Column16").Value = data_row11.Item("trem34") / data_row11.Item("sub1")
                                    Else
                                        DataGridView1.Rows(mow_data1_row).Cells("Column16").Value = 0
                                    End If
                                    DataGridView1.Rows(mow_data1_row).Cells("Column14").Value = data_row11.Item("trem67")

                                End If
                            End If

                        Next d1

                        ' The close-or-continue step is the same as in the no-checked branch.
                        If CheckBox1.Checked = True Then

                            GroupBox3.Visible = False
                            lap1 = 0
                            TextBox10.Text = ""
                            ListView1.Items.Clear()
                            DataGridView1.Enabled = True
                            DataGridView1.Select()
                            DataGridView1.Focus()
                            If Column8.Visible = True Then
                                DataGridView1.CurrentCell = DataGridView1.Rows(mow_data1_row).Cells(2)
                            ElseIf Column9.Visible = True Then
                                DataGridView1.CurrentCell = DataGridView1.Rows(mow_data1_row).Cells(3)
                            ElseIf Column2.Visible = True Then
                                DataGridView1.CurrentCell = DataGridView1.Rows(mow_data1_row).Cells(4)
                            End If
                            Refdata()
                            Exit Sub

                        Else

                            ' Moves to the next row and clears the checks, the same as the
                            ' unchecked path of the no-checked branch.
                            mow_data1_row = mow_data1_row + 1
                            For i As Integer = 0 To ListView1.Items.Count - 1 Step 1
                                ListView1.Items(i).Checked = False
                            Next

                        End If


                    ElseIf s > 0 Then
                        ' Several items are checked. The first one goes to the current row and
                        ' each later one to another row, with halh telling them apart.
                        Dim d1 As Integer

                        ' When mow_data1_row - lap1 equals cr11, later items move strictly down
                        ' and rows are appended as needed. For example, with lap1 1 and cr11 4,
                        ' the fixed-direction path is used only when mow_data1_row is 5.
                        If mow_data1_row - lap1 = cr11 Then
                            For d1 = 0 To ListView1.Items.Count - 1 Step 1
                                If ListView1.Items(d1).Checked Then
                                    ' The first checked item (halh still 0) fills the current row.
                                    If halh = 0 Then
                                        c = ListView1.Items(d1).SubItems(3).Text.Trim

                                        Dim kk4 As DataGridViewComboBoxCell = CType(DataGridView1.Rows(mow_data1_row).Cells("Column3"), DataGridViewComboBoxCell)
                                        strSQL11 = "select * from treetable1 where mchek = 1 and mnumber = @mnumber "
                                        data_adapter11 = New SqlDataAdapter(strSQL11, CSUD)
                                        data_adapter11.SelectCommand.Parameters.AddWithValue("@mnumber", If(c, ""))

                                        data_set11 = New DataSet
                                        data_adapter11.Fill(data_set11)
                                        kk11 = data_set11.Tables(0).Rows.Count - 1
                                        If kk11 = 0 Then

                                            data_row11 = data_set11.Tables(0).Rows(kk11)
                                            DataGridView1.Rows(mow_data1_row).Cells("Column7").Value = data_row11.Item("mnumber")
                                            DataGridView1.Rows(mow_data1_row).Cells("Column1").Value = data_row11.Item("mname")
                                            If Val(DataGridView1(2, mow_data1_row).Value) <= 1 Then
                                                DataGridView1.Rows(mow_data1_row).Cells("Column2").Value = 1
                                            End If
                                            kk4.Items.Add(data_row11.Item("unite1"))
                                            kk4.Items.Add(data_row11.Item("unite2"))
                                            kk4.Items.Add(data_row11.Item("unite3"))
                                            kk4.Value = data_row11.Item("unite1")
                                            Get_price(data_row11.Item("mname"))
                                            DataGridView1.Rows(mow_data1_row).Cells("Column4").Value = d_price 'd_price
                                            DataGridView1.Rows(mow_data1_row).Cells("Column5").Value = d_price * DataGridView1.Rows(mow_data1_row).Cells("Column2").Value
                                            DataGridView1.Rows(mow_data1_row).Cells("Column6").Value = ComboBox2.Text
                                            DataGridView1.Rows(mow_data1_row).Cells("Column12").Value = Location(data_row11.Item("mnumber"), ComboBox2.Text)

                                            If data_row11.Item("trem67") = "1" Then
                                                DataGridView1.Rows(mow_data1_row).Cells("Column13").Value = Format(Now, "yyyy/MM/dd")
                                            End If
                                            If Val(data_row11.Item("trem34")) < 0 Then
                                                DataGridView1.Rows(mow_data1_row).Cells("Column16").Value = data_row11.Item("trem34") / data_row11.Item("sub1")
                                            Else
                                                DataGridView1.Rows(mow_data1_row).Cells("Column16").Value = 0
                                            End If
                                            DataGridView1.Rows(mow_data1_row).Cells("Column14").Value = data_row11.Item("trem67")

                                        End If
                                        ' From here on, checked items in this click go to the next
                                        ' rows.
                                        halh = 1
                                    Else

                                        ' Each later checked item moves down one row. A row is
                                        ' appended when the index passes the end, so the write
                                        ' that follows always has a target.
                                        mow_data1_row = mow_data1_row + 1
                                        If mow_data1_row >= DataGridView1.Rows.Count Then
                                            DataGridView1.Rows.Add()
                                        End If

                                        Dim kk5 As DataGridViewComboBoxCell = CType(DataGridView1.Rows(mow_data1_row).Cells("Column6"), DataGridViewComboBoxCell)
                                        c = ListView1.Items(d1).SubItems(3).Text.Trim

                                        Dim kk4 As DataGridViewComboBoxCell = CType(DataGridView1.Rows(mow_data1_row).Cells("Column3"), DataGridViewComboBoxCell)
                                        strSQL11 = "select * from treetable1 where mchek = 1 and mnumber = @mnumber "
                                        data_adapter11 = New SqlDataAdapter(strSQL11, CSUD)
                                        data_adapter11.SelectCommand.Parameters.AddWithValue("@mnumber", If(c, ""))

                                        data_set11 = New DataSet
                                        data_adapter11.Fill(data_set11)
                                        kk11 = data_set11.Tables(0).Rows.Count - 1
                                        If kk11 = 0 Then

                                            data_row11 = data_set11.Tables(0).Rows(kk11)
                                            DataGridView1.Rows(mow_data1_row).Cells("Column7").Value = data_row11.Item("mnumber")
                                            DataGridView1.Rows(mow_data1_row).Cells("Column1").Value = data_row11.Item("mname")
                                            If Val(DataGridView1(2, mow_data1_row).Value) <= 1 Then
                                                DataGridView1.Rows(mow_data1_row).Cells("Column2").Value = 1
                                            End If
                                            kk4.Items.Add(data_row11.Item("unite1"))
                                            kk4.Items.Add(data_row11.Item("unite2"))
                                            kk4.Items.Add(data_row11.Item("unite3"))
                                            kk4.Value = data_row11.Item("unite1")
                                            Get_price(data_row11.Item("mname"))
                                            DataGridView1.Rows(mow_data1_row).Cells("Column4").Value = d_price 'd_price
                                            DataGridView1.Rows(mow_data1_row).Cells("Column5").Value = d_price * DataGridView1.Rows(mow_data1_row).Cells("Column2").Value
                                            DataGridView1.Rows(mow_data1_row).Cells("Column6").Value = ComboBox2.Text
                                            DataGridView1.Rows(mow_data1_row).Cells("Column12").Value = Location(data_row11.Item("mnumber"), ComboBox2.Text)

                                            If data_row11.Item("trem67") = "1" Then
                                                DataGridView1.Rows(mow_data1_row).Cells("Column13").Value = Format(Now, "yyyy/MM/dd")
                                            End If
                                            If Val(data_row11.Item("trem34")) < 0 Then
                                                DataGridView1.Rows(mow_data1_row).Cells("Column16").Value = data_row11.Item("trem34") / data_row11.Item("sub1")
                                            Else
                                                DataGridView1.Rows(mow_data1_row).Cells("Column16").Value = 0
                                            End If
                                            DataGridView1.Rows(mow_data1_row).Cells("Column14").Value = data_row11.Item("trem67")

                                        End If
                                    End If
                                End If
                            Next

                        Else

                            For d1 = 0 To ListView1.Items.Count - 1 Step 1
                                If ListView1.Items(d1).Checked Then
                                    ' Same first-item handling as above. Afterward a negative row
                                    ' index is clamped to 0.
                                    If halh = 0 Then
                                        c = ListView1.Items(d1).SubItems(3).Text.Trim

                                        Dim kk4 As DataGridViewComboBoxCell = CType(DataGridView1.Rows(mow_data1_row).Cells("Column3"), DataGridViewComboBoxCell)
                                        strSQL11 = "select * from treetable1 where mchek = 1 and mnumber = @mnumber "
                                        data_adapter11 = New SqlDataAdapter(strSQL11, CSUD)
                                        data_adapter11.SelectCommand.Parameters.AddWithValue("@mnumber", If(c, ""))

                                        data_set11 = New DataSet
                                        data_adapter11.Fill(data_set11)
                                        kk11 = data_set11.Tables(0).Rows.Count - 1
                                        If kk11 = 0 Then

                                            data_row11 = data_set11.Tables(0).Rows(kk11)
                                            DataGridView1.Rows(mow_data1_row).Cells("Column7").Value = data_row11.Item("mnumber")
                                            DataGridView1.Rows(mow_data1_row).Cells("Column1").Value = data_row11.Item("mname")
                                            If Val(DataGridView1(2, mow_data1_row).Value) <= 1 Then
                                                DataGridView1.Rows(mow_data1_row).Cells("Column2").Value = 1
                                            End If
                                            kk4.Items.Add(data_row11.Item("unite1"))
                                            kk4.Items.Add(data_row11.Item("unite2"))
                                            kk4.Items.Add(data_row11.Item("unite3"))
                                            kk4.Value = data_row11.Item("unite1")
                                            Get_price(data_row11.Item("mname"))
                                            DataGridView1.Rows(mow_data1_row).Cells("Column4").Value = d_price 'd_price
                                            DataGridView1.Rows(mow_data1_row).Cells("Column5").Value = d_price * DataGridView1.Rows(mow_data1_row).Cells("Column2").Value
                                            DataGridView1.Rows(mow_data1_row).Cells("Column6").Value = ComboBox2.Text
                                            DataGridView1.Rows(mow_data1_row).Cells("Column12").Value = Location(data_row11.Item("mnumber"), ComboBox2.Text)

                                            If data_row11.Item("trem67") = "1" Then
                                                DataGridView1.Rows(mow_data1_row).Cells("Column13").Value = Format(Now, "yyyy/MM/dd")
                                            End If
                                            If Val(data_row11.Item("trem34")) < 0 Then
                                                DataGridView1.Rows(mow_data1_row).Cells("Column16").Value = data_row11.Item("trem34") / data_row11.Item("sub1")
                                            Else
                                                DataGridView1.Rows(mow_data1_row).Cells("Column16").Value = 0
                                            End If
                                            DataGridView1.Rows(mow_data1_row).Cells("Column14").Value = data_row11.Item("trem67")

                                        End If
                                        If mow_data1_row < 0 Then
                                            mow_data1_row = 0
                                        End If
                                        halh = 1
                                    Else
                                        ' Item 0 steps the row up by one, but never below 0. Every
                                        ' other item steps it down by one. No row is appended on
                                        ' this path, so the target row has to exist already, or
                                        ' the exception is caught and shown in the message box.
                                        If d1 = 0 Then
                                            If mow_data1_row > 0 Then
                                                mow_data1_row = mow_data1_row - 1
                                            End If
                                        Else

                                            mow_data1_row = mow_data1_row + 1

                                        End If

                                        ' The item number is read after the row index has been
                                        ' moved, so it is written into the new target row.
                                        c = ListView1.Items(d1).SubItems(3).Text.Trim

                                        Dim kk4 As DataGridViewComboBoxCell = CType(DataGridView1.Rows(mow_data1_row).Cells("Column3"), DataGridViewComboBoxCell)
                                        strSQL11 = "select * from treetable1 where mchek = 1 and mnumber = @mnumber "
                                        data_adapter11 = New SqlDataAdapter(strSQL11, CSUD)
                                        data_adapter11.SelectCommand.Parameters.AddWithValue("@mnumber", If(c, ""))

                                        data_set11 = New DataSet
                                        data_adapter11.Fill(data_set11)
                                        kk11 = data_set11.Tables(0).Rows.Count - 1
                                        If kk11 = 0 Then

                                            data_row11 = data_set11.Tables(0).Rows(kk11)
                                            DataGridView1.Rows(mow_data1_row).Cells("Column7").Value = data_row11.Item("mnumber")
                                            DataGridView1.Rows(mow_data1_row).Cells("Column1").Value = data_row11.Item("mname")
                                            If Val(DataGridView1(2, mow_data1_row).Value) <= 1 Then
                                                DataGridView1.Rows(mow_data1_row).Cells("Column2").Value = 1
                                            End If
                                            kk4.Items.Add(data_row11.Item("unite1"))
                                            kk4.Items.Add(data_row11.Item("unite2"))
                                            kk4.Items.Add(data_row11.Item("unite3"))
                                            kk4.Value = data_row11.Item("unite1")
                                            Get_price(data_row11.Item("mname"))
                                            DataGridView1.Rows(mow_data1_row).Cells("Column4").Value = d_price 'd_price
                                            DataGridView1.Rows(mow_data1_row).Cells("Column5").Value = d_price * DataGridView1.Rows(mow_data1_row).Cells("Column2").Value
                                            DataGridView1.Rows(mow_data1_row).Cells("Column6").Value = ComboBox2.Text
                                            DataGridView1.Rows(mow_data1_row).Cells("Column12").Value = Location(data_row11.Item("mnumber"), ComboBox2.Text)

                                            If data_row11.Item("trem67") = "1" Then
                                                DataGridView1.Rows(mow_data1_row).Cells("Column13").Value = Format(Now, "yyyy/MM/dd")
                                            End If
                                            If Val(data_row11.Item("trem34")) < 0 Then
                                                DataGridView1.Rows(mow_data1_row).Cells("Column16").Value = data_row11.Item("trem34") / data_row11.Item("sub1")
                                            Else
                                                DataGridView1.Rows(mow_data1_row).Cells("Column16").Value = 0
                                            End If
                                            DataGridView1.Rows(mow_data1_row).Cells("Column14").Value = data_row11.Item("trem67")

                                        End If
                                    End If
                                End If
                            Next

                        End If

                        ' Closes the picker or continues, as in the other branches. The only
                        ' difference is the Column2 case below.
                        If CheckBox1.Checked = True Then

                            GroupBox3.Visible = False
                            lap1 = 0
                            TextBox10.Text = ""
                            ListView1.Items.Clear()

                            DataGridView1.Enabled = True
                            DataGridView1.Select()
                            DataGridView1.Focus()
                            If Column8.Visible = True Then
                                DataGridView1.CurrentCell = DataGridView1.Rows(mow_data1_row).Cells(2)
                            ElseIf Column9.Visible = True Then
                                DataGridView1.CurrentCell = DataGridView1.Rows(mow_data1_row).Cells(3)
                            ElseIf Column2.Visible = True Then
                                ' With only Column2 visible, focus goes to the first cell of the
                                ' row after the last written one. That row has to exist for the
                                ' assignment to succeed.
                                DataGridView1.Select()
                                DataGridView1.Focus()
                                DataGridView1.CurrentCell = DataGridView1.Rows(mow_data1_row + 1).Cells(0)
                            End If
                            Refdata()
                            Exit Sub

                        Else

                            ' With the picker left open, the next click starts one row further
                            ' down.
                            mow_data1_row = mow_data1_row + 1

                            For i As Integer = 0 To ListView1.Items.Count - 1 Step 1
                                ListView1.Items(i).Checked = False
                            Next

                        End If
                    End If

                End If


            End With


            ' Reached only when the picker stayed open. After the first such click, lap1 is 1,
            ' which shifts the cr11 comparison in the multi-item branch by one.
            If lap1 = 0 Then
                lap1 = 1
            End If

        Catch ex As Exception
            ' Any failure, such as a query error or an out-of-range row, ends the click here with
            ' the message shown. Rows already written stay in the grid.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Northwind Apps - A2190")
        Finally
            ' Restored on every exit, including errors and the early Exit Sub paths.
            Cursor = Cursors.Default
        End Try
    End Sub
    ''' <summary>
    ''' Sets cr11 to the index of the last row before the first row whose first cell is empty or
    ''' Nothing. For example, first cells "A", "B", "", "C" give cr11 = 1. An empty first row gives
    ''' -1.
    ''' </summary>
    Public Sub Lap_datagrid1()

        Try

            ' RowCount is turned into a string and converted back to an Integer when stored in
            ' uuu.
            Me.uuu = Me.DataGridView1.RowCount.ToString()
            ' Starting at -1 makes cr11 end as the count of filled leading rows minus one.
            cr11 = -1

            ' The loop uses the li field itself as its counter, so li keeps the index where the
            ' scan stopped.
            For Me.li = 0 To Me.uuu - 1

                ' A Nothing cell value becomes a Nothing string, which VB's string comparison
                ' treats as equal to "". Both therefore end the scan.
                u_name = Me.DataGridView1.Item(0, Me.li).Value

                ' The scan stops at the first gap, so filled rows after it are not counted.
                If u_name = "" Then

                    Exit For
                End If
                ' Reached only for rows with a filled first cell, each one raising cr11 by one.
                cr11 = cr11 + 1
            Next

        Catch ex As Exception

        End Try

    End Sub
End Class
