' Handles a manufacturing-invoice form: moving between invoices by number, deleting an invoice
' with its linked rows, keeping the balance labels in step, and counting filled grid rows.
' Deletion runs in ToolStripButton3_Click. It reads the invoice's billx9 rows and deletes matching
' rows from each row's table through delet_record10. Only if none of those deletes failed does it
' remove the invoice itself through delet_record20 and delet_record2. The delete helpers share
' oCmd: delet_record10 and delet_record20 give it a fresh connection, while delet_record2 reuses
' whatever connection it last held, so it must run after one of them. Every navigation button ends
' in load_fat with the chosen number and the two combo texts.
Imports System.Data.Sql
Imports System.Data.SqlClient
Imports System.Drawing.Printing
Imports System.Math
Partial Public Class Form148
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Cleared just before the per-row deletes, set by delet_record10 when a delete throws, and
    ''' read before the invoice rows are removed, so a partial failure leaves billx9 and daily
    ''' untouched.
    ''' </summary>
    Private delete_failed As Boolean

    Private Sub ToolStripButton3_Click(sender As Object, e As EventArgs) Handles ToolStripButton3.Click
        Try
            ' Loads every billx9 row of the typed invoice number; each row's bill933 value of 1, 2
            ' or 3 chooses the table its linked rows are deleted from.
            strSQL1 = "select * from billx9 where bill901 ='" & Modify_num(Val(ToolStripTextBox1.Text.Trim())) & "'"
            data_adapter1 = New SqlDataAdapter(strSQL1, CSUD) : data_set1 = New DataSet
            data_adapter1.Fill(data_set1) : kk1 = data_set1.Tables(0).Rows.Count - 1
            If kk1 >= 0 Then
                Dim yes33, tt_bill_s As String
                ' Validation pass: Get_t must resolve the bill926 value of every type-3 row,
                ' otherwise the handler shows a message and returns.
                For i = 0 To kk1
                    data_row1 = data_set1.Tables(0).Rows(i)
                    If data_row1.Item("bill933").ToString() = "3" AndAlso Get_t(data_row1.Item("bill926").ToString(), 2) = Nothing Then
                        MsgBox("عذراً الرجاء التحقق من اسم المادة ", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
                        Exit Sub
                    End If
                Next i
                delete_failed = False
                For i = 0 To kk1
                    data_row1 = data_set1.Tables(0).Rows(i)
                    If data_row1.Item("bill933").ToString() = "1" Then
                        ' Type-1 rows name their target through bill910; an empty value skips the
                        ' delete for that row.
                        yes33 = data_row1.Item("bill910").ToString()
                        If yes33 <> "" Then
                            name2 = Get_t(yes33, 2)
                            delet_record10(name2, "bnumber", Val(ToolStripTextBox1.Text.Trim()), "bkind", "تصنيع إخراج")
                        End If
                    ElseIf data_row1.Item("bill933").ToString() = "2" Then
                        query21 = "select * from treetable where aname = @aname "
                        data_adapter21 = New SqlDataAdapter(query21, CSUD)
                        data_adapter21.SelectCommand.Parameters.AddWithValue("@aname", data_row1.Item("bill924").ToString())
                        data_set21 = New DataSet
                        data_adapter21.Fill(data_set21)
                        kk21 = data_set21.Tables(0).Rows.Count - 1
                        If kk21 >= 0 Then
                            ' When several treetable rows share the same aname, only the last one
                            ' is used; with no match, nothing is deleted for this row.
                            data_row21 = data_set21.Tables(0).Rows(kk21)
                            tt_bill_s = data_row21.Item("acom")
                            ' The acom value passes through Modify_table three times before it is
                            ' used as a table name, the same triple pass used for bill902 and
                            ' bill903 after the loop.
                            name2 = Modify_table(tt_bill_s) : name2 = Modify_table(name2) : name2 = Modify_table(name2)
                            delet_record10(name2, "bnumber", Val(ToolStripTextBox1.Text.Trim()), "bkind", "فاتورة تصنيع")
                        End If
                    ElseIf data_row1.Item("bill933").ToString() = "3" Then
                        name2 = Get_t(data_row1.Item("bill926").ToString(), 2)
                        If name2 = Nothing Then
                            MsgBox("عذراً الرجاء التحقق من اسم المادة ", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
                            ' Leaving here keeps the invoice row, its daily entries and the other
                            ' tables' rows; type-3 names are checked before the loop, so no rows
                            ' are deleted yet.
                            Exit Sub
                        Else
                            delet_record10(name2, "bnumber", Val(ToolStripTextBox1.Text.Trim()), "bkind", "تصنيع إدخال")
                        End If
                    End If
                Next i
                ' data_row1 still holds the last row visited by the loop, so bill902 and bill903
                ' are read from that row only.
                name2 = Modify_table(data_row1.Item("bill902").ToString()) : name2 = Modify_table(name2) : name2 = Modify_table(name2)
                delet_record10(name2, "bnumber", Val(ToolStripTextBox1.Text.Trim()), "bkind", "فاتورة تصنيع")
                name2 = Modify_table(data_row1.Item("bill903").ToString()) : name2 = Modify_table(name2) : name2 = Modify_table(name2)
                delet_record10(name2, "bnumber", Val(ToolStripTextBox1.Text.Trim()), "bkind", "فاتورة تصنيع")
                ' This check comes only after all per-row deletes have been attempted, so rows
                ' already deleted stay deleted, but the invoice rows, daily entries and status
                ' updates are not touched.
                If delete_failed Then Exit Sub
                delet_record20("billx9", "bill901", Modify_num(Val(ToolStripTextBox1.Text.Trim())))
                ' The daily kind is the same label plus a space and now_number_bill, so the match
                ' depends on the value now_number_bill holds when this runs.
                delet_record2("daily", "bkind", "فاتورة تصنيع " & now_number_bill)
                update_record15("drarador36", "taa47", "2", "taa07", ComboBox3.Text, "taa01", Label34.Text)
                update_record15("bshow2", "bshow15", "1", "bshow3", ComboBox3.Text, "bshow4", Label34.Text)
                MsgBox("لقد تم حذف الفاتورة بنجاح ", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
                ' After a successful delete, moves to the next invoice number, clamped to the last
                ' one, and loads it.
                ToolStripButton8_Click(sender, e)
            End If
        Catch ex As Exception
            MsgBox(ex.Message, vbExclamation, "DorroRio - A2080")
        End Try
    End Sub

    Sub delet_record2(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String)
        ' Only the table name is quoted; t1 is inserted as written, so callers must pass a real
        ' column name, while the value goes in as a parameter.
        Dim delete_commend As String = "delete from " & QuoteTableName(table_name) & " where " & t1 & " = @t2"
        ' Uses the connection oCmd already holds rather than a new one; in the delete button path,
        ' that is the one delet_record20 created just before.
        Dim Delete_Command As New SqlCommand(delete_commend, oCmd.Connection)
        Delete_Command.Parameters.AddWithValue("@t2", t2)
        Try
            oCmd.Connection.Open()
            Delete_Command.ExecuteNonQuery()
        Catch ex As Exception
            ' Failures here are shown but do not set delete_failed.
            MsgBox(ex.Message, vbExclamation, "DorroRio - A2085")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub

    Sub delet_record10(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String)
        ' Each call replaces oCmd with a new command and connection, which delet_record2 later
        ' reuses.
        oCmd = New SqlCommand : oCmd.Connection = New SqlConnection(CSUD)
        Dim delete_commend As String = "delete from " & QuoteTableName(table_name) & " where " & t1 & " = @t2 and " & t3 & " = @t4 "
        Dim Delete_Command As New SqlCommand(delete_commend, oCmd.Connection)
        Delete_Command.Parameters.AddWithValue("@t2", t2)
        Delete_Command.Parameters.AddWithValue("@t4", t4)
        Try
            oCmd.Connection.Open()
            Delete_Command.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, vbExclamation, "DorroRio - A2081")
            ' The exception is swallowed here, so this flag is how ToolStripButton3_Click learns
            ' after its loop that a linked delete failed.
            delete_failed = True
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Deletes on a single column match; errors are reported but not recorded in delete_failed.
    ''' </summary>
    Sub delet_record20(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String)
        oCmd = New SqlCommand : oCmd.Connection = New SqlConnection(CSUD)
        Dim delete_commend As String = "delete from " & QuoteTableName(table_name) & " where " & t1 & " = @t2 "
        Dim Delete_Command As New SqlCommand(delete_commend, oCmd.Connection)
        Delete_Command.Parameters.AddWithValue("@t2", t2)
        Try
            oCmd.Connection.Open()
            Delete_Command.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, vbExclamation, "DorroRio - A2082")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub

    ''' <summary>
    ''' QuoteIdentifier wraps the name in square brackets and doubles any closing bracket, so "a]b"
    ''' becomes "[a]]b]", keeping the name from ending early in the SQL text.
    ''' </summary>
    Private Shared Function QuoteTableName(ByVal table_name As String) As String
        Using builder As New SqlCommandBuilder()
            Return builder.QuoteIdentifier(table_name)
        End Using
    End Function

    Private Sub Label10_Click(sender As Object, e As EventArgs) Handles Label10.Click

    End Sub

    Private Sub Label10_TextChanged(sender As Object, e As EventArgs) Handles Label10.TextChanged
        ' Copying into Label17 raises Label17_TextChanged, which recomputes the balance labels.
        Label17.Text = Label10.Text
    End Sub

    Private Sub ToolStripTextBox1_KeyPress(sender As Object, e As KeyPressEventArgs) Handles ToolStripTextBox1.KeyPress
        If e.KeyChar = Chr(13) Then
            ' Enter runs the same load as leaving the box, passing Nothing for event args that the
            ' handler never reads.
            ToolStripTextBox1_Leave(sender, Nothing)
        End If
    End Sub

    Private Sub ToolStripTextBox1_Leave(sender As Object, e As EventArgs) Handles ToolStripTextBox1.Leave
        Try
            load_fat(Val(ToolStripTextBox1.Text.Trim), ComboBox3.Text, ComboBox4.Text)
        Catch ex As Exception
            MsgBox(ex.Message, vbExclamation, "DorroRio - A2005")
        End Try
    End Sub

    Private Sub ToolStripButton6_Click(sender As Object, e As EventArgs) Handles ToolStripButton6.Click
        ToolStripTextBox1.Text = 1
        load_fat(Val(ToolStripTextBox1.Text.Trim), ComboBox3.Text, ComboBox4.Text)
    End Sub

    Private Sub ToolStripButton7_Click(sender As Object, e As EventArgs) Handles ToolStripButton7.Click
        ' Steps back one but never below 1: from 5 the box becomes 4, and from 1 it stays 1
        ' because 0 is not above 0.
        If Val(ToolStripTextBox1.Text.Trim) - 1 > 0 Then
            ToolStripTextBox1.Text = Val(ToolStripTextBox1.Text.Trim) - 1
        Else
            ToolStripTextBox1.Text = 1
        End If
        load_fat(Val(ToolStripTextBox1.Text.Trim), ComboBox3.Text, ComboBox4.Text)
    End Sub

    Private Sub ToolStripButton8_Click(sender As Object, e As EventArgs) Handles ToolStripButton8.Click
        Dim conet1, conet2 As String
        conet1 = ComboBox4.Text : conet2 = ComboBox4.Text
        ' Both parameters take ComboBox4's text, so only invoices where bill947 and bill943 both
        ' equal it count; rows are sorted by bill901 so that the last row gives lastID.
        strSQL1 = "select * from billx9 where bill947 = @conet1 and bill943 = @conet2 order by bill901 "
        data_adapter1 = New SqlDataAdapter(strSQL1, CSUD)
        data_adapter1.SelectCommand.Parameters.AddWithValue("@conet1", conet1)
        data_adapter1.SelectCommand.Parameters.AddWithValue("@conet2", conet2)
        data_set1 = New DataSet
        data_adapter1.Fill(data_set1) : kk1 = data_set1.Tables(0).Rows.Count - 1
        If kk1 >= 0 Then
            data_row1 = data_set1.Tables(0).Rows(kk1) : lastID = Val(data_row1.Item("bill901"))
        Else
            lastID = 1
        End If
        ' Steps forward but stops at lastID: with lastID 9, from 7 the box becomes 8, and from 8
        ' or higher it becomes 9; with no rows, lastID is 1.
        If Val(ToolStripTextBox1.Text.Trim) + 1 >= lastID Then
            ToolStripTextBox1.Text = lastID
        Else
            ToolStripTextBox1.Text = Val(ToolStripTextBox1.Text.Trim) + 1
        End If
        load_fat(Val(ToolStripTextBox1.Text.Trim), ComboBox3.Text, ComboBox4.Text)
    End Sub

    Private Sub ToolStripButton9_Click(sender As Object, e As EventArgs) Handles ToolStripButton9.Click
        Dim conet1, conet2 As String
        conet1 = ComboBox4.Text : conet2 = ComboBox4.Text
        strSQL1 = "select * from billx9 where bill947 = @conet1 and bill943 = @conet2 order by bill901 "
        data_adapter1 = New SqlDataAdapter(strSQL1, CSUD)
        data_adapter1.SelectCommand.Parameters.AddWithValue("@conet1", conet1)
        data_adapter1.SelectCommand.Parameters.AddWithValue("@conet2", conet2)
        data_set1 = New DataSet
        data_adapter1.Fill(data_set1) : kk1 = data_set1.Tables(0).Rows.Count - 1
        If kk1 >= 0 Then
            data_row1 = data_set1.Tables(0).Rows(kk1)
            lastID = Val(data_row1.Item("bill901"))
        Else
            lastID = 1
        End If
        ' Jumps to the highest bill901 found, or to 1 when there are none.
        ToolStripTextBox1.Text = lastID
        load_fat(Val(ToolStripTextBox1.Text.Trim), ComboBox3.Text, ComboBox4.Text)
    End Sub

    Private Sub Label16_TextChanged(sender As Object, e As EventArgs) Handles Label16.TextChanged
        Dim abc1 As Decimal
        ' Both labels must hold numeric text or CDbl throws, and nothing here catches it.
        abc1 = CDbl(Label16.Text) - CDbl(Label17.Text)
        ' The difference is split by sign: Label16 150 and Label17 100 give Label18 50 and Label20
        ' 0, while 100 and 150 give Label18 0 and Label20 -50, keeping the minus sign.
        If abc1 > 0 Then
            Label18.Text = abc1.ToString(countn) : Label20.Text = 0
        ElseIf abc1 < 0 Then
            Label18.Text = 0 : Label20.Text = abc1.ToString(countn)
        ElseIf abc1 = 0 Then
            Label18.Text = abc1.ToString(countn)
            Label20.Text = abc1.ToString(countn)
        End If
    End Sub

    Private Sub Label17_TextChanged(sender As Object, e As EventArgs) Handles Label17.TextChanged
        ' When lodd1 is 1, both totals are reset to 0 and the flag is cleared, so only the first
        ' change after it is set is overridden.
        If lodd1 = 1 Then
            Label16.Text = 0 : Label17.Text = 0
            lodd1 = 0
        End If
        Dim abc1 As Decimal
        Dim aa1, bb1 As Decimal
        ' Label text converts implicitly to Decimal, so the same numeric-text precondition applies
        ' as in Label16_TextChanged.
        aa1 = Label16.Text
        bb1 = Label17.Text
        abc1 = aa1 - bb1
        If abc1 > 0 Then
            Label18.Text = abc1.ToString(countn) : Label20.Text = 0
        ElseIf abc1 < 0 Then
            Label18.Text = 0 : Label20.Text = abc1.ToString(countn)
        ElseIf abc1 = 0 Then
            Label18.Text = abc1.ToString(countn)
            Label20.Text = abc1.ToString(countn)
        End If
    End Sub


    Sub lap_datagridveiw3()
        Try
            ' cr13 ends as the index of the last filled row before the first row whose first two
            ' cells are both empty.
            cr13 = -1
            Dim cr33, cr43 As String
            ' The upper bound is never reached; if no empty row exists, reading past the last row
            ' throws, the empty Catch swallows it, and cr13 keeps the count reached so far minus
            ' one.
            For i As Integer = 0 To 10000000
                With DataGridView3
                    cr33 = .Rows(i).Cells(0).Value : cr43 = .Rows(i).Cells(1).Value
                    ' A null cell becomes Nothing, which compares equal to "", so a blank new row
                    ' ends the count: rows A/1 and B/2 followed by a blank row leave cr13 at 1.
                    If cr33 = "" And cr43 = "" Then
                        Exit Sub
                    Else
                        cr13 = cr13 + 1
                    End If
                End With
            Next i
        Catch ex As Exception
        End Try
    End Sub

    Sub lap_datagridveiw4()
        Try
            ' Same count as lap_datagridveiw3, taken over DataGridView4 and stored in cr14.
            cr14 = -1
            Dim cr34, cr44 As String
            For i As Integer = 0 To 10000000
                With DataGridView4
                    cr34 = .Rows(i).Cells(0).Value : cr44 = .Rows(i).Cells(1).Value
                    If cr34 = "" And cr44 = "" Then
                        Exit Sub
                    Else
                        cr14 = cr14 + 1
                    End If
                End With
            Next i
        Catch ex As Exception
        End Try
    End Sub

    Private Sub Button10_Click(sender As Object, e As EventArgs) Handles Button10.Click
        ' Delegates to ListBox6_DoubleClick with this button's sender and args.
        ListBox6_DoubleClick(sender, e)
    End Sub


    Private Sub DataGridView1_UserDeletedRow(sender As Object, e As DataGridViewRowEventArgs) Handles DataGridView1.UserDeletedRow
        ' After a user removes a row, recolors and renumbers the remaining rows so the numbers
        ' stay consecutive.
        coloring_rows_DataGridView(DataGridView1)
        AutoNumberDataGridRows(DataGridView1)
    End Sub

    Private Sub DataGridView3_UserDeletedRow(sender As Object, e As DataGridViewRowEventArgs) Handles DataGridView3.UserDeletedRow
        coloring_rows_DataGridView(DataGridView3)
        AutoNumberDataGridRows(DataGridView3)
    End Sub


    Private Sub DataGridView4_UserDeletedRow(sender As Object, e As DataGridViewRowEventArgs) Handles DataGridView4.UserDeletedRow
        coloring_rows_DataGridView(DataGridView4)
        AutoNumberDataGridRows(DataGridView4)
    End Sub


    Private Sub TabPage3_Enter(sender As Object, e As EventArgs) Handles TabPage3.Enter
        ' Recolors and renumbers the grid every time its tab is entered.
        coloring_rows_DataGridView(DataGridView3)
        AutoNumberDataGridRows(DataGridView3)
    End Sub

    Private Sub TabPage4_Enter(sender As Object, e As EventArgs) Handles TabPage4.Enter
        coloring_rows_DataGridView(DataGridView4)
        AutoNumberDataGridRows(DataGridView4)
    End Sub


    Private Sub GroupBox3_VisibleChanged(sender As Object, e As EventArgs) Handles GroupBox3.VisibleChanged
        Try
            ' The handler also fires when the box hides; only showing it reloads the list.
            If GroupBox3.Visible = True Then
                ComboBox5.Items.Clear()
                strSQL1 = "select * from treetable1 where mchek = 3 order by mfraction asc"
                data_adapter2 = New SqlDataAdapter(strSQL1, CSUD) : data_set1 = New DataSet : data_adapter2.Fill(data_set1)
                kk1 = data_set1.Tables(0).Rows.Count - 1
                If kk1 >= 0 Then
                    ' The leading blank item is added only when rows exist; with none, the combo
                    ' stays empty after being cleared.
                    ComboBox5.Items.Add(" ")
                    For i = 0 To kk1
                        data_row1 = data_set1.Tables(0).Rows(i)
                        ComboBox5.Items.Add(data_row1.Item("mcom"))
                    Next i
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message, vbExclamation, "DorroRio - A2416")
        End Try
    End Sub
End Class
