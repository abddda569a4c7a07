' Lets the user tick items in a pick grid (DataGridView2) and copies each ticked item's treetable1
' record into consecutive rows of DataGridView1, filling in units, price, VAT figures and
' defaults, then moves focus to the next cell to edit. Button1_Click first calls Lap_datagridveiw2
' to count the filled pick rows into dr12, then walks that range, with mow_data1_row and halh
' carrying the target row from one item to the next. The class can also delete table rows by a
' column value. It can also stage a picture into the hamzaphp table by emptying that table and
' inserting the image shown in PictureBox1. Each database step opens its own connection from CSUD.
Partial Public Class Form241
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Adapter, row and SQL text reused by every lookup in Button1_Click; each lookup replaces
    ''' them, so afterwards they hold the last item looked up.
    ''' </summary>
    Public data_adapter11 As SqlClient.SqlDataAdapter
    Public data_row11 As DataRow
    Public strSQL11 As String

    ''' <summary>
    ''' Row count of the last lookup minus one: 0 means exactly one treetable1 match, the only case
    ''' that fills a row; -1 means no match.
    ''' </summary>
    Public kk11 As Integer
    ''' <summary>
    ''' Index in DataGridView1 of the row being written; Button1_Click starts at its current value
    ''' and adds one before each later ticked item, leaving it on the last row used.
    ''' </summary>
    Public mow_data1_row As Integer
    ''' <summary>
    ''' Stays 0 until the first ticked item with a non-empty code has been handled in Button1_Click,
    ''' matched or not; while 0, the next ticked item goes into mow_data1_row itself rather than the
    ''' row after it.
    ''' </summary>
    Public halh As Integer
    ''' <summary>
    ''' Reset to 0 when CheckBox1 closes the pick panel.
    ''' </summary>
    Public lap1 As Integer

    Friend WithEvents ComboBox6 As System.Windows.Forms.ComboBox
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    ''' <summary>
    ''' Pick grid: cell 0 is the tick box, cell 2 decides whether a row counts as filled, and
    ''' Column54 holds the item code that is looked up.
    ''' </summary>
    Friend WithEvents DataGridView2 As System.Windows.Forms.DataGridView
    Friend WithEvents Column54 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CheckBox2 As System.Windows.Forms.CheckBox
    Friend WithEvents TextBox10 As System.Windows.Forms.TextBox
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents Column25 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column15 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column18 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column12 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column13 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column14 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column6 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column7 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column8 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column9 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column21 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column10 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column24 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column11 As System.Windows.Forms.DataGridViewComboBoxColumn
    ''' <summary>
    ''' Shows the picture R_print_photo loads and then saves back out as bytes.
    ''' </summary>
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox

#Disable Warning BC42105 ' Function doesn't return a value on all code paths
    ''' <summary>
    ''' Rows examined are 0 through dr12, so this relies on the filled pick rows coming first; a row
    ''' is ticked when cell 0 equals True.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Try
            Dim Xr As Integer = 0

            ' Restored in Finally, even when a lookup throws and the message box is shown.
            Me.Cursor = Cursors.WaitCursor
            ' Refreshes dr12 before both loops below use it as their upper bound.
            Lap_datagridveiw2()

            halh = 0
            Dim mcode As String
            For i11 As Integer = 0 To CInt(dr12)

                ' Counts ticked rows so that DataGridView1 can be grown to hold them.
                If DataGridView2.Item(0, i11).Value = True Then
                    Xr = Xr + 1
                End If

            Next

            ' Rows.Add(n) appends n blank rows; e.g. 2 rows and 5 ticks add 3. Colouring and
            ' numbering are redone only when rows were added.
            If Me.DataGridView1.Rows.Count < Xr Then
                DataGridView1.Rows.Add(CInt(Xr) - DataGridView1.Rows.Count)
                Coloring_rows_DataGridView(DataGridView1)
                AutoNumberDataGridRows(DataGridView1)

            End If

            For j11 As Integer = 0 To CInt(dr12)
                If DataGridView2.Item(0, j11).Value = True Then
                    Dim bnt As Integer
                    ' The first written item goes into the current row; every later one first
                    ' steps mow_data1_row down by one.
                    If halh = 0 Then

                        ' Unit combo cell; its item list is rebuilt from the matched record below.
                        Dim cell_4 As DataGridViewComboBoxCell = CType(DataGridView1.Rows(mow_data1_row).Cells("Column4"), DataGridViewComboBoxCell)
                        Dim cell_11 As DataGridViewComboBoxCell = CType(DataGridView1.Rows(mow_data1_row).Cells("Column11"), DataGridViewComboBoxCell)


                        mcode = DataGridView2.Rows(j11).Cells("Column54").Value

                        ' Empty codes skip the lookup and leave halh at 0.
                        If mcode <> "" Then
                            strSQL11 = "select * from treetable1 where mnumber = @mcode "
                            data_adapter11 = New SqlClient.SqlDataAdapter(strSQL11, CSUD)
                            ' The code is passed as a parameter, not spliced into the SQL text.
                            data_adapter11.SelectCommand.Parameters.AddWithValue("@mcode", mcode)
                            data_set11 = New DataSet
                            data_adapter11.Fill(data_set11)
                            kk11 = data_set11.Tables(0).Rows.Count - 1
                            ' Fills only on exactly one match; zero or duplicate mnumber rows
                            ' leave the target row untouched.
                            If kk11 = 0 Then
                                data_row11 = data_set11.Tables(0).Rows(kk11)
                                DataGridView1.Rows(mow_data1_row).Cells("Column25").Value = data_row11.Item("trem63") ' رقم شركه مصنعت
                                DataGridView1.Rows(mow_data1_row).Cells("Column1").Value = data_row11.Item("mnumber")
                                DataGridView1.Rows(mow_data1_row).Cells("Column2").Value = data_row11.Item("mname")
                                DataGridView1.Rows(mow_data1_row).Cells("Column15").Value = data_row11.Item("trem1") '#كود رقم دولي
                                DataGridView1.Rows(mow_data1_row).Cells("Column18").Value = data_row11.Item("trem33") '"حساب م مبيعات
                                ' Column12 gets the item name only when Custom10 has that exact
                                ' value and the cell is empty, so text already typed there is
                                ' kept.
                                If Custom10 = "حربه" Then
                                    If DataGridView1.Rows(mow_data1_row).Cells("Column12").Value = "" Then
                                        DataGridView1.Rows(mow_data1_row).Cells("Column12").Value = data_row11.Item("mname")
                                    End If

                                End If

                                ' Val turns blank or non-numeric text into 0, so Column3, Column5
                                ' and Column24 fall back to 1 and the rest to 0, while non-zero
                                ' entries survive; Column7, Column21, Column10 and Column24 are
                                ' overwritten again further down.
                                If Val(DataGridView1.Rows(mow_data1_row).Cells("Column3").Value) = 0 Then
                                    DataGridView1.Rows(mow_data1_row).Cells("Column3").Value = 1
                                End If
                                If Val(DataGridView1.Rows(mow_data1_row).Cells("Column14").Value) = 0 Then
                                    DataGridView1.Rows(mow_data1_row).Cells("Column14").Value = 0
                                End If
                                If Val(DataGridView1.Rows(mow_data1_row).Cells("Column5").Value) = 0 Then
                                    DataGridView1.Rows(mow_data1_row).Cells("Column5").Value = 1
                                End If
                                If Val(DataGridView1.Rows(mow_data1_row).Cells("Column7").Value) = 0 Then
                                    DataGridView1.Rows(mow_data1_row).Cells("Column7").Value = 0
                                End If
                                If Val(DataGridView1.Rows(mow_data1_row).Cells("Column8").Value) = 0 Then
                                    DataGridView1.Rows(mow_data1_row).Cells("Column8").Value = 0
                                End If
                                If Val(DataGridView1.Rows(mow_data1_row).Cells("Column9").Value) = 0 Then
                                    DataGridView1.Rows(mow_data1_row).Cells("Column9").Value = 0
                                End If
                                If Val(DataGridView1.Rows(mow_data1_row).Cells("Column21").Value) <= 0 Then
                                    DataGridView1.Rows(mow_data1_row).Cells("Column21").Value = 0
                                End If
                                If Val(DataGridView1.Rows(mow_data1_row).Cells("Column10").Value) = 0 Then
                                    DataGridView1.Rows(mow_data1_row).Cells("Column10").Value = 0
                                End If
                                If Val(DataGridView1.Rows(mow_data1_row).Cells("Column24").Value) <= 0 Then
                                    DataGridView1.Rows(mow_data1_row).Cells("Column24").Value = 1
                                End If

                                ' The unit list is reset to the item's three units, and unite1 is
                                ' selected so that Get_price reads it as Column4's value.
                                cell_4.Items.Clear()
                                cell_4.Items.Add(data_row11.Item("unite1"))
                                cell_4.Items.Add(data_row11.Item("unite2"))
                                cell_4.Items.Add(data_row11.Item("unite3"))

                                cell_4.Value = data_row11.Item("unite1")
                                ' Arguments are the item number, TextBox2 text, ComboBox6 text and
                                ' the selected unit; the next lines read the shared d_price, Pvat
                                ' and vat_k straight after this call.
                                Get_price(data_row11.Item("mnumber"), Me.TextBox2.Text, Me.ComboBox6.Text, DataGridView1.Rows(mow_data1_row).Cells("Column4").Value)
                                DataGridView1.Rows(mow_data1_row).Cells("Column6").Value = data_row11.Item("trem8")
                                DataGridView1.Rows(mow_data1_row).Cells("Column7").Value = d_price
                                If Convert.ToDouble(Pvat) = "0" Then
                                    Pvat = Pvat
                                End If
                                DataGridView1.Rows(mow_data1_row).Cells("Column21").Value = Pvat
                                ' Line total is d_price times Column3 after defaulting, e.g. a
                                ' d_price of 2.5 with a blank Column3 (now 1) gives 2.5, and with
                                ' 4 gives 10.
                                DataGridView1.Rows(mow_data1_row).Cells("Column10").Value = d_price * DataGridView1.Rows(mow_data1_row).Cells("Column3").Value
                                DataGridView1.Rows(mow_data1_row).Cells("Column24").Value = vat_k
                                ' Column11 takes ComboBox2's current text.
                                DataGridView1.Rows(mow_data1_row).Cells("Column11").Value = Me.ComboBox2.Text


                            End If

                            ' Set even when the lookup matched nothing, so the next ticked item
                            ' moves to a new row.
                            halh = 1
                        End If

                    Else

                        ' Advances before writing; the row must already exist, or the index throws
                        ' and the outer Catch reports it.
                        mow_data1_row = mow_data1_row + 1

                        Dim cell_4 As DataGridViewComboBoxCell = CType(DataGridView1.Rows(mow_data1_row).Cells("Column4"), DataGridViewComboBoxCell)
                        Dim cell_11 As DataGridViewComboBoxCell = CType(DataGridView1.Rows(mow_data1_row).Cells("Column11"), DataGridViewComboBoxCell)


                        mcode = DataGridView2.Rows(j11).Cells("Column54").Value

                        ' Same lookup, defaults and pricing as the first-item branch, applied to
                        ' the advanced row.
                        If mcode <> "" Then
                            strSQL11 = "select * from treetable1 where mnumber = @mcode "
                            data_adapter11 = New SqlClient.SqlDataAdapter(strSQL11, CSUD)
                            data_adapter11.SelectCommand.Parameters.AddWithValue("@mcode", mcode)
                            data_set11 = New DataSet
                            data_adapter11.Fill(data_set11)
                            kk11 = data_set11.Tables(0).Rows.Count - 1
                            If kk11 = 0 Then
                                data_row11 = data_set11.Tables(0).Rows(kk11)

                                DataGridView1.Rows(mow_data1_row).Cells("Column25").Value = data_row11.Item("trem63") ' رقم شركه مصنعت
                                DataGridView1.Rows(mow_data1_row).Cells("Column1").Value = data_row11.Item("mnumber")
                                DataGridView1.Rows(mow_data1_row).Cells("Column2").Value = data_row11.Item("mname")
                                DataGridView1.Rows(mow_data1_row).Cells("Column15").Value = data_row11.Item("trem1") '#كود رقم دولي
                                DataGridView1.Rows(mow_data1_row).Cells("Column18").Value = data_row11.Item("trem33") '"حساب م مبيعات
                                If Custom10 = "حربه" Then
                                    If DataGridView1.Rows(mow_data1_row).Cells("Column12").Value = "" Then
                                        DataGridView1.Rows(mow_data1_row).Cells("Column12").Value = data_row11.Item("mname")
                                    End If
                                End If

                                If Val(DataGridView1.Rows(mow_data1_row).Cells("Column3").Value) = 0 Then
                                    DataGridView1.Rows(mow_data1_row).Cells("Column3").Value = 1
                                End If
                                If Val(DataGridView1.Rows(mow_data1_row).Cells("Column14").Value) = 0 Then
                                    DataGridView1.Rows(mow_data1_row).Cells("Column14").Value = 0
                                End If
                                If Val(DataGridView1.Rows(mow_data1_row).Cells("Column5").Value) = 0 Then
                                    DataGridView1.Rows(mow_data1_row).Cells("Column5").Value = 1
                                End If

                                If Val(DataGridView1.Rows(mow_data1_row).Cells("Column7").Value) = 0 Then
                                    DataGridView1.Rows(mow_data1_row).Cells("Column7").Value = 0
                                End If
                                If Val(DataGridView1.Rows(mow_data1_row).Cells("Column8").Value) = 0 Then
                                    DataGridView1.Rows(mow_data1_row).Cells("Column8").Value = 0
                                End If
                                If Val(DataGridView1.Rows(mow_data1_row).Cells("Column9").Value) = 0 Then
                                    DataGridView1.Rows(mow_data1_row).Cells("Column9").Value = 0
                                End If
                                If Val(DataGridView1.Rows(mow_data1_row).Cells("Column21").Value) <= 0 Then
                                    DataGridView1.Rows(mow_data1_row).Cells("Column21").Value = 0
                                End If
                                If Val(DataGridView1.Rows(mow_data1_row).Cells("Column10").Value) = 0 Then
                                    DataGridView1.Rows(mow_data1_row).Cells("Column10").Value = 0
                                End If
                                If Val(DataGridView1.Rows(mow_data1_row).Cells("Column24").Value) <= 0 Then
                                    DataGridView1.Rows(mow_data1_row).Cells("Column24").Value = 1
                                End If

                                cell_4.Items.Clear()
                                cell_4.Items.Add(data_row11.Item("unite1"))
                                cell_4.Items.Add(data_row11.Item("unite2"))
                                cell_4.Items.Add(data_row11.Item("unite3"))

                                cell_4.Value = data_row11.Item("unite1")
                                Get_price(data_row11.Item("mnumber"), Me.TextBox2.Text, Me.ComboBox6.Text, DataGridView1.Rows(mow_data1_row).Cells("Column4").Value)
                                DataGridView1.Rows(mow_data1_row).Cells("Column6").Value = data_row11.Item("trem8")
                                DataGridView1.Rows(mow_data1_row).Cells("Column18").Value = data_row11.Item("trem33")
                                DataGridView1.Rows(mow_data1_row).Cells("Column7").Value = d_price
                                If Convert.ToDouble(Pvat) = "0" Then
                                    Pvat = Pvat
                                End If
                                DataGridView1.Rows(mow_data1_row).Cells("Column21").Value = Pvat
                                DataGridView1.Rows(mow_data1_row).Cells("Column10").Value = d_price * DataGridView1.Rows(mow_data1_row).Cells("Column3").Value
                                DataGridView1.Rows(mow_data1_row).Cells("Column24").Value = vat_k
                                DataGridView1.Rows(mow_data1_row).Cells("Column11").Value = Me.ComboBox2.Text
                            End If

                        End If
                    End If
                    bnt = 878
                End If
            Next


            ' With CheckBox1 ticked the pick panel closes and resets: its grid is emptied,
            ' TextBox10 and lap1 cleared, and the cursor goes to the first visible of Column12,
            ' Column13 and Column3 on the last row used.
            If CheckBox1.Checked Then
                Panel3.Visible = False
                CheckBox2.Checked = False
                lap1 = 0
                Me.TextBox10.Text = ""

                ' The next click therefore starts from an empty pick grid, and dr12 is recomputed
                ' then.
                DataGridView2.Rows.Clear()
                DataGridView1.Enabled = True
                DataGridView1.Select()
                DataGridView1.Focus()
                If Column12.Visible() = True Then

                    DataGridView1.CurrentCell = DataGridView1.Rows(mow_data1_row).Cells("Column12")
                ElseIf Column12.Visible() = False And Column13.Visible = True Then

                    DataGridView1.CurrentCell = DataGridView1.Rows(mow_data1_row).Cells("Column13")

                ElseIf Column12.Visible() = False And Column13.Visible = False Then

                    DataGridView1.CurrentCell = DataGridView1.Rows(mow_data1_row).Cells("Column3")

                End If
                ' Refdata runs in both branches, after the focus move here and before it
                ' otherwise.
                Refdata()
            Else

                Refdata()

                DataGridView1.Select()
                DataGridView1.Focus()

            End If
            Dim row As Integer = 15
            ' When Column12 and Column13 are both hidden and Column1 or Column2 shows, Column3 of
            ' the last row used becomes current and selected, overriding the choice made above.
            If Column1.Visible() = True And Column2.Visible() = True And Column12.Visible = False And Column13.Visible = False Then
                DataGridView1.CurrentCell = DataGridView1.Rows(mow_data1_row).Cells("Column3")
                DataGridView1.Rows(mow_data1_row).Cells("Column3").Selected = True

            ElseIf Column1.Visible = False And Column2.Visible = True And Column12.Visible = False And Column13.Visible = False Then

                DataGridView1.CurrentCell = DataGridView1.Rows(mow_data1_row).Cells("Column3")
                DataGridView1.Rows(mow_data1_row).Cells("Column3").Selected = True
            ElseIf Column1.Visible = True And Column2.Visible = False And Column12.Visible = False And Column13.Visible = False Then
                DataGridView1.CurrentCell = DataGridView1.Rows(mow_data1_row).Cells("Column3")
                DataGridView1.Rows(mow_data1_row).Cells("Column3").Selected = True

            End If

        Catch ex As Exception
            ' Any failure stops the remaining items and is shown as a message.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A5262")
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub
#Enable Warning BC42105 ' Function doesn't return a value on all code paths
#Disable Warning BC42105 ' Function doesn't return a value on all code paths
#Disable Warning BC42105 ' Function doesn't return a value on all code paths
    ''' <summary>
    ''' Filled pick rows minus one, held as a String and converted with CInt where used; -1 means
    ''' none, and both loops in Button1_Click then run zero times.
    ''' </summary>
    Private dr12 As String

    ''' <summary>
    ''' Counts DataGridView2 rows whose cell 2 is non-empty; the loop ends when Rows(i) throws past
    ''' the last row, and the empty Catch keeps the count reached. E.g. cell 2 values a, blank, b
    ''' move dr12 through -1, 0, 0, 1.
    ''' </summary>
    Public Sub Lap_datagridveiw2()

        Try
            dr12 = -1

            For i As Integer = 0 To 10000000
                If CStr(DataGridView2.Rows(i).Cells(2).Value) <> "" Then
                    dr12 = dr12 + 1.0
                End If
            Next

        Catch ex As Exception

        End Try
    End Sub
#Enable Warning BC42105 ' Function doesn't return a value on all code paths
#Disable Warning BC42105 ' Function doesn't return a value on all code paths
    ''' <summary>
    ''' Deletes every row of table_name whose column t1 equals t2, matching a null t2 as empty text.
    ''' Table and column names are concatenated into the SQL, so they must be valid identifiers;
    ''' only the value is a parameter. The connection lives on the shared oCmd and is closed in
    ''' Finally even when the delete fails.
    ''' </summary>
    Public Sub delet_caltevik_n(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String)


        oCmd = New SqlClient.SqlCommand

        oCmd.Connection = New SqlClient.SqlConnection(CSUD)
        Dim query33 As String
        query33 = "delete from " & table_name & " where " & t1 & " = @t2 "
        Dim CommandDelete33 As New SqlClient.SqlCommand(query33, oCmd.Connection)
        CommandDelete33.Parameters.AddWithValue("@t2", If(t2, ""))
        Try
            oCmd.Connection.Open()
            CommandDelete33.ExecuteNonQuery()
        Catch myerror As Exception
            MsgBox(myerror.Message, MsgBoxStyle.Exclamation, "DorroRio - A5285")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
#Enable Warning BC42105 ' Function doesn't return a value on all code paths
#Disable Warning BC42105 ' Function doesn't return a value on all code paths
#Disable Warning BC42105 ' Function doesn't return a value on all code paths
    ''' <summary>
    ''' Leaves hamzaphp holding one image: the hamzaph photo whose txt equals r_photo, or the file
    ''' wph.jpg under pp1 when there is not exactly one match. The image is also shown in
    ''' PictureBox1.
    ''' </summary>
    Public Sub R_print_photo(ByVal r_photo As String)

        Try
            ' Clearing first means the table ends with only the row inserted below; a failed
            ' delete shows its own message and the insert still runs, while a failed open
            ' propagates here and stops the method.
            Delet_hamzaphp("hamzaphp")
            strSQL4 = "select * from hamzaph where txt = @r_photo "
            data_adapter4 = New SqlClient.SqlDataAdapter(strSQL4, CSUD)
            data_adapter4.SelectCommand.Parameters.AddWithValue("@r_photo", If(r_photo, ""))
            data_set4 = New DataSet
            data_adapter4.Fill(data_set4)
            Dim kk As Integer = data_set4.Tables(0).Rows.Count - 1
            Dim oldImg As Image = Me.PictureBox1.Image
            ' On exactly one match the photo bytes become the picture; the stream stays open
            ' because Image.FromStream needs it for the image's lifetime.
            If kk = 0 Then
                Dim bytQRCodeHave() As Byte

                bytQRCodeHave = data_set4.Tables(0).Rows(kk).Item("photo")
                Dim ms1 As New System.IO.MemoryStream(bytQRCodeHave)
                Me.PictureBox1.Image = Image.FromStream(ms1)
            Else
                Me.PictureBox1.Image = Image.FromFile(pp1 & "wph.jpg")
            End If
            ' The previous image is disposed only after PictureBox1 points at the new one.
            If oldImg IsNot Nothing Then oldImg.Dispose()

            Dim ms As New System.IO.MemoryStream()
            ' Saving with RawFormat keeps the format the image was decoded from, so the stored
            ' bytes match the source type.
            PictureBox1.Image.Save(ms, PictureBox1.Image.RawFormat)


            Dim barrImg As Byte() = ms.ToArray()

            ms.Close()
            Dim myConnz As New SqlClient.SqlConnection(CSUD)
            Dim myCommz As New SqlClient.SqlCommand
            Dim strSqlz As String = "INSERT INTO hamzaphp(Photo)VALUES (@Photo)"
            Dim myCmdz As New SqlClient.SqlCommand(strSqlz, myConnz)
            ' The bytes go into the Photo column as an Image-typed parameter.
            myCmdz.Parameters.Add(New SqlClient.SqlParameter("@Photo", SqlDbType.Image)).Value = barrImg
            Try
                myConnz.Open()
                myCmdz.ExecuteNonQuery()
            Finally
                myConnz.Close()
            End Try

        Catch myerror As Exception
            MsgBox(myerror.Message, MsgBoxStyle.Exclamation, "DorroRio - R1168")
        End Try
    End Sub
#Enable Warning BC42105 ' Function doesn't return a value on all code paths
#Disable Warning BC42105 ' Function doesn't return a value on all code paths
    ''' <summary>
    ''' Deletes all rows of table_name, whose name is concatenated into the SQL. The connection is
    ''' opened outside the Try, so an open failure reaches the caller, while a failed delete shows a
    ''' message and returns.
    ''' </summary>
    Public Sub Delet_hamzaphp(ByVal table_name As String)
        oCmd = New SqlClient.SqlCommand
        oCmd.Connection = New SqlClient.SqlConnection(CSUD)
        Dim query33 As String
        oCmd.Connection.Open()
        query33 = "delete from " & table_name & ""
        Dim CommandDelete33 As New SqlClient.SqlCommand(query33, oCmd.Connection)
        Try
            CommandDelete33.ExecuteNonQuery()
        Catch myerror As Exception
            MsgBox(myerror.Message, MsgBoxStyle.Exclamation, "DorroRio - A5287")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub

End Class
