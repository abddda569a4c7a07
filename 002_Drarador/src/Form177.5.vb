' Fills in an item row of DataGridView1 after a cell edit. It looks up the typed code or name in
' treetable1 and writes the item's name, second name, unit lists, price, line total and location
' into the row, then calls ref(). Each query keeps only rows whose mchek is 1, 4, 5 or 6. Lookups
' go from exact matches to substring matches: one hit fills the row, while several hits open
' Panel3 with DataGridView2 so the user can pick one, and at the last step no hits do too.
' Form-level fields carry state between the steps: the query objects, data_row1, wd3, uu, ron, and
' mow_data1_row, which remembers the row for the picker. Get_price_un is always called after the
' unit cell is set, because it reads Column4, and d_price is read right after it.
Imports System.Data.SqlClient
Imports AForge.Video
Imports AForge.Video.DirectShow
Imports System.Drawing.Printing

Imports Microsoft.Win32
Imports System.Net.Mail


Imports System.Drawing.Imaging

Imports Microsoft.Reporting.WinForms

Imports System.Security.Cryptography


Partial Public Class Form177
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs after any cell of DataGridView1 leaves edit mode; which column was edited picks the
    ''' lookup path: column 0 looks up by code, columns 1 and 2 look up by name, and later columns
    ''' only check that a code and name exist.
    ''' </summary>
    Private Sub DataGridView1_CellEndEdit(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridView1.CellEndEdit
        ' Any exception ends the handler with no message, so a failure partway through can leave a
        ' row with some cells updated and others not.
        Try
            ' When basee is not 0 the handler does nothing at all.
            If basee = 0 Then
                Dim ff As Integer
                Dim cccolm As Integer
                Try
                    ' With no current cell, column 4 is assumed, which sends control to the branch
                    ' for columns above 1.
                    cccolm = DataGridView1.CurrentCell.ColumnIndex

                Catch ex As Exception
                    cccolm = 4
                End Try
                Try
                    ' ron keeps the row index as text, and it is later copied into mow_data1_row
                    ' when the picker opens; uu is the numeric index used to address cells.
                    ron = DataGridView1.CurrentRow.Index.ToString
                Catch ex As Exception
                    ron = 0
                End Try
                Try
                    uu = DataGridView1.CurrentRow.Index
                Catch ex As Exception
                    uu = 0
                End Try

                ' A row whose code, name and second-name cells are all blank gets no lookup and no
                ' ref() call.
                If DataGridView1.Rows(uu).Cells("Column1").Value = "" And DataGridView1.Rows(uu).Cells("Column2").Value = "" And DataGridView1.Rows(uu).Cells("Column15").Value = "" Then

                Else
                    ' Quantity defaults to 1; for example a blank cell gives Val("") = 0, so it
                    ' becomes 1. Column27 gets the same default.
                    If Val(DataGridView1.Rows(uu).Cells("Column3").Value) = 0 Then DataGridView1.Rows(uu).Cells("Column3").Value = 1
                    If Val(DataGridView1.Rows(uu).Cells("Column27").Value) = 0 Then DataGridView1.Rows(uu).Cells("Column27").Value = 1
                    ' Column11 takes ComboBox2's text when it is blank, and ComboBox2's text is
                    ' also what Location_i receives for each matched item.
                    Dim ccoobbb As DataGridViewComboBoxCell = DataGridView1.Rows(uu).Cells("Column11")
                    If CStr(ccoobbb.Value) = "" Then
                        ccoobbb.Dispose()
                        ccoobbb.Value = ComboBox2.Text
                    End If
                    Dim strNcode_1, strNcode_2 As String
                    strNcode_1 = ""
                    strNcode_2 = ""
                    ' When the code cell's Value is Nothing, ToString throws, and strNcode_1 stays
                    ' as the empty string.
                    Try
                        strNcode_1 = DataGridView1.Rows(uu).Cells("Column1").Value.ToString
                    Catch ex As Exception
                        If strNcode_1 = Nothing Then strNcode_1 = ""
                    End Try
                    Dim s As String
                    Try
                        s = DataGridView1.Rows(uu).Cells("Column1").Value.ToString
                    Catch ex As Exception
                        If s = Nothing Then s = ""
                    End Try
                    ' close_lan chooses where the name search text comes from: "1" and "3" read
                    ' Column2, and "2" reads Column15. The same split picks the name query further
                    ' down.
                    Try
                        If close_lan = "1" Then
                            strNcode_2 = DataGridView1.Rows(uu).Cells("Column2").Value.ToString
                        ElseIf close_lan = "2" Then
                            strNcode_2 = DataGridView1.Rows(uu).Cells("Column15").Value.ToString
                        ElseIf close_lan = "3" Then
                            strNcode_2 = DataGridView1.Rows(uu).Cells("Column2").Value.ToString
                        End If
                    Catch ex As Exception
                        If strNcode_2 = Nothing Then strNcode_2 = ""
                    End Try
                    ' Column 0 is the code column. The lookup cascade is: exact mnumber, exact
                    ' trem10, exact trem11, substring of mnumber, substring of trem10, then
                    ' substring of trem11.
                    If cccolm = 0 Then
                        If strNcode_1 <> "" Then
                            Dim combobox123 As DataGridViewComboBoxCell = DataGridView1.Rows(uu).Cells("Column4")
                            Dim combobox12345 As DataGridViewComboBoxCell = DataGridView1.Rows(uu).Cells("Column19")

                            ' AND binds tighter than OR here, so this reads as "mchek is 1, 4, 5
                            ' or 6, and mnumber equals the code". The same pattern is used in
                            ' every query below.
                            strSQL1 = "select * from treetable1 where mchek = 1 and mnumber = @code or mchek = 4 and mnumber = @code or mchek = 5 and mnumber = @code or mchek = 6 and mnumber = @code"
                            data_adapter1 = New SqlClient.SqlDataAdapter(strSQL1, CSUD)
                            data_adapter1.SelectCommand.Parameters.AddWithValue("@code", strNcode_1)
                            data_set1 = New DataSet : data_adapter1.Fill(data_set1)
                            ' ff is the row count minus one: 0 means exactly one match, a positive
                            ' value means several, and -1 means none. For example 3 rows give ff =
                            ' 2.
                            ff = data_set1.Tables(0).Rows.Count - 1
                            Try
                                ' The current unit is read before the lists are cleared, so the
                                ' user's earlier unit choice can be matched against the new item's
                                ' units.
                                wd3 = DataGridView1.Rows(uu).Cells("Column4").Value
                            Catch ex As Exception
                                wd3 = ""
                            End Try
                            ' Both lists are cleared before refilling so repeated edits do not
                            ' pile up entries; if no single match is found, they are left empty.
                            combobox123.Items.Clear()
                            combobox12345.Items.Clear()
                            If ff = 0 Then
                                data_row1 = data_set1.Tables(0).Rows(ff)
                                ' The two combo lists are filled in step: unite1 goes with trem25,
                                ' unite2 with trem28, and unite3 with trem29. The first pair is
                                ' always added, and the other two only when their unit is
                                ' non-empty.
                                combobox123.Items.Add(data_row1("unite1"))
                                If data_row1("unite2") <> "" Then combobox123.Items.Add(data_row1("unite2"))
                                If data_row1("unite3") <> "" Then combobox123.Items.Add(data_row1("unite3"))
                                combobox12345.Items.Add(data_row1("trem25"))
                                If data_row1("trem28") <> "" Then combobox12345.Items.Add(data_row1("trem28"))
                                If data_row1("trem29") <> "" Then combobox12345.Items.Add(data_row1("trem29"))
                                combobox123.Dispose()
                                combobox12345.Dispose()
                                ' The earlier unit choice is matched against either list. Unit 2
                                ' or 3 is kept only when that item has no separate code in trem10
                                ' or trem11; otherwise the row goes back to unit 1. The code
                                ' treats trem10 and trem11 as codes tied to unite2 and unite3.
                                If wd3 = data_row1("unite1") Or wd3 = data_row1("trem25") Then
                                    combobox123.Value = data_row1("unite1")
                                    combobox12345.Value = data_row1("trem25")
                                ElseIf (wd3 = data_row1("unite2") And data_row1("unite2") <> "") Or (wd3 = data_row1("trem28") And data_row1("trem28") <> "") Then
                                    If data_row1("trem10") = "" Then
                                        combobox123.Value = data_row1("unite2")
                                        combobox12345.Value = data_row1("trem28")
                                    Else
                                        combobox123.Value = data_row1("unite1")
                                        combobox12345.Value = data_row1("trem25")
                                    End If
                                ElseIf (wd3 = data_row1("unite3") And data_row1("unite3") <> "") Or (wd3 = data_row1("trem29") And data_row1("trem29") <> "") Then
                                    If data_row1("trem11") = "" Then
                                        combobox123.Value = data_row1("unite3")
                                        combobox12345.Value = data_row1("trem29")
                                    Else
                                        combobox123.Value = data_row1("unite1")
                                        combobox12345.Value = data_row1("trem25")
                                    End If

                                Else
                                    combobox123.Value = data_row1("unite1")
                                    combobox12345.Value = data_row1("trem25")
                                End If
                                DataGridView1.Rows(uu).Cells("Column2").Value = data_row1("mname")
                                ' Name, price-list text from ComboBox6, the unit now set in
                                ' Column4, and the code are passed in, and d_price is read on the
                                ' next line as the unit price.
                                Get_price_un(DataGridView1.Rows(uu).Cells("Column2").Value, ComboBox6.Text, DataGridView1.Rows(uu).Cells("Column4").Value, DataGridView1.Rows(uu).Cells("Column1").Value)
                                DataGridView1.Rows(uu).Cells("Column7").Value = d_price
                                ' The line total is unit price times quantity; for example a price
                                ' of 2.5 and a quantity of 4 give 10.
                                DataGridView1.Rows(uu).Cells("Column8").Value = Val(DataGridView1.Rows(uu).Cells("Column7").Value) * Val(DataGridView1.Rows(uu).Cells("Column3").Value)
                                DataGridView1.Rows(uu).Cells("Column15").Value = data_row1("trem1")
                                ' Only this exact-code path touches the date in Column17. With
                                ' bas530 = 1, chek_date_ex runs for the code, and a Column17 date
                                ' equal to today is replaced by now_date_exp; otherwise Column17
                                ' is set to the current moment.
                                If bas530 = 1 Then
                                    chek_date_ex(strNcode_1)
                                    If (Format(DataGridView1.Rows(uu).Cells("Column17").Value, "yyyy/MM/dd")) = Format(Date.Now, "yyyy/MM/dd") Then DataGridView1.Rows(uu).Cells("Column17").Value = now_date_exp
                                Else
                                    DataGridView1.Rows(uu).Cells("Column17").Value = Date.Now
                                End If
                                DataGridView1.Rows(uu).Cells("Column28").Value = data_row1("trem8")
                                DataGridView1.Rows(uu).Cells("Column29").Value = data_row1("trem26")
                                ' Column26 is filled from Location_i, using the item's mnumber and
                                ' the text of ComboBox2.
                                DataGridView1.Rows(uu).Cells("Column26").Value = Location_i(data_row1("mnumber"), ComboBox2.Text)


                            Else

                                Dim combobox_u1 As DataGridViewComboBoxCell = DataGridView1.Rows(uu).Cells("Column4")
                                Dim combobox_tr1 As DataGridViewComboBoxCell = DataGridView1.Rows(uu).Cells("Column19")

                                ' Second step: the typed code is matched exactly against trem10. A
                                ' hit selects unit 2 and trem28 and keeps the typed code in
                                ' Column1.
                                strSQL1 = "select * from treetable1 where mchek = 1 and trem10 = @code or mchek = 4 and trem10 = @code or mchek = 5 and trem10 = @code or mchek = 6 and trem10 = @code"
                                data_adapter1 = New SqlClient.SqlDataAdapter(strSQL1, CSUD)
                                data_adapter1.SelectCommand.Parameters.AddWithValue("@code", strNcode_1)
                                data_set1 = New DataSet : data_adapter1.Fill(data_set1)
                                ff = data_set1.Tables(0).Rows.Count - 1
                                combobox_u1.Items.Clear()
                                combobox_tr1.Items.Clear()
                                If ff = 0 Then
                                    data_row1 = data_set1.Tables(0).Rows(ff)
                                    combobox_u1.Dispose()
                                    combobox_tr1.Dispose()
                                    combobox_u1.Items.Add(data_row1("unite1"))
                                    If data_row1("unite2") <> "" Then combobox_u1.Items.Add(data_row1("unite2"))
                                    If data_row1("unite3") <> "" Then combobox_u1.Items.Add(data_row1("unite3"))
                                    combobox_tr1.Items.Add(data_row1("trem25"))
                                    If data_row1("trem28") <> "" Then combobox_tr1.Items.Add(data_row1("trem28"))
                                    If data_row1("trem29") <> "" Then combobox_tr1.Items.Add(data_row1("trem29"))

                                    ' The unit is forced to unite2 here, whatever unit was chosen
                                    ' before, because the code matched the unit-2 code.
                                    combobox_u1.Value = data_row1("unite2")
                                    combobox_tr1.Value = data_row1("trem28")

                                    DataGridView1.Rows(uu).Cells("Column2").Value = data_row1("mname")
                                    DataGridView1.Rows(uu).Cells("Column15").Value = data_row1("trem1")
                                    Get_price_un(DataGridView1.Rows(uu).Cells("Column2").Value, ComboBox6.Text, DataGridView1.Rows(uu).Cells("Column4").Value, DataGridView1.Rows(uu).Cells("Column1").Value)
                                    DataGridView1.Rows(uu).Cells("Column7").Value = d_price
                                    DataGridView1.Rows(uu).Cells("Column8").Value = Val(DataGridView1.Rows(uu).Cells("Column7").Value) * Val(DataGridView1.Rows(uu).Cells("Column3").Value)
                                    DataGridView1.Rows(uu).Cells("Column28").Value = data_row1("trem8")
                                    DataGridView1.Rows(uu).Cells("Column29").Value = data_row1("trem26")
                                    DataGridView1.Rows(uu).Cells("Column26").Value = Location_i(data_row1("mnumber"), ComboBox2.Text)

                                Else
                                    Dim combobox_u2 As DataGridViewComboBoxCell = DataGridView1.Rows(uu).Cells("Column4")
                                    Dim combobox_tr2 As DataGridViewComboBoxCell = DataGridView1.Rows(uu).Cells("Column19")

                                    ' Third step: an exact match on trem11 selects unit 3 and
                                    ' trem29.
                                    strSQL1 = "select * from treetable1 where mchek = 1 and trem11 = @code or mchek = 4 and trem11 = @code or mchek = 5 and trem11 = @code or mchek = 6 and trem11 = @code"
                                    data_adapter1 = New SqlClient.SqlDataAdapter(strSQL1, CSUD)
                                    data_adapter1.SelectCommand.Parameters.AddWithValue("@code", strNcode_1)
                                    data_set1 = New DataSet : data_adapter1.Fill(data_set1)
                                    ff = data_set1.Tables(0).Rows.Count - 1
                                    combobox_u2.Items.Clear()
                                    combobox_tr2.Items.Clear()
                                    If ff = 0 Then
                                        data_row1 = data_set1.Tables(0).Rows(ff)
                                        combobox_u2.Dispose()
                                        combobox_tr2.Dispose()
                                        combobox_u2.Items.Add(data_row1("unite1"))
                                        If data_row1("unite2") <> "" Then combobox_u2.Items.Add(data_row1("unite2"))
                                        If data_row1("unite3") <> "" Then combobox_u2.Items.Add(data_row1("unite3"))
                                        combobox_tr2.Items.Add(data_row1("trem25"))
                                        If data_row1("trem28") <> "" Then combobox_tr2.Items.Add(data_row1("trem28"))
                                        If data_row1("trem29") <> "" Then combobox_tr2.Items.Add(data_row1("trem29"))

                                        combobox_u2.Value = data_row1("unite3")
                                        combobox_tr2.Value = data_row1("trem29")

                                        DataGridView1.Rows(uu).Cells("Column2").Value = data_row1("mname")
                                        DataGridView1.Rows(uu).Cells("Column15").Value = data_row1("trem1")
                                        Get_price_un(DataGridView1.Rows(uu).Cells("Column2").Value, ComboBox6.Text, DataGridView1.Rows(uu).Cells("Column4").Value, DataGridView1.Rows(uu).Cells("Column1").Value)
                                        DataGridView1.Rows(uu).Cells("Column7").Value = d_price
                                        DataGridView1.Rows(uu).Cells("Column8").Value = Val(DataGridView1.Rows(uu).Cells("Column7").Value) * Val(DataGridView1.Rows(uu).Cells("Column3").Value)
                                        DataGridView1.Rows(uu).Cells("Column28").Value = data_row1("trem8")
                                        DataGridView1.Rows(uu).Cells("Column29").Value = data_row1("trem26")
                                        DataGridView1.Rows(uu).Cells("Column26").Value = Location_i(data_row1("mnumber"), ComboBox2.Text)

                                    Else
                                        Dim combobox_u3 As DataGridViewComboBoxCell = DataGridView1.Rows(uu).Cells("Column4")
                                        Dim combobox_tr3 As DataGridViewComboBoxCell = DataGridView1.Rows(uu).Cells("Column19")

                                        ' Fourth step is a substring search on mnumber. For
                                        ' example "12" matches "A123" and "9912"; with exactly one
                                        ' hit, Column1 is replaced by that item's full mnumber and
                                        ' unit 1 is selected.
                                        strSQL1 = "select * from treetable1 where mnumber like '%' + @code + '%' and mchek = 1 or mnumber like '%' + @code + '%' and mchek = 4 or mnumber like '%' + @code + '%' and mchek = 5 or mnumber like '%' + @code + '%' and mchek = 6"
                                        data_adapter1 = New SqlClient.SqlDataAdapter(strSQL1, CSUD)
                                        data_adapter1.SelectCommand.Parameters.AddWithValue("@code", strNcode_1)
                                        data_set1 = New DataSet : data_adapter1.Fill(data_set1)
                                        ff = data_set1.Tables(0).Rows.Count - 1
                                        combobox_u3.Items.Clear()
                                        combobox_tr3.Items.Clear()
                                        If ff = 0 Then
                                            data_row1 = data_set1.Tables(0).Rows(ff)
                                            DataGridView1.Rows(uu).Cells("Column1").Value = data_row1("mnumber")
                                            DataGridView1.Rows(uu).Cells("Column2").Value = data_row1("mname")
                                            DataGridView1.Rows(uu).Cells("Column15").Value = data_row1("trem1")
                                            combobox_u3.Dispose()
                                            combobox_tr3.Dispose()
                                            combobox_u3.Items.Add(data_row1("unite1"))
                                            If data_row1("unite2") <> "" Then combobox_u3.Items.Add(data_row1("unite2"))
                                            If data_row1("unite3") <> "" Then combobox_u3.Items.Add(data_row1("unite3"))
                                            combobox_tr3.Items.Add(data_row1("trem25"))
                                            If data_row1("trem28") <> "" Then combobox_tr3.Items.Add(data_row1("trem28"))
                                            If data_row1("trem29") <> "" Then combobox_tr3.Items.Add(data_row1("trem29"))
                                            combobox_u3.Value = data_row1("unite1")
                                            combobox_tr3.Value = data_row1("trem25")
                                            Get_price_un(DataGridView1.Rows(uu).Cells("Column2").Value, ComboBox6.Text, DataGridView1.Rows(uu).Cells("Column4").Value, DataGridView1.Rows(uu).Cells("Column1").Value)
                                            DataGridView1.Rows(uu).Cells("Column7").Value = d_price
                                            DataGridView1.Rows(uu).Cells("Column8").Value = Val(DataGridView1.Rows(uu).Cells("Column7").Value) * Val(DataGridView1.Rows(uu).Cells("Column3").Value)
                                            DataGridView1.Rows(uu).Cells("Column28").Value = data_row1("trem8")
                                            DataGridView1.Rows(uu).Cells("Column29").Value = data_row1("trem26")
                                            DataGridView1.Rows(uu).Cells("Column26").Value = Location_i(data_row1("mnumber"), ComboBox2.Text)

                                        Else
                                            ' Several substring hits open the picker instead of
                                            ' guessing. The grid is disabled, Panel3 is centred,
                                            ' the typed code goes into TextBox10 as its search
                                            ' text, and the handler exits without calling ref().
                                            If ff > 0 Then
                                                mow_data1_row = ron
                                                DataGridView1.Enabled = False
                                                Panel3.Visible = True
                                                Panel3.BringToFront()
                                                ' Centring example: a form height of 600 and a panel
                                                ' height of 200 give Top = 300 - 100 = 200.
                                                Panel3.Top = (Me.Height / 2) - (Panel3.Height / 2)
                                                Panel3.Left = (Me.Width / 2) - (Panel3.Width / 2)
                                                Panel3.Select()
                                                ' drd is set to 1 each time the picker is opened
                                                ' from this handler.
                                                drd = 1
                                                TextBox10.Text = strNcode_1
                                                DataGridView2.Select()
                                                DataGridView2.Focus()
                                                Exit Sub
                                            ElseIf ff < 0 Then


                                                ' This step runs only when the mnumber substring
                                                ' search found nothing. It searches trem10 by
                                                ' substring, and a single hit writes that trem10
                                                ' value into Column1 with unit 2 selected.
                                                Dim combobox_u4 As DataGridViewComboBoxCell = DataGridView1.Rows(uu).Cells("Column4")
                                                Dim combobox_tr4 As DataGridViewComboBoxCell = DataGridView1.Rows(uu).Cells("Column19")

                                                strSQL1 = "select * from treetable1 where trem10 like '%' + @code + '%' and mchek = 1 or trem10 like '%' + @code + '%' and mchek = 4 or trem10 like '%' + @code + '%' and mchek = 5 or trem10 like '%' + @code + '%' and mchek = 6"
                                                data_adapter1 = New SqlClient.SqlDataAdapter(strSQL1, CSUD)
                                                data_adapter1.SelectCommand.Parameters.AddWithValue("@code", strNcode_1)
                                                data_set1 = New DataSet : data_adapter1.Fill(data_set1)
                                                ff = data_set1.Tables(0).Rows.Count - 1
                                                combobox_u4.Items.Clear()
                                                combobox_tr4.Items.Clear()
                                                If ff = 0 Then
                                                    data_row1 = data_set1.Tables(0).Rows(ff)
                                                    DataGridView1.Rows(uu).Cells("Column1").Value = data_row1("trem10")
                                                    DataGridView1.Rows(uu).Cells("Column2").Value = data_row1("mname")
                                                    DataGridView1.Rows(uu).Cells("Column15").Value = data_row1("trem1")
                                                    combobox_u4.Dispose()
                                                    combobox_tr4.Dispose()
                                                    combobox_u4.Items.Add(data_row1("unite1"))
                                                    If data_row1("unite2") <> "" Then combobox_u4.Items.Add(data_row1("unite2"))
                                                    If data_row1("unite3") <> "" Then combobox_u4.Items.Add(data_row1("unite3"))
                                                    combobox_tr4.Items.Add(data_row1("trem25"))
                                                    If data_row1("trem28") <> "" Then combobox_tr4.Items.Add(data_row1("trem28"))
                                                    If data_row1("trem29") <> "" Then combobox_tr4.Items.Add(data_row1("trem29"))
                                                    combobox_u4.Value = data_row1("unite2")
                                                    combobox_tr4.Value = data_row1("trem28")
                                                    Get_price_un(DataGridView1.Rows(uu).Cells("Column2").Value, ComboBox6.Text, DataGridView1.Rows(uu).Cells("Column4").Value, DataGridView1.Rows(uu).Cells("Column1").Value)
                                                    DataGridView1.Rows(uu).Cells("Column7").Value = d_price
                                                    DataGridView1.Rows(uu).Cells("Column8").Value = Val(DataGridView1.Rows(uu).Cells("Column7").Value) * Val(DataGridView1.Rows(uu).Cells("Column3").Value)
                                                    DataGridView1.Rows(uu).Cells("Column28").Value = data_row1("trem8")
                                                    DataGridView1.Rows(uu).Cells("Column29").Value = data_row1("trem26")
                                                    DataGridView1.Rows(uu).Cells("Column26").Value = Location_i(data_row1("mnumber"), ComboBox2.Text)
                                                Else
                                                    If ff > 0 Then
                                                        mow_data1_row = ron
                                                        DataGridView1.Enabled = False
                                                        Panel3.Visible = True
                                                        Panel3.BringToFront()
                                                        Panel3.Top = (Me.Height / 2) - (Panel3.Height / 2)
                                                        Panel3.Left = (Me.Width / 2) - (Panel3.Width / 2)
                                                        Panel3.Select()
                                                        drd = 1
                                                        TextBox10.Text = strNcode_1
                                                        DataGridView2.Select()
                                                        DataGridView2.Focus()
                                                        Exit Sub
                                                    ElseIf ff < 0 Then
                                                        Dim combobox_u5 As DataGridViewComboBoxCell = DataGridView1.Rows(uu).Cells("Column4")
                                                        Dim combobox_tr5 As DataGridViewComboBoxCell = DataGridView1.Rows(uu).Cells("Column19")

                                                        ' Last code step is a substring search on trem11; a
                                                        ' single hit writes trem11 into Column1 and selects
                                                        ' unit 3.
                                                        strSQL1 = "select * from treetable1 where trem11 like '%' + @code + '%' and mchek = 1 or trem11 like '%' + @code + '%' and mchek = 4 or trem11 like '%' + @code + '%' and mchek = 5 or trem11 like '%' + @code + '%' and mchek = 6"
                                                        data_adapter1 = New SqlClient.SqlDataAdapter(strSQL1, CSUD)
                                                        data_adapter1.SelectCommand.Parameters.AddWithValue("@code", strNcode_1)
                                                        data_set1 = New DataSet : data_adapter1.Fill(data_set1)
                                                        ff = data_set1.Tables(0).Rows.Count - 1
                                                        combobox_u5.Items.Clear()
                                                        combobox_tr5.Items.Clear()
                                                        If ff = 0 Then
                                                            data_row1 = data_set1.Tables(0).Rows(ff)
                                                            DataGridView1.Rows(uu).Cells("Column1").Value = data_row1("trem11")
                                                            DataGridView1.Rows(uu).Cells("Column2").Value = data_row1("mname")
                                                            DataGridView1.Rows(uu).Cells("Column15").Value = data_row1("trem1")
                                                            combobox_u5.Dispose()
                                                            combobox_tr5.Dispose()
                                                            combobox_u5.Items.Add(data_row1("unite1"))
                                                            If data_row1("unite2") <> "" Then combobox_u5.Items.Add(data_row1("unite2"))
                                                            If data_row1("unite3") <> "" Then combobox_u5.Items.Add(data_row1("unite3"))
                                                            combobox_tr5.Items.Add(data_row1("trem25"))
                                                            If data_row1("trem28") <> "" Then combobox_tr5.Items.Add(data_row1("trem28"))
                                                            If data_row1("trem29") <> "" Then combobox_tr5.Items.Add(data_row1("trem29"))

                                                            combobox_u5.Value = data_row1("unite3")
                                                            combobox_tr5.Value = data_row1("trem29")
                                                            Get_price_un(DataGridView1.Rows(uu).Cells("Column2").Value, ComboBox6.Text, DataGridView1.Rows(uu).Cells("Column4").Value, DataGridView1.Rows(uu).Cells("Column1").Value)
                                                            DataGridView1.Rows(uu).Cells("Column7").Value = d_price
                                                            DataGridView1.Rows(uu).Cells("Column8").Value = Val(DataGridView1.Rows(uu).Cells("Column7").Value) * Val(DataGridView1.Rows(uu).Cells("Column3").Value)
                                                            DataGridView1.Rows(uu).Cells("Column28").Value = data_row1("trem8")
                                                            DataGridView1.Rows(uu).Cells("Column29").Value = data_row1("trem26")
                                                            DataGridView1.Rows(uu).Cells("Column26").Value = Location_i(data_row1("mnumber"), ComboBox2.Text)
                                                        ElseIf ff <> 0 Then
                                                            mow_data1_row = ron
                                                            DataGridView1.Enabled = False
                                                            Panel3.Visible = True
                                                            Panel3.BringToFront()
                                                            Panel3.Top = (Me.Height / 2) - (Panel3.Height / 2)
                                                            Panel3.Left = (Me.Width / 2) - (Panel3.Width / 2)
                                                            Panel3.Select()
                                                            drd = 1
                                                            TextBox10.Text = strNcode_1
                                                            DataGridView2.Select()
                                                            DataGridView2.Focus()
                                                            Exit Sub
                                                        End If
                                                    End If
                                                End If
                                            End If

                                        End If
                                    End If
                                End If
                            End If
                        End If

                    ElseIf cccolm = 1 Or cccolm = 2 Then
                        ' Columns 1 and 2 look up by name; the unit lists are rebuilt the same way
                        ' as in the code path.
                        Dim combobox123 As DataGridViewComboBoxCell = DataGridView1.Rows(uu).Cells("Column4")
                        Dim combobox12345 As DataGridViewComboBoxCell = DataGridView1.Rows(uu).Cells("Column19")
                        If strNcode_2 <> "" Then
                            ' With bnshow = 0 no name lookup happens, but the row still goes on to
                            ' ref().
                            If bnshow = 0 Then

                            Else

                                ' The name is matched exactly against mname or trem1 depending on
                                ' close_lan, with the same mchek filter as the code queries.
                                If close_lan = "1" Then
                                    strSQL1 = "select * from treetable1 where mchek = 1 and mname = @name or mchek = 4 and mname = @name or mchek = 5 and mname = @name or mchek = 6 and mname = @name "
                                ElseIf close_lan = "2" Then
                                    strSQL1 = "select * from treetable1 where mchek = 1 and trem1 = @name or mchek = 4 and trem1 = @name or mchek = 5 and trem1 = @name or mchek = 6 and trem1 = @name"
                                ElseIf close_lan = "3" Then
                                    strSQL1 = "select * from treetable1 where mchek = 1 and mname = @name or mchek = 4 and mname = @name or mchek = 5 and mname = @name or mchek = 6 and mname = @name"
                                End If

                                data_adapter1 = New SqlClient.SqlDataAdapter(strSQL1, CSUD)
                                data_adapter1.SelectCommand.Parameters.AddWithValue("@name", strNcode_2)
                                data_set1 = New DataSet : data_adapter1.Fill(data_set1)
                                ff = data_set1.Tables(0).Rows.Count - 1
                                Try
                                    wd3 = DataGridView1.Rows(uu).Cells("Column4").Value
                                Catch ex As Exception
                                    wd3 = ""
                                End Try
                                combobox123.Items.Clear()
                                combobox12345.Items.Clear()
                                If ff = 0 Then
                                    data_row1 = data_set1.Tables(0).Rows(ff)
                                    DataGridView1.Rows(uu).Cells("Column2").Value = data_row1("mname")
                                    DataGridView1.Rows(uu).Cells("Column15").Value = data_row1("trem1")
                                    ' For one specific Custom10 value, a blank Column12 is filled
                                    ' with the item's name.
                                    If Custom10 = "حربه" Then
                                        If DataGridView1.Rows(uu).Cells("Column12").Value = "" Then
                                            DataGridView1.Rows(uu).Cells("Column12").Value = data_row1("mname")
                                        End If
                                    End If
                                    combobox123.Dispose()
                                    combobox12345.Dispose()
                                    combobox123.Items.Add(data_row1("unite1"))
                                    If data_row1("unite2") <> "" Then combobox123.Items.Add(data_row1("unite2"))
                                    If data_row1("unite3") <> "" Then combobox123.Items.Add(data_row1("unite3"))
                                    combobox12345.Items.Add(data_row1("trem25"))
                                    If data_row1("trem28") <> "" Then combobox12345.Items.Add(data_row1("trem28"))
                                    If data_row1("trem29") <> "" Then combobox12345.Items.Add(data_row1("trem29"))
                                    ' Unlike the code path, the name path keeps the earlier unit
                                    ' and writes the matching code into Column1. Unit 2 writes
                                    ' trem10 and unit 3 writes trem11, falling back to mnumber
                                    ' when that code is empty, and anything else goes to unit 1
                                    ' with mnumber.
                                    If wd3 = data_row1("unite1") Or wd3 = data_row1("trem25") Then
                                        DataGridView1.Rows(uu).Cells("Column1").Value = data_row1("mnumber")
                                        combobox123.Value = data_row1("unite1")
                                        combobox12345.Value = data_row1("trem25")
                                    ElseIf wd3 <> "" And (wd3 = data_row1("unite2").ToString.Trim Or wd3 = data_row1("trem28").ToString.Trim) Then
                                        If data_row1("trem10") <> "" Then
                                            DataGridView1.Rows(uu).Cells("Column1").Value = data_row1("trem10")
                                        Else
                                            DataGridView1.Rows(uu).Cells("Column1").Value = data_row1("mnumber")
                                        End If

                                        combobox123.Value = data_row1("unite2")
                                        combobox12345.Value = data_row1("trem28")
                                    ElseIf wd3 <> "" And (wd3 = data_row1("unite3") Or wd3 = data_row1("trem29").ToString.Trim) Then
                                        If data_row1("trem11").ToString.Trim <> "" Then
                                            DataGridView1.Rows(uu).Cells("Column1").Value = data_row1("trem11")
                                        Else
                                            DataGridView1.Rows(uu).Cells("Column1").Value = data_row1("mnumber")
                                        End If
                                        combobox123.Value = data_row1("unite3")
                                        combobox12345.Value = data_row1("trem29")
                                    Else
                                        DataGridView1.Rows(uu).Cells("Column1").Value = data_row1("mnumber")
                                        combobox123.Value = data_row1("unite1")
                                        combobox12345.Value = data_row1("trem25")
                                    End If
                                    ' Pricing runs only after Column1 and Column4 are final, since
                                    ' the code and unit written just above are what Get_price_un
                                    ' receives.
                                    Get_price_un(DataGridView1.Rows(uu).Cells("Column2").Value, ComboBox6.Text, DataGridView1.Rows(uu).Cells("Column4").Value, DataGridView1.Rows(uu).Cells("Column1").Value)
                                    DataGridView1.Rows(uu).Cells("Column7").Value = d_price
                                    DataGridView1.Rows(uu).Cells("Column8").Value = Val(DataGridView1.Rows(uu).Cells("Column7").Value) * Val(DataGridView1.Rows(uu).Cells("Column3").Value)
                                    DataGridView1.Rows(uu).Cells("Column28").Value = data_row1("trem8")
                                    DataGridView1.Rows(uu).Cells("Column29").Value = data_row1("trem26")
                                    DataGridView1.Rows(uu).Cells("Column26").Value = Location_i(data_row1("mnumber"), ComboBox2.Text)
                                Else
                                    ' If the exact name search does not return exactly one row,
                                    ' the name text is searched as a substring of trem2.
                                    strSQL1 = "select * from treetable1 where trem2 like '%' + @name + '%' and mchek = 1 or trem2 like '%' + @name + '%' and mchek = 4 or trem2 like '%' + @name + '%' and mchek = 5 or trem2 like '%' + @name + '%' and mchek = 6"
                                    data_adapter1 = New SqlClient.SqlDataAdapter(strSQL1, CSUD)
                                    data_adapter1.SelectCommand.Parameters.AddWithValue("@name", strNcode_2)
                                    data_set1 = New DataSet : data_adapter1.Fill(data_set1)

                                    ff = data_set1.Tables(0).Rows.Count - 1
                                    Try
                                        wd3 = DataGridView1.Rows(uu).Cells("Column4").Value
                                    Catch ex As Exception
                                        wd3 = ""
                                    End Try
                                    combobox123.Items.Clear() : combobox12345.Items.Clear()
                                    If ff = 0 Then
                                        data_row1 = data_set1.Tables(0).Rows(ff)
                                        ' Column1 is first set to mnumber and then may be
                                        ' overwritten below with the unit-specific code.
                                        DataGridView1.Rows(uu).Cells("Column1").Value = data_row1("mnumber")
                                        DataGridView1.Rows(uu).Cells("Column2").Value = data_row1("mname")
                                        DataGridView1.Rows(uu).Cells("Column15").Value = data_row1("trem1")
                                        combobox123.Dispose()
                                        combobox12345.Dispose()

                                        combobox123.Items.Add(data_row1("unite1"))
                                        If data_row1("unite2") <> "" Then combobox123.Items.Add(data_row1("unite2"))
                                        If data_row1("unite3") <> "" Then combobox123.Items.Add(data_row1("unite3"))

                                        combobox12345.Items.Add(data_row1("trem25"))
                                        If data_row1("trem28") <> "" Then combobox12345.Items.Add(data_row1("trem28"))
                                        If data_row1("trem29") <> "" Then combobox12345.Items.Add(data_row1("trem29"))
                                        ' With no unit chosen yet, or one that matches none of
                                        ' the item's units, the row starts on unite1.
                                        If wd3 = "" Then
                                            DataGridView1.Rows(uu).Cells("Column1").Value = data_row1("mnumber")
                                            combobox123.Value = data_row1("unite1")
                                            combobox12345.Value = data_row1("trem25")
                                        ElseIf wd3 = data_row1("unite1") Or wd3 = data_row1("trem25") Then
                                            DataGridView1.Rows(uu).Cells("Column1").Value = data_row1("mnumber")
                                            combobox123.Value = data_row1("unite1")
                                            combobox12345.Value = data_row1("trem25")
                                        ElseIf wd3 = data_row1("unite2") Or wd3 = data_row1("trem28") Then
                                            If data_row1("trem10").ToString.Trim <> "" Then
                                                DataGridView1.Rows(uu).Cells("Column1").Value = data_row1("trem10")
                                            Else
                                                DataGridView1.Rows(uu).Cells("Column1").Value = data_row1("mnumber")
                                            End If

                                            combobox123.Value = data_row1("unite2")
                                            combobox12345.Value = data_row1("trem28")
                                        ElseIf wd3 = data_row1("unite3") Or wd3 = data_row1("trem29") Then
                                            If data_row1("trem11").ToString.Trim <> "" Then
                                                DataGridView1.Rows(uu).Cells("Column1").Value = data_row1("trem11")
                                            Else
                                                DataGridView1.Rows(uu).Cells("Column1").Value = data_row1("mnumber")
                                            End If
                                            combobox123.Value = data_row1("unite3")
                                            combobox12345.Value = data_row1("trem29")
                                        Else
                                            DataGridView1.Rows(uu).Cells("Column1").Value = data_row1("mnumber")
                                            combobox123.Value = data_row1("unite1")
                                            combobox12345.Value = data_row1("trem25")
                                        End If
                                        ' Same pricing and total step as in the exact-name path,
                                        ' using the unit picked just above.
                                        Get_price_un(DataGridView1.Rows(uu).Cells("Column2").Value, ComboBox6.Text, DataGridView1.Rows(uu).Cells("Column4").Value, DataGridView1.Rows(uu).Cells("Column1").Value)
                                        DataGridView1.Rows(uu).Cells("Column7").Value = d_price
                                        DataGridView1.Rows(uu).Cells("Column8").Value = Val(DataGridView1.Rows(uu).Cells("Column7").Value) * Val(DataGridView1.Rows(uu).Cells("Column3").Value)
                                        DataGridView1.Rows(uu).Cells("Column28").Value = data_row1("trem8")
                                        DataGridView1.Rows(uu).Cells("Column29").Value = data_row1("trem26")
                                        DataGridView1.Rows(uu).Cells("Column26").Value = Location_i(data_row1("mnumber"), ComboBox2.Text)
                                    ElseIf ff <> 0 Then
                                        mow_data1_row = ron

                                        DataGridView1.Enabled = False
                                        Panel3.Visible = True
                                        Panel3.BringToFront()
                                        Panel3.Top = (Me.Height / 2) - (Panel3.Height / 2)
                                        Panel3.Left = (Me.Width / 2) - (Panel3.Width / 2)
                                        Panel3.Select()
                                        drd = 1
                                        TextBox10.Text = strNcode_2
                                        DataGridView2.Select()
                                        DataGridView2.Focus()
                                        Exit Sub
                                    End If
                                End If
                            End If
                        End If

                    ElseIf (cccolm > 1 And DataGridView1.Rows(mow_data1_row).Cells("Column1").Value = "") Or (cccolm > 1 And DataGridView1.Rows(mow_data1_row).Cells("Column2").Value = "") Or (cccolm > 1 And DataGridView1.Rows(mow_data1_row).Cells("Column15").Value = "" And DataGridView1.Rows(mow_data1_row).Cells("Column1").Value = "") Then
                        mow_data1_row = ron
                        DataGridView1.Select()
                        If Column1.Visible Then
                            DataGridView1.CurrentCell = DataGridView1.Rows(0).Cells("Column1")
                        Else
                            DataGridView1.CurrentCell = DataGridView1.Rows(0).Cells("Column2")
                        End If

                        ' Leaving here skips ref(), so totals are not recomputed until a code or
                        ' name is present.
                        Exit Sub
                    End If
11:                     ref()


                End If
            End If

        Catch ex As Exception

        End Try
    End Sub

End Class
