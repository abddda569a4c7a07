' Loads prices, unit names and store balances from SQL Server, keeps running totals for the
' DataGridView2 order lines, and fills a report table before opening a preview form. Most methods
' build a SqlDataAdapter from CSUD, fill a new DataSet and read the last returned row. That
' reusable state (adapters, datasets, kk counters and rows) sits in class-level or shared fields,
' so handlers overwrite one another's results. get_price leaves its result in dd_price. The flags
' ce_ent and f_doo coordinate the grid and group-box handlers.
Imports System.Data.SqlClient

Partial Public Class Form231
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Puts the price of item t1 into dd_price. With more than one match, the last returned row
    ''' wins. No match gives 0. A null t1 is sent as an empty name.
    ''' </summary>
    Public Sub get_price(ByVal t1 As String)
        Try
            ' AND binds tighter than OR, so both alternatives require the name to match. Only
            ' mchek values 1 and 5 can come back, which is why the Select Case below has just
            ' those two arms.
            strSQL12 = "select * from treetable1 where mchek = 1 and mname = @mname " & "or mchek = 5 and mname = @mname "
            data_adapter12 = New SqlDataAdapter(strSQL12, CSUD)
            data_adapter12.SelectCommand.Parameters.AddWithValue("@mname", If(t1, ""))
            data_set12 = New DataSet
            data_adapter12.Fill(data_set12)
            kk12 = data_set12.Tables(0).Rows.Count - 1
            If kk12 >= 0 Then
                data_row12 = data_set12.Tables(0).Rows(kk12)
                Select Case CStr(data_row12("mchek"))
                    Case 1
                        ' For type 1 items, mcom is passed through Modify_table three times in a
                        ' row to produce the table name that the next query reads from.
                        name2 = Modify_table(data_row12("mcom"))
                        name2 = Modify_table(name2)
                        name2 = Modify_table(name2)
                        ' Ordering by bdate then orderz makes the last row the latest entry, and
                        ' its mmed becomes the cost.
                        strSQL13 = "select * from " & name2 & " order by bdate,orderz"
                        data_adapter13 = New SqlDataAdapter(strSQL13, CSUD)
                        data_set13 = New DataSet
                        data_adapter13.Fill(data_set13)
                        kk13 = data_set13.Tables(0).Rows.Count - 1
                        If kk13 >= 0 Then
                            data_row13 = data_set13.Tables(0).Rows(kk13)
                            cost = data_row13("mmed")
                        Else
                            cost = 0.0
                        End If
                        ' Formatting with the countn format string and converting back rounds the
                        ' price to that format's precision.
                        dd_price = CDbl(cost.ToString(countn))
                    Case 5
                        dd_price = data_row12("pro6")
                        dd_price = CDbl(dd_price.ToString(countn))
                End Select
            Else
                cost = 0.0
                dd_price = CDbl(cost.ToString(countn))
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2507")
        End Try
    End Sub

    ''' <summary>
    ''' On entering a cell, negative values are clamped: quantity in column 2 becomes 1, and columns
    ''' 4, 5 and 6 become 0. All rows are then re-totalled.
    ''' </summary>
    Private Sub DataGridView2_CellEnter(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridView2.CellEnter
        Try
            ce_ent = 1
            Dim m As Integer = DataGridView2.CurrentRow.Index
            Dim i As Integer = m.ToString
            If Val(DataGridView2(2, i).Value) < 0 Then
                DataGridView2(2, i).Value = 1
            End If
            If Val(DataGridView2(4, i).Value) < 0 Then
                DataGridView2(4, i).Value = 0
            End If
            If Val(DataGridView2(5, i).Value) < 0 Then
                DataGridView2(5, i).Value = 0
            End If
            If Val(DataGridView2(6, i).Value) < 0 Then
                DataGridView2(6, i).Value = 0
            End If
            m = DataGridView2.RowCount
            Dim snn As Integer = m.ToString
            Dim vv As Decimal = 0.0
            Dim cancept As Decimal = 0.0
            For i = 0 To snn - 1
                ' vv sums the line totals in column 6, and cancept sums column 4 times quantity.
                ' For example, one row with quantity 2, column 4 = 10 and column 6 = 30 gives
                ' Label102 = 20, Label97 = 30 and Label136 = 10.
                vv = vv + Val(DataGridView2(6, i).Value)
                cancept = cancept + Val(DataGridView2(4, i).Value) * Val(DataGridView2(2, i).Value)
            Next
            Label102.Text = CDbl(cancept.ToString(countn))
            Label97.Text = CDbl(vv.ToString(countn))
            Label136.Text = (Val(Label97.Text) - Val(Label102.Text))
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2505")
        End Try
    End Sub

    ''' <summary>
    ''' On leaving a cell, every row is normalised and the line totals are recomputed, so the labels
    ''' match the grid as the user moves about. Unlike CellEnter, it does not clamp negative values.
    ''' </summary>
    Private Sub DataGridView2_CellLeave(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridView2.CellLeave
        Dim myv1, vx1 As Decimal
        Dim ss, i As Integer
        Dim wt As String
        Try
            ss = DataGridView2.RowCount
            wt = ss.ToString
            myv1 = 0.0
            vx1 = 0.0
            ss = wt - 1
            For i = 0 To ss
                ' A row with no value in column 1 is blanked in every column. Val("") is 0, so
                ' such a row adds nothing to the sums below.
                If CStr(DataGridView2(1, i).Value) = "" Then
                    DataGridView2(0, i).Value = ""
                    DataGridView2(1, i).Value = ""
                    DataGridView2(2, i).Value = ""
                    DataGridView2(3, i).Value = ""
                    DataGridView2(4, i).Value = ""
                    DataGridView2(5, i).Value = ""
                    DataGridView2(6, i).Value = ""
                Else
                    ' A blank, "0" or empty column 5 is stored as the number 0, so the product
                    ' below always has a numeric price.
                    Select Case CStr(DataGridView2(5, i).Value)
                        Case ""
                            DataGridView2(5, i).Value = 0
                        Case "0"
                            DataGridView2(5, i).Value = 0
                        Case Nothing
                            DataGridView2(5, i).Value = 0
                    End Select
                    ' The line total is price times quantity. For example, column 5 = 4 and column
                    ' 2 = 3 gives 12 in column 6.
                    DataGridView2(6, i).Value = Val(DataGridView2(5, i).Value) * Val(DataGridView2(2, i).Value)
                End If
                myv1 = myv1 + Val(DataGridView2(6, i).Value)
                vx1 = vx1 + Val(DataGridView2(4, i).Value) * Val(DataGridView2(2, i).Value)
            Next
            Label97.Text = CDbl(myv1.ToString(countn))
            Label102.Text = CDbl(vx1.ToString(countn))
            Label136.Text = (Val(Label97.Text) - Val(Label102.Text))
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2506")
        End Try
    End Sub

    ''' <summary>
    ''' After rows are deleted, the remaining rows are renumbered and recoloured so numbering and
    ''' striping stay continuous.
    ''' </summary>
    Private Sub DataGridView2_RowsRemoved(sender As Object, e As DataGridViewRowsRemovedEventArgs) Handles DataGridView2.RowsRemoved
        AutoNumberDataGridRows2(DataGridView2)
        coloring_rows_DataGridView(DataGridView2)
    End Sub

    Private Sub GroupBox1_EnabledChanged(sender As Object, e As EventArgs) Handles GroupBox1.EnabledChanged
        ' When f_doo is 1, exactly one change event is ignored and the flag is reset.
        If f_doo = 1 Then
            f_doo = 0
            Exit Sub
        End If
        ' Disabling the group resets the grid to 51 blank rows (indices 0 to 50). ce_ent is held
        ' at 0 while the rows are added and is set back to 1 afterwards.
        If GroupBox1.Enabled = False Then
            DataGridView2.Rows.Clear()
            ce_ent = 0
            For j As Integer = 0 To 50
                DataGridView2.Rows.Add()
            Next
            ce_ent = 1
            coloring_rows_DataGridView(DataGridView2)
            AutoNumberDataGridRows2(DataGridView2)
        End If
    End Sub

    Private Sub TextBox14_Leave(sender As Object, e As EventArgs) Handles TextBox14.Leave
        Try
            ' Or evaluates both sides. For empty or non-numeric text, the numeric comparison
            ' throws, and the Catch sets the text to 1. A zero or negative number is also replaced
            ' by 1, while "2.5" stays as typed.
            If TextBox14.Text.Trim = "" Or TextBox14.Text.Trim <= 0 Then
                TextBox14.Text = 1
            End If
        Catch ex As Exception
            TextBox14.Text = 1
        End Try
    End Sub

    Private Sub TextBox14_TextChanged(sender As Object, e As EventArgs) Handles TextBox14.TextChanged
        Try
            ' The If body is empty. The only effect is the Catch, which replaces non-empty text
            ' that isn't a number with 1.
            If (TextBox14.Text.Trim = "" OrElse TextBox14.Text.Trim < 0) Then
            End If
        Catch ex As Exception
            TextBox14.Text = 1
        End Try
    End Sub

    ''' <summary>
    ''' Same rule as TextBox14_Leave: on leaving, anything other than a positive number becomes 1.
    ''' </summary>
    Private Sub TextBox15_Leave(sender As Object, e As EventArgs) Handles TextBox15.Leave
        Try
            If TextBox15.Text.Trim = "" Or TextBox15.Text.Trim <= 0 Then
                TextBox15.Text = 1
            End If
        Catch ex As Exception
            TextBox15.Text = 1
        End Try
    End Sub

    Private Sub TextBox15_TextChanged(sender As Object, e As EventArgs) Handles TextBox15.TextChanged
        Try
            If (TextBox15.Text.Trim = "" OrElse TextBox15.Text.Trim < 0) Then
            End If
        Catch ex As Exception
            TextBox15.Text = 1
        End Try
    End Sub

    ''' <summary>
    ''' Looks up the selected unit by uname and shows its uname1 in ComboBox9. The lookup is skipped
    ''' when tarkhname equals the fixed name in the condition. Label54 mirrors ComboBox1 in both
    ''' cases.
    ''' </summary>
    Private Sub ComboBox1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox1.SelectedIndexChanged
        Try
            If tarkhname <> "مؤسسة الأمثلة للتوريدات" Then
                strSQL19 = "select * from unites where uname = @uname"
                data_adapter19 = New SqlDataAdapter(strSQL19, CSUD)
                data_adapter19.SelectCommand.Parameters.AddWithValue("@uname", ComboBox1.Text.Trim)
                data_set19 = New DataSet
                data_adapter19.Fill(data_set19)
                kk19 = data_set19.Tables(0).Rows.Count - 1
                If kk19 >= 0 Then
                    data_row19 = data_set19.Tables(0).Rows(kk19)
                    ' Setting Text can select a matching item in ComboBox9 and so run its handler,
                    ' which does the reverse lookup into ComboBox1.
                    ComboBox9.Text = data_row19("uname1")
                End If
            End If
            Label54.Text = ComboBox1.Text
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A3033")
        End Try
    End Sub

    ''' <summary>
    ''' Same mapping as ComboBox1, from ComboBox8 to ComboBox10, under the same tarkhname condition.
    ''' It does not update any label.
    ''' </summary>
    Private Sub ComboBox8_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox8.SelectedIndexChanged
        Try
            If tarkhname <> "مؤسسة الأمثلة للتوريدات" Then
                strSQL19 = "select * from unites where uname = @uname"
                data_adapter19 = New SqlDataAdapter(strSQL19, CSUD)
                data_adapter19.SelectCommand.Parameters.AddWithValue("@uname", ComboBox8.Text.Trim)
                data_set19 = New DataSet
                data_adapter19.Fill(data_set19)
                kk19 = data_set19.Tables(0).Rows.Count - 1
                If kk19 >= 0 Then
                    data_row19 = data_set19.Tables(0).Rows(kk19)
                    ComboBox10.Text = data_row19("uname1")
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A3034")
        End Try
    End Sub

    ''' <summary>
    ''' Reverse direction: finds the unit whose uname1 is selected and puts its uname into
    ''' ComboBox1. No tarkhname condition applies here.
    ''' </summary>
    Private Sub ComboBox9_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox9.SelectedIndexChanged
        Try
            strSQL19 = "select * from unites where uname1 = @uname1"
            data_adapter19 = New SqlDataAdapter(strSQL19, CSUD)
            data_adapter19.SelectCommand.Parameters.AddWithValue("@uname1", ComboBox9.Text.Trim)
            data_set19 = New DataSet
            data_adapter19.Fill(data_set19)
            kk19 = data_set19.Tables(0).Rows.Count - 1
            If kk19 >= 0 Then
                data_row19 = data_set19.Tables(0).Rows(kk19)
                ComboBox1.Text = data_row19("uname")
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A3035")
        End Try
    End Sub

    ''' <summary>
    ''' Reverse mapping from ComboBox10 back to ComboBox8. The last matching row decides when
    ''' several share a uname1.
    ''' </summary>
    Private Sub ComboBox10_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox10.SelectedIndexChanged
        Try
            strSQL19 = "select * from unites where uname1 = @uname1"
            data_adapter19 = New SqlDataAdapter(strSQL19, CSUD)
            data_adapter19.SelectCommand.Parameters.AddWithValue("@uname1", ComboBox10.Text.Trim)
            data_set19 = New DataSet
            data_adapter19.Fill(data_set19)
            kk19 = data_set19.Tables(0).Rows.Count - 1
            If kk19 >= 0 Then
                data_row19 = data_set19.Tables(0).Rows(kk19)
                ComboBox8.Text = data_row19("uname")
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A3036")
        End Try
    End Sub

    Private Sub TextBox21_TextChanged(sender As Object, e As EventArgs) Handles TextBox21.TextChanged
        ' Typing clears the highlight colour on the label that belongs to this box.
        Me.Label42.BackColor = Color.Transparent
    End Sub

    Private Sub TextBox17_TextChanged(sender As Object, e As EventArgs) Handles TextBox17.TextChanged
        Me.Label41.BackColor = Color.Transparent
    End Sub

    Private Sub CheckBox6_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox6.CheckedChanged

    End Sub

    Private Sub ToolStripButton4_Click(sender As Object, e As EventArgs) Handles ToolStripButton4.Click
        Try
            Dim tname As String
            ' caltevik rows for this tarkhname are cleared first so rows from an earlier print
            ' don't mix with this one.
            Call delet_caltevik_n("caltevik", "hamza40", tarkhname)
            ' If bas63 is not empty and not numeric, the conversion throws. Control then jumps to
            ' the Catch after the delete but before the audit record and report rows are written.
            If bas63 <> "" Then
                Dim ss = CDbl(bas63)
            End If
            Call Insert_record_user("libraa21", 1, Format(Now, "yyyy/MM/dd"), Format(Now, "hh:mm tt"), Format(Now, "HH:mm"), user_name, "طباعة", "Print", "دليل المواد", "Materials tree", reselw, rsbar, "", Drarador_PC_Name, Drarador_IP_Address, tarkhname, "", "", "", "", "", "", "", "", "", "")
            query3 = "select * from treetable1 order by mfraction "
            data_adapter3 = New SqlDataAdapter(query3, CSUD)
            data_set3 = New DataSet
            data_adapter3.Fill(data_set3)
            kk3 = data_set3.Tables(0).Rows.Count - 1
            ' Each treetable1 row, in mfraction order, becomes one caltevik row tagged with
            ' tarkhname. The row keeps number, name, first unit, mprime and a type label chosen
            ' from mchek 1 to 5.
            For i = 0 To kk3
                data_row3 = data_set3.Tables(0).Rows(i)
                ' tname is declared outside the loop, so a row whose mchek is outside 1 to 5
                ' reuses the previous row's label. On the first row it would be Nothing.
                If data_row3("mchek") = 1 Then
                    tname = "مادة تجارية"
                ElseIf data_row3("mchek") = 4 Then
                    tname = "مادة مجمعة"
                ElseIf data_row3("mchek") = 5 Then
                    tname = "مادة خدمية"
                ElseIf data_row3("mchek") = 2 Then
                    tname = "مجموعة مجموعات"
                ElseIf data_row3("mchek") = 3 Then
                    tname = "مجموعة مواد"
                End If

                Call Insert_record_caltevik("caltevik", data_row3("mnumber"), data_row3("mname"), data_row3("unite1"), data_row3("mprime"), tname, "", "", "", "", "", "", "", "", "", "", "", "",
                                            "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", tarkhname, "", "", "", "", "", "", "", "", "", "", "", "",
                                            "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "",
                                            "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "",
                                            "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "")

            Next
            ' lode_rep is set before the preview form is shown, because it names the report that
            ' the form is to display.
            lode_rep = "Report158.rdlc"
            Dim frm1 As New Form76
            frm1.Text = "معاينة دليل المواد"
            frm1.Show()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A3152")
        End Try
    End Sub
    ''' <summary>
    ''' Deletes rows of table_name where column t1 equals t2. The table and column names are
    ''' concatenated into the SQL, while the value goes in as a parameter, with null sent as an
    ''' empty string.
    ''' </summary>
    Public Sub delet_caltevik(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String)
        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSUD)
        ' The connection is opened outside the Try, so an open failure goes to the caller. Once
        ' open, the Finally always closes it, even when the delete fails.
        oCmd.Connection.Open()
        Dim strsql = "delete from " & table_name & " where " & t1 & " = @t2"
        Dim updClient As New SqlCommand(strsql, oCmd.Connection)
        updClient.Parameters.AddWithValue("@t2", If(t2, ""))
        Try
            updClient.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2109")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Empties table_name completely. Error handling and connection closing follow the same pattern
    ''' as delet_caltevik.
    ''' </summary>
    Public Sub delet_hamzaphp(ByVal table_name As String)
        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSUD)
        oCmd.Connection.Open()
        Dim strsql = "delete from " & table_name
        Dim updClient As New SqlCommand(strsql, oCmd.Connection)
        Try
            updClient.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4620")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Rebuilds DataGridView3 with one row per store, ordered by sdef. For each store, a separate
    ''' query fetches the bshow3 entry that matches TextBox19 and that store's name.
    ''' </summary>
    Public Sub lo_dv()
        Try
            DataGridView3.Rows.Clear()
            strSQL2 = "select * from stores1 order by sdef asc"
            data_adapter2 = New SqlDataAdapter(strSQL2, CSUD)
            data_set2 = New DataSet
            data_adapter2.Fill(data_set2)
            kk2 = data_set2.Tables(0).Rows.Count - 1
            For i = 0 To kk2
                data_row2 = data_set2.Tables(0).Rows(i)
                DataGridView3.Rows.Add()
                DataGridView3.Rows(i).Cells("Column20").Value = data_row2("sname")
                query5 = "select * from bshow3 where bshow1 = @bshow1 and bshow4 = @bshow4  order by bshow1 "
                data_adapter5 = New SqlDataAdapter(query5, CSUD)
                data_adapter5.SelectCommand.Parameters.AddWithValue("@bshow1", TextBox19.Text.Trim)
                data_adapter5.SelectCommand.Parameters.AddWithValue("@bshow4", "" & data_row2("sname"))
                data_set5 = New DataSet
                data_adapter5.Fill(data_set5)
                kk5 = data_set5.Tables(0).Rows.Count - 1
                ' With several matches, the last row's bshow5 and bshow6 are shown. With none,
                ' both cells are blanked so stale values from an earlier load don't remain.
                If kk5 >= 0 Then
                    data_row5 = data_set5.Tables(0).Rows(kk5)
                    DataGridView3.Rows(i).Cells("Column23").Value = data_row5("bshow5")
                    DataGridView3.Rows(i).Cells("Column27").Value = data_row5("bshow6")
                Else
                    DataGridView3.Rows(i).Cells("Column23").Value = ""
                    DataGridView3.Rows(i).Cells("Column27").Value = ""
                End If
            Next
            coloring_rows_DataGridView(DataGridView3)
            AutoNumberDataGridRows(DataGridView3)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A3206")
        End Try
    End Sub

    ''' <summary>
    ''' Writes an exit audit record when the form closes. Any error is swallowed so that logging can
    ''' never block closing.
    ''' </summary>
    Private Sub Form62_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        Try
            Call Insert_record_user("libraa21", 1, Format(Now, "yyyy/MM/dd"), Format(Now, "hh:mm tt"), Format(Now, "HH:mm"), user_name, "خروج", "Exit", "دليل المواد", "Materials tree", reselw, rsbar, "", Drarador_PC_Name, Drarador_IP_Address, tarkhname, "", "", "", "", "", "", "", "", "", "")
        Catch ex As Exception
        End Try
    End Sub
End Class
