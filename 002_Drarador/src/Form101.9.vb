' Runs part of a journal-voucher form over SQL Server tables. Menu items forward to label click
' handlers, and label MouseMove handlers switch a label between a highlighted and a plain font.
' Confirm panels (GroupBoxes) run whichever action a shared flag or code left pending. Label48
' reads one bond4 voucher into two list boxes as flat records, copies them into tbill and tbill1,
' and opens a preview form. Label26 sets up a new voucher: the next number, a rebound grid, the
' default box's balance, the next history number and a combo list. Account handlers list treetable
' rows through LIKE searches, and Label60 adds an account with its own table.
Imports System.Data.SqlClient
Partial Public Class Form101
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Cancel of the search panel GroupBox3: resets the hover fonts, empties the search text and
    ''' results, and returns to the grid with the current row's first three columns blanked.
    ''' </summary>
    Private Sub Label45_Click(sender As Object, e As EventArgs) Handles Label45.Click
        ' Nothing is passed as the MouseEventArgs because the handler only resets fonts and never
        ' reads e.
        Label29_MouseMove(sender, Nothing)
        TextBox10.Text = ""
        ListBox1.Items.Clear()
        GroupBox3.Visible = False
        DataGrid1.Enabled = True
        DataGrid1.Focus()
        Dim s As Integer = DataGrid1.CurrentCell.ColumnNumber
        Dim k As Integer = DataGrid1.CurrentCell.RowNumber
        ' DataGrid.Item takes row then column, so these three lines write columns 0, 1 and 2 of
        ' row k. DataGridCell on the last line also takes (row, column), so focus returns to
        ' column 0 of the same row.
        DataGrid1.Item(k, 0) = 0
        DataGrid1.Item(k, 1) = 0
        DataGrid1.Item(k, 2) = ""
        DataGrid1.CurrentCell = New DataGridCell(k, 0)
    End Sub

    ''' <summary>
    ''' Each menu item calls its label handler, so the menu path and the label path run the same
    ''' code. Label26 and the permission checks disable a label and its menu item together.
    ''' </summary>
    Private Sub MenuItem2_Click(sender As Object, e As EventArgs) Handles MenuItem2.Click
        Label24_Click(sender, e)
    End Sub

    Private Sub MenuItem4_Click(sender As Object, e As EventArgs) Handles MenuItem4.Click
        Label25_Click(sender, e)
    End Sub

    Private Sub MenuItem5_Click(sender As Object, e As EventArgs) Handles MenuItem5.Click
        Label26_Click(sender, e)
    End Sub

    Private Sub MenuItem6_Click(sender As Object, e As EventArgs) Handles MenuItem6.Click
        Label27_Click(sender, e)
    End Sub

    Private Sub MenuItem3_Click(sender As Object, e As EventArgs) Handles MenuItem3.Click
        Label60_Click(sender, e)
    End Sub
    Private Sub MenuItem7_Click(sender As Object, e As EventArgs) Handles MenuItem7.Click
        Label20_Click(sender, e)
    End Sub
    ''' <summary>
    ''' Builds the preview data for the voucher numbered in TextBox1. Detail lines are copied into
    ''' tbill and one header line into tbill1, and then the preview form is shown.
    ''' </summary>
    Private Sub Label48_Click(sender As Object, e As EventArgs) Handles Label48.Click

        Try
            Dim rscoll As New DataSet
            Dim string2 = "select * from bond4 where bnumber = @bnumber"
            Dim g As Integer
            Dim s As Integer
            Using conx2 As New SqlConnection(CSUD)
                conx2.Open()
            End Using
            Dim dater2 As New SqlDataAdapter(string2, CSUD)
            ' The number from TextBox1 goes through Modify_num before it is matched against
            ' bnumber.
            dater2.SelectCommand.Parameters.AddWithValue("@bnumber", Modify_num(TextBox1.Text))
            rscoll = New DataSet
            dater2.Fill(rscoll)
            ' g is the index of the last row, so it is -1 for a number with no rows. In that case
            ' the lists are cleared and the method exits at the next check before anything is
            ' inserted.
            g = rscoll.Tables(0).Rows.Count - 1
            ListBox7.Items.Clear()
            ListBox8.Items.Clear()
            If g < 0 Then Exit Sub
            Dim f2 As String
            Dim s2 As String
            Dim acount2 As String
            For k = 0 To g
                data_row = rscoll.Tables(0).Rows(k)
                f2 = data_row.Item("debt").ToString
                s2 = data_row.Item("credit").ToString
                ' These comparisons rely on VB converting the string to a number, so "0" or "0.00"
                ' becomes a single space and a zero amount prints blank. A value that cannot be
                ' converted raises an error, which is handled by the Catch.
                If f2 = 0 Then f2 = " "
                If s2 = 0 Then s2 = " "
                acount2 = data_row.Item("acount").ToString.Trim
                ' Each row adds exactly five items in a fixed order (debit, credit, account,
                ' declaration, date), so row k sits at indices 5k to 5k+4. For example, with 3
                ' rows the list holds 15 items and row 2 occupies 10 to 14.
                ListBox7.Items.Add(f2)
                ListBox7.Items.Add(s2)
                ListBox7.Items.Add(acount2)
                ListBox7.Items.Add(data_row.Item("declaration"))
                ListBox7.Items.Add(data_row.Item("dedate"))
            Next
            ' The header values come from data_row as the loop last left it, which is the last row
            ' read for this voucher number.
            ListBox8.Items.Add(data_row.Item("bnote"))
            ListBox8.Items.Add(data_row.Item("dedate"))
            ' When bal_num is off, an empty string is still added. This keeps ListBox8 at five
            ' items, so indices 0 to 4 stay aligned with the insert_record4 arguments below.
            If bal_num = 1 Then
                ListBox8.Items.Add(data_row.Item("bnumber").ToString.Trim)
            Else
                ListBox8.Items.Add("")
            End If
            ListBox8.Items.Add(data_row.Item("bkind"))
            ListBox8.Items.Add(data_row.Item("gacount"))
            For k = 0 To g
                ' Writes one tbill record per voucher row, reading that row's five items back by
                ' the 5k offsets.
                insert_record3("tbill", ListBox7.Items(5 * k), ListBox7.Items(5 * k + 1), ListBox7.Items(5 * k + 2), ListBox7.Items(5 * k + 3), ListBox7.Items(5 * k + 4))
            Next
            Dim bb As String
            Dim cc As String
            ' bal_exbal decides whether Label11 and Label12 go into the header. bal_nobal does the
            ' same for Label9 and Label10, and blanks go in otherwise. Label9 and Label10 are
            ' passed again at the end of the call no matter what.
            If bal_exbal = 1 Then
                bb = Label11.Text
                cc = Label12.Text
            Else
                bb = ""
                cc = ""
            End If
            Dim dd As String
            Dim kk As String
            If bal_nobal = 1 Then
                dd = Label9.Text
                kk = Label10.Text
            Else
                dd = ""
                kk = ""
            End If
            ' Writes the single tbill1 header record: the ListBox8 items in order, then the shared
            ' bal_nam and bal_note values, then the optional totals.
            insert_record4("tbill1", ListBox8.Items(0), ListBox8.Items(1), ListBox8.Items(2), ListBox8.Items(3), ListBox8.Items(4), bal_nam, bal_note, bb, cc, dd, kk, Label9.Text, Label10.Text)
            Dim ff As New Form18
            ' bond_kind is set to the bond4 table name before the preview form is shown.
            bond_kind = "bond4"
            ff.Text = "معاينة سند يومية"
            ff.Show()

        Catch ex As Exception
            ' Any error shows its message and ends the handler. Records inserted before the
            ' failure are not removed here.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1954")
            Exit Sub
        End Try
    End Sub
    Sub insert_record_h(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String, ByVal t5 As String, ByVal t6 As String, ByVal t7 As String, ByVal t8 As String, ByVal t9 As String, ByVal t10 As String, ByVal t11 As String, ByVal t12 As String, ByVal t13 As String, ByVal t14 As String, ByVal t15 As String, ByVal t16 As String, ByVal t17 As String, ByVal t18 As String, ByVal t19 As String, ByVal t20 As String, ByVal t21 As String, ByVal t22 As String, ByVal t23 As String, ByVal t24 As String, ByVal t25 As String, ByVal t26 As String, ByVal t27 As String, ByVal t28 As String, ByVal t29 As String, ByVal t30 As String, ByVal t31 As String, ByVal t32 As String, ByVal t33 As String, ByVal t34 As String, ByVal t35 As String, ByVal t36 As String, ByVal t37 As String, ByVal t38 As String, ByVal t39 As String, ByVal t40 As String, ByVal t41 As String, ByVal t42 As String, ByVal t43 As String, ByVal t44 As String, ByVal t45 As String, ByVal t46 As String, ByVal t47 As String, ByVal t48 As String, ByVal t49 As String, ByVal t50 As String, ByVal t51 As String, ByVal t52 As String, ByVal t53 As String, ByVal t54 As String, ByVal t55 As String, ByVal t56 As String, ByVal t57 As String, ByVal t58 As String, ByVal t59 As String, ByVal t60 As String, ByVal t61 As String, ByVal t62 As String, ByVal t63 As String, ByVal t64 As String, ByVal t65 As String, ByVal t66 As String, ByVal t67 As String, ByVal t68 As String, ByVal t69 As String, ByVal t70 As String)
        oCmd = New SqlCommand()
        oCmd.Connection = New SqlConnection(CSQD)
        Dim values() As String = {t1, t2, t3, t4, t5, t6, t7, t8, t9, t10, t11, t12, t13, t14, t15, t16, t17, t18, t19, t20, t21, t22, t23, t24, t25, t26, t27, t28, t29, t30, t31, t32, t33, t34, t35, t36, t37, t38, t39, t40, t41, t42, t43, t44, t45, t46, t47, t48, t49, t50, t51, t52, t53, t54, t55, t56, t57, t58, t59, t60, t61, t62, t63, t64, t65, t66, t67, t68, t69, t70}
        ' The table name is concatenated into the SQL because SQL parameters cannot name a table.
        ' Every value, by contrast, is sent as a parameter.
        Dim strSQL3 As String = "insert into " & table_name & " values ("
        For p As Integer = 0 To values.Length - 1
            If p > 0 Then strSQL3 &= ","
            strSQL3 &= "@p" & p
        Next
        strSQL3 &= ")"
        Dim oCmdx As New SqlCommand(strSQL3, oCmd.Connection)
        For p As Integer = 0 To values.Length - 1
            ' A Nothing argument is stored as an empty string rather than NULL.
            oCmdx.Parameters.AddWithValue("@p" & p, If(values(p), ""))
        Next
        ' Errors are shown in a message box and not rethrown, so the caller cannot tell a failed
        ' insert from a successful one. The Finally block closes the connection in both cases.
        Try
            oCmd.Connection.Open()
            oCmdx.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1870")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Removes every row of table_name on the CSQD connection, with no WHERE clause.
    ''' </summary>
    Sub delet_record_h(ByVal table_name As String)
        oCmd = New SqlCommand()
        oCmd.Connection = New SqlConnection(CSQD)
        ' The connection is opened outside the Try, so a failure to connect reaches the caller
        ' instead of the message box below.
        oCmd.Connection.Open()
        Dim strSQL3 As String = "delete from " & table_name
        Dim oCmdx As New SqlCommand(strSQL3, oCmd.Connection)
        Try
            oCmdx.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1869")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Sets cr_h to the index of the last filled grid row, counting down the first column until a
    ''' cell's text is empty.
    ''' </summary>
    Sub lap_datagrid_h()
        Try
            cr_h = -1
            ' The loop also ends when Item throws past the last grid row. That exception is
            ' swallowed and cr_h keeps its count, so three filled rows followed by the end of the
            ' grid leave cr_h at 2. An empty first cell leaves it at -1.
            For i2 As Integer = 0 To 10000000
                If DataGrid1.Item(i2, 0).ToString = "" Then
                    Exit For
                Else
                    cr_h = cr_h + 1
                End If
            Next
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Lists the acom of every account whose cchek is not 2, sorted by aname, in ListBox2. The list
    ''' is then brought to the front and given focus so the user can pick from it.
    ''' </summary>
    Private Sub Label44_Click(sender As Object, e As EventArgs) Handles Label44.Click
        Dim F As Integer
        Dim st As String
        Dim rscoll As New DataSet
        Dim ca As String
        ca = Modify_table(Modify_table(Modify_table((TextBox3.Text).Trim)))
        ListBox2.Items.Clear()
        st = "select * from treetable where cchek <> 2 order by aname asc"
        Try
            Dim dater As New SqlDataAdapter(st, CSUD)
            dater.TableMappings.Add("Table", "treetable")
            dater.Fill(rscoll)
            Dim tble1 As DataTable = rscoll.Tables("treetable")
            Dim vie2 As New DataView(tble1)
            F = (rscoll.Tables("treetable").Rows.Count) - 1
            For i = 0 To F
                data_row = rscoll.Tables("treetable").Rows(i)
                ListBox2.Items.Add(data_row.Item("acom"))
            Next
            ListBox2.Visible = True
            ListBox2.BringToFront()
            ListBox2.Focus()
        Catch exx As Exception
            MessageBox.Show(exx.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Reuses the parent-account lookup of TextBox5_Leave.
    ''' </summary>
    Private Sub Label22_Click(sender As Object, e As EventArgs) Handles Label22.Click
        TextBox5_Leave(sender, e)
    End Sub

    ''' <summary>
    ''' Live search: each text change reruns the query and refills ListBox1.
    ''' </summary>
    Private Sub TextBox10_TextChanged(sender As Object, e As EventArgs) Handles TextBox10.TextChanged
        Try
            Dim rscoll As New DataSet
            Dim t3 As String
            t3 = (TextBox10.Text).Trim
            ListBox1.Items.Clear()
            ' Uses the same cchek <> 2 filter as Label44. The text is wrapped in % signs, so it
            ' matches anywhere in acom, and an empty box lists every such account.
            strSQL2 = "select * from treetable where acom like @t3 AND cchek <> 2 order by aname asc"
            Dim dater2 As New SqlDataAdapter(strSQL2, CSUD)
            dater2.SelectCommand.Parameters.AddWithValue("@t3", "%" & t3 & "%")
            rscoll = New DataSet
            dater2.Fill(rscoll)
            ' kk2 and data_row2 are shared fields. The single-row and many-row branches add the
            ' same acom values.
            kk2 = rscoll.Tables(0).Rows.Count - 1
            If kk2 >= 0 Then
                If kk2 = 0 Then
                    data_row2 = rscoll.Tables(0).Rows(kk2)
                    ListBox1.Items.Add(data_row2.Item("acom"))
                ElseIf kk2 > 0 Then
                    For i = 0 To kk2
                        data_row2 = rscoll.Tables(0).Rows(i)
                        ListBox1.Items.Add(data_row2.Item("acom"))
                    Next
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A187")
            Exit Sub
        End Try
    End Sub
    ''' <summary>
    ''' Confirm of GroupBox7: clears updat, then runs whichever navigation or action is pending in
    ''' the shared flags bond, fir, prev, nex, last, new1 and exi.
    ''' </summary>
    Private Sub Label58_Click(sender As Object, e As EventArgs) Handles Label58.Click
        Label56_MouseMove(sender, Nothing)
        GroupBox7.Visible = False
        updat = 0
        ' Each flag is reset to 0 before its handler is called. If several are set, their handlers
        ' run in the order written here.
        If bond = 1 Then
            bond = 0
            TextBox1_Enter(sender, e)
        End If
        If fir = 1 Then
            fir = 0
            Label15_Click(sender, e)
        End If
        If prev = 1 Then
            prev = 0
            Label13_Click(sender, e)
        End If
        If nex = 1 Then
            nex = 0
            Label14_Click(sender, e)
        End If
        If last = 1 Then
            last = 0
            Label16_Click(sender, e)
        End If
        If new1 = 1 Then
            new1 = 0
            Label26_Click(sender, e)
        End If
        If exi = 1 Then
            exi = 0
            Label27_Click(sender, e)
        End If
    End Sub
    ''' <summary>
    ''' Cancel of GroupBox7: only hides the panel and leaves updat and the pending flags unchanged.
    ''' </summary>
    Private Sub Label54_Click(sender As Object, e As EventArgs) Handles Label54.Click
        Label56_MouseMove(sender, Nothing)
        GroupBox7.Visible = False
    End Sub
    ''' <summary>
    ''' Confirm of GroupBox6: clears xxxl, then dispatches on the action code. Code 1 runs Label13,
    ''' 2 runs Label15 and 3 runs Label27; any other value runs nothing. action is reset to 0
    ''' afterwards in every case.
    ''' </summary>
    Private Sub Label30_Click(sender As Object, e As EventArgs) Handles Label30.Click
        Label52_MouseMove(sender, Nothing)
        GroupBox6.Visible = False
        xxxl = 0
        If action = 1 Then
            Label13_Click(sender, e)
        ElseIf action = 2 Then
            Label15_Click(sender, e)
        ElseIf action = 3 Then
            Label27_Click(sender, e)
        End If
        action = 0
    End Sub

    ''' <summary>
    ''' Close of GroupBox4.
    ''' </summary>
    Private Sub Label31_Click(sender As Object, e As EventArgs) Handles Label31.Click
        Label32_MouseMove(sender, Nothing)
        GroupBox4.Visible = False
    End Sub

    ''' <summary>
    ''' Close of GroupBox5, the panel that namenum uses to report a used account number or name.
    ''' </summary>
    Private Sub Label34_Click(sender As Object, e As EventArgs) Handles Label34.Click
        GroupBox5.Visible = False
        Label49_MouseMove(sender, Nothing)
    End Sub

    ''' <summary>
    ''' Hover pattern used by every MouseMove handler below: entering an action label sets it to
    ''' 14pt bold underlined. Moving over the surrounding frame label (Label1, Label28, Label29,
    ''' Label32, Label49, Label52, Label56 or Label62) sets its labels back to 13pt regular.
    ''' </summary>
    Private Sub Label36_MouseMove(sender As Object, e As MouseEventArgs) Handles Label36.MouseMove
        Label36.Font = New Font("Traditional Arabic", 14, FontStyle.Bold Or FontStyle.Underline)
    End Sub
    Private Sub Label35_MouseMove(sender As Object, e As MouseEventArgs) Handles Label35.MouseMove
        Label35.Font = New Font("Traditional Arabic", 14, FontStyle.Bold Or FontStyle.Underline)
    End Sub

    ''' <summary>
    ''' Frame of GroupBox1: restores the delete-confirm labels Label35 and Label36.
    ''' </summary>
    Private Sub Label1_MouseMove(sender As Object, e As MouseEventArgs) Handles Label1.MouseMove
        Label35.Font = New Font("Traditional Arabic", 13, FontStyle.Regular)
        Label36.Font = New Font("Traditional Arabic", 13, FontStyle.Regular)
    End Sub
    Private Sub Label38_MouseMove(sender As Object, e As MouseEventArgs) Handles Label38.MouseMove
        Label38.Font = New Font("Traditional Arabic", 14, FontStyle.Bold Or FontStyle.Underline)
    End Sub
    Private Sub Label39_MouseMove(sender As Object, e As MouseEventArgs) Handles Label39.MouseMove
        Label39.Font = New Font("Traditional Arabic", 14, FontStyle.Bold Or FontStyle.Underline)
    End Sub

    Private Sub Label28_MouseMove(sender As Object, e As MouseEventArgs) Handles Label28.MouseMove
        Label38.Font = New Font("Traditional Arabic", 13, FontStyle.Regular)
        Label39.Font = New Font("Traditional Arabic", 13, FontStyle.Regular)
    End Sub

    Private Sub Label47_MouseMove(sender As Object, e As MouseEventArgs) Handles Label47.MouseMove
        Label47.Font = New Font("Traditional Arabic", 14, FontStyle.Bold Or FontStyle.Underline)
    End Sub
    Private Sub Label45_MouseMove(sender As Object, e As MouseEventArgs) Handles Label45.MouseMove
        Label45.Font = New Font("Traditional Arabic", 14, FontStyle.Bold Or FontStyle.Underline)
    End Sub
    Private Sub Label46_MouseMove(sender As Object, e As MouseEventArgs) Handles Label46.MouseMove
        Label46.Font = New Font("Traditional Arabic", 14, FontStyle.Bold Or FontStyle.Underline)
    End Sub
    ''' <summary>
    ''' Frame of the search panel: restores Label45, Label46 and Label47. The click handlers also
    ''' call it to clear any highlight left by the hover.
    ''' </summary>
    Private Sub Label29_MouseMove(sender As Object, e As MouseEventArgs) Handles Label29.MouseMove
        Label45.Font = New Font("Traditional Arabic", 13, FontStyle.Regular)
        Label46.Font = New Font("Traditional Arabic", 13, FontStyle.Regular)
        Label47.Font = New Font("Traditional Arabic", 13, FontStyle.Regular)
    End Sub

    Private Sub Label31_MouseMove(sender As Object, e As MouseEventArgs) Handles Label31.MouseMove
        Label31.Font = New Font("Traditional Arabic", 14, FontStyle.Bold Or FontStyle.Underline)
    End Sub
    Private Sub Label32_MouseMove(sender As Object, e As MouseEventArgs) Handles Label32.MouseMove
        Label31.Font = New Font("Traditional Arabic", 13, FontStyle.Regular)
    End Sub

    Private Sub Label34_MouseMove(sender As Object, e As MouseEventArgs) Handles Label34.MouseMove
        Label34.Font = New Font("Traditional Arabic", 14, FontStyle.Bold Or FontStyle.Underline)
    End Sub
    Private Sub Label49_MouseMove(sender As Object, e As MouseEventArgs) Handles Label49.MouseMove
        Label34.Font = New Font("Traditional Arabic", 13, FontStyle.Regular)
    End Sub

    Private Sub Label51_MouseMove(sender As Object, e As MouseEventArgs) Handles Label51.MouseMove
        Label51.Font = New Font("Traditional Arabic", 14, FontStyle.Bold Or FontStyle.Underline)
    End Sub
    Private Sub Label30_MouseMove(sender As Object, e As MouseEventArgs) Handles Label30.MouseMove
        Label30.Font = New Font("Traditional Arabic", 14, FontStyle.Bold Or FontStyle.Underline)
    End Sub
    Private Sub Label52_MouseMove(sender As Object, e As MouseEventArgs) Handles Label52.MouseMove
        Label51.Font = New Font("Traditional Arabic", 13, FontStyle.Regular)
        Label30.Font = New Font("Traditional Arabic", 13, FontStyle.Regular)
    End Sub

    Private Sub Label55_MouseMove(sender As Object, e As MouseEventArgs) Handles Label55.MouseMove
        Label55.Font = New Font("Traditional Arabic", 14, FontStyle.Bold Or FontStyle.Underline)
    End Sub
    Private Sub Label54_MouseMove(sender As Object, e As MouseEventArgs) Handles Label54.MouseMove
        Label54.Font = New Font("Traditional Arabic", 14, FontStyle.Bold Or FontStyle.Underline)
    End Sub
    Private Sub Label58_MouseMove(sender As Object, e As MouseEventArgs) Handles Label58.MouseMove
        Label58.Font = New Font("Traditional Arabic", 14, FontStyle.Bold Or FontStyle.Underline)
    End Sub
    Private Sub Label56_MouseMove(sender As Object, e As MouseEventArgs) Handles Label56.MouseMove
        Label55.Font = New Font("Traditional Arabic", 13, FontStyle.Regular)
        Label54.Font = New Font("Traditional Arabic", 13, FontStyle.Regular)
        Label58.Font = New Font("Traditional Arabic", 13, FontStyle.Regular)
    End Sub
    ''' <summary>
    ''' Cancel of GroupBox8: hides the question without adding the account.
    ''' </summary>
    Private Sub Label59_Click(sender As Object, e As EventArgs) Handles Label59.Click
        Label62_MouseMove(sender, Nothing)
        GroupBox8.Visible = False
    End Sub
    Private Sub Label59_MouseMove(sender As Object, e As MouseEventArgs) Handles Label59.MouseMove
        Label59.Font = New Font("Traditional Arabic", 14, FontStyle.Bold Or FontStyle.Underline)
    End Sub
    Private Sub Label60_MouseMove(sender As Object, e As MouseEventArgs) Handles Label60.MouseMove
        Label60.Font = New Font("Traditional Arabic", 14, FontStyle.Bold Or FontStyle.Underline)
    End Sub
    Private Sub Label62_MouseMove(sender As Object, e As MouseEventArgs) Handles Label62.MouseMove
        Label59.Font = New Font("Traditional Arabic", 13, FontStyle.Regular)
        Label60.Font = New Font("Traditional Arabic", 13, FontStyle.Regular)
    End Sub

    ''' <summary>
    ''' Opens a new journal voucher on bond4 (the next number, an empty grid, the default box), as
    ''' Form9 does.
    ''' </summary>
    Private Sub Label26_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label26.Click
        ' When round_data is 2, the handler does nothing.
        Try
            If round_data = 2 Then
            Else
                Dim selection_clause As String
                Dim strSQL As String

                ' Every action that needs a saved voucher is disabled, both label and menu item,
                ' until the new voucher exists.
                first = 0
                Label20.Enabled = False
                Label25.Enabled = False
                Label24.Enabled = False
                Label48.Enabled = False
                MenuItem2.Enabled = False
                MenuItem3.Enabled = False
                MenuItem4.Enabled = False
                MenuItem5.Enabled = False
                MenuItem7.Enabled = False
                MenuItem8.Enabled = False
                DateTimePicker1.Value = Module1.new_date
                ' get_number reads the highest bond4 number into new_number, and the new voucher
                ' takes that value plus one. lin = -1 means the grid has no filled rows yet.
                get_number("bond4")
                lin = -1
                TextBox1.Text = new_number + 1
                Label16.Enabled = False
                Label15.Enabled = True
                Label14.Enabled = False
                Label13.Enabled = True
                InitializeForm(" ", CSUD, "from bond4", "where bond4.bnumber = '" &
                             modify_num(new_number + 1) & "'", "", "")

                selection_clause = ""

                ' Builds the select list from m_FieldInfos: each DbName, aliased as [DisplayName]
                ' when the two differ. Substring(1) drops the leading comma, so fields a and b
                ' shown as "B" give "select a,b as [B]".
                For Each field_info As FieldInfo In m_FieldInfos
                    selection_clause &= "," & field_info.DbName

                    If field_info.DbName <> field_info.DisplayName Then
                        selection_clause &= " as [" & field_info.DisplayName & "]"
                    End If
                Next

                selection_clause = "select " & selection_clause.Substring(1)


                strSQL = selection_clause & " " & _
                                m_FromClause & " " & _
                                m_JoinClause & " " & _
                                m_GroupBy & " " & _
                                m_OrderBy

                Dim cn As SqlClient.SqlConnection = New SqlClient.SqlConnection(m_ConnectString)

                cn.Open()


                data_adapter = New SqlClient.SqlDataAdapter(strSQL, m_ConnectString)    'Fill the dataadapter.


                data_set = New DataSet  'Fill the dataset 

                data_adapter.Fill(data_set)
                cn.Close()


                DisplayResults()    'display results 

                DataGrid1.DataSource = data_set.Tables(0)

                ' The picker ends at the current time, overriding the new_date value set above.
                DateTimePicker1.Value = Now

                TextBox2.Text = ""
                ' The default box dai_box is shown as the account, and its ledger table name is
                ' Modify_table applied three times, as for every account table in this form.
                TextBox3.Text = dai_box

                Dim data_set2 As New DataSet
                Dim data_adapter2 As SqlDataAdapter
                Dim table_name As String

                name1 = modify_table(dai_box)
                name1 = modify_table(name1)
                name1 = modify_table(name1)
                table_name = "select * from " & name1 'dai_box

                Dim cn1 As SqlClient.SqlConnection = New SqlClient.SqlConnection(CSUD)
                cn1.Open()
                data_adapter2 = New SqlDataAdapter(table_name, CSUD)
                data_set2 = New DataSet
                data_adapter2.Fill(data_set2)
                cn1.Close()
                Dim p As Integer
                p = data_set2.Tables(0).Rows.Count - 1
                bd = 0
                bc = 0
                balance = 0
                For i = 0 To p
                    data_row = data_set2.Tables(0).Rows(i)

                    ' balance is the sum of debt minus the sum of credit over the box's ledger.
                    ' Val reads a non-numeric value as 0.
                    bd = bd + Val(data_row("debt"))
                    bc = bc + Val(data_row("credit"))

                Next i
                balance = 0
                balance = bd - bc
                Label17.Text = "00.00"
                Label18.Text = "00.00"

                ' A positive balance shows in Label18, and zero or a negative balance shows its
                ' absolute value in Label17. For example, debit 500 and credit 200 put 300 in
                ' Label18, while debit 100 and credit 250 put 150 in Label17.
                If balance > 0 Then
                    Label18.Text = Format(balance, count)
                Else
                    Label17.Text = Format(Math.Abs(balance), count)
                End If

                ' Rebinds the grid to rows of the new number with this exact kind text. The number
                ' is compared as a plain number here, not through modify_num as in the first call.
                k = Val(TextBox1.Text)
                InitializeForm(" ", CSUD, "from bond4", "where bond4.bkind = 'يومية '  and bond4.bnumber = " &
                             k, "", "")
                selection_clause = ""
                Dim data_set1 As New DataSet
                For Each field_info As FieldInfo In m_FieldInfos
                    selection_clause &= "," & field_info.DbName
                    If field_info.DbName <> field_info.DisplayName Then
                        selection_clause &= " as [" & field_info.DisplayName & "]"
                    End If
                Next

                selection_clause = "select " & selection_clause.Substring(1)
                strSQL = selection_clause & " " & _
                             m_FromClause & " " & _
                             m_JoinClause & " " & _
                             m_GroupBy & " " & _
                             m_OrderBy
                Dim cn2 As SqlClient.SqlConnection = New SqlClient.SqlConnection(m_ConnectString)
                cn2.Open()
                Dim data_adapter1 As SqlDataAdapter = New SqlDataAdapter(strSQL, m_ConnectString)
                data_adapter1.Fill(data_set1)
                cn2.Close()
                DisplayResults()
                DataGrid1.DataSource = data_set1.Tables(0)
                Dim data_table1 As DataTable
                data_table1 = data_set1.Tables(0)
                DateTimePicker1.DataBindings.Clear()


                ' Resets the shared grid counters and the four total labels for an empty voucher.
                f = DataGrid1.VisibleRowCount
                c = 0
                d = 0
                Label9.Text = "00.00"
                Label10.Text = "00.00"
                Label11.Text = "00.00"
                Label12.Text = "00.00"
                Label78.Text = user_name

                DomainUpDown1.Text = "1"

                ' Each permission flag that is 0 disables its label and matching menu item; demo
                ' also blocks Label20. These checks only ever disable, and they run after
                ' everything above.
                If udailya = 0 Or demo = 1 Then
                    Label20.Enabled = False
                    MenuItem7.Enabled = False
                End If
                If udailyd = 0 Then
                    Label24.Enabled = False
                    MenuItem2.Enabled = False

                End If

                If udailyu = 0 Then
                    Label25.Enabled = False
                    MenuItem4.Enabled = False
                End If

                If udailyp = 0 Then
                    Label48.Enabled = False
                    MenuItem8.Enabled = False
                End If

                ' The next history number is the highest bar plus one, or 1 when history is empty.
                ' For example, a top bar of 41 puts 42 in TextBox8.
                query69 = "select top 1 * from history order by bar DESC"
                data_adapter69 = New SqlDataAdapter(query69, CSUD)
                data_set69 = New DataSet
                data_adapter69.Fill(data_set69)
                kk69 = data_set69.Tables(0).Rows.Count - 1
                If kk69 >= 0 Then
                    data_row69 = data_set69.Tables(0).Rows(kk69)
                    orderz = data_row69("bar")
                    orderz = orderz + 1
                Else
                    orderz = 1
                End If

                TextBox8.Text = orderz

                strSQL20 = "select * from mklfa" & " order by mklfa2 asc"
                data_adapter20 = New SqlDataAdapter(strSQL20, CSUD)
                data_set20 = New DataSet
                data_adapter20.Fill(data_set20)
                kk20 = data_set20.Tables(0).Rows.Count - 1
                ComboBox19.Items.Clear()
                ' A blank first entry is added only when mklfa has rows, followed by each mklfa2
                ' in ascending order.
                For i = 0 To kk20
                    data_row20 = data_set20.Tables(0).Rows(i)
                    If i = 0 Then
                        ComboBox19.Items.Add("")
                    End If
                    ComboBox19.Items.Add(data_row20("mklfa2"))
                Next

                DataGrid1.Select()
                DataGrid1.Focus()
                DataGrid1.CurrentCell = New DataGridCell(0, 0)
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2017")
        End Try
    End Sub

    ''' <summary>
    ''' Delete confirmed in GroupBox1 (Button18): as in Form9, the voucher leaves bond4, the
    ''' ledgers and daily, and the previous number is loaded.
    ''' </summary>
    Private Sub Label36_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label36.Click
        ' The loop runs once per filled grid row (0 to lin). Each pass deletes the old number's
        ' kind-specific records from that row's account table, the old account table and bond4.
        Label1_MouseMove(sender, Nothing)
        f = DataGrid1.VisibleRowCount
        GroupBox1.Visible = False
        ProgressBar1.Visible = True
        ProgressBar1.Value = 20
        ProgressBar1.Value = 50
        For i = 0 To lin
            name1 = modify_table(DataGrid1.Item(i, 2).ToString)
            name1 = modify_table(name1)
            name1 = modify_table(name1)

            name2 = modify_table(old_name)
            name2 = modify_table(name2)
            name2 = modify_table(name2)

            delet_record(name2, "bnumber", old_number, "يومية")
            delet_record(name1, "bnumber", old_number, "يومية")
            delet_record("bond4", "bnumber", modify_num(old_number), "يومية")
        Next
        ' The daily record is found by bkind, the kind text followed by the old number.
        delet_record1("daily", "bkind", "يومية " & old_number)

        ' Loads the previous number, with a floor of 1: deleting voucher 1 gives 0, which becomes
        ' 1.
        TextBox1.Text = Val(old_number) - 1
        If TextBox1.Text = 0 Then
            TextBox1.Text = 1
        End If
        ' TextBox1_Leave loads the voucher now in TextBox1, and get_number then refreshes
        ' new_number after the deletion.
        TextBox1_Leave(sender, e)
        get_number("bond4")
        ProgressBar1.Value = 90
        ProgressBar1.Visible = False

        Label35_Click(sender, e)

        ' Permissions are applied again after the load, so a user without a right keeps the
        ' matching label and menu item disabled.
        If udailya = 0 Or demo = 1 Then
            Label20.Enabled = False
            MenuItem7.Enabled = False
        End If
        If udailyd = 0 Then
            Label24.Enabled = False
            MenuItem2.Enabled = False
        End If

        If udailyu = 0 Then
            Label25.Enabled = False
            MenuItem4.Enabled = False
        End If

        If udailyp = 0 Then
            Label48.Enabled = False
            MenuItem8.Enabled = False
        End If

    End Sub

    ''' <summary>
    ''' Cancel of the delete panel: hides it and clears Label37.
    ''' </summary>
    Private Sub Label35_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Label35.Click
        Label1_MouseMove(sender, Nothing)
        GroupBox1.Visible = False
        Label37.Text = ""
    End Sub

    ''' <summary>
    ''' Search panel GroupBox3 (frame Label29): Label47 takes the chosen account, Label46 opens the
    ''' new-account panel GroupBox2.
    ''' </summary>
    Private Sub Label47_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label47.Click
        Label29_MouseMove(sender, Nothing)
        ListBox1_DoubleClick(sender, e)
    End Sub

    Private Sub Label46_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label46.Click
        Label29_MouseMove(sender, Nothing)
        ' While the new-account panel is open, Label20 and MenuItem7 are disabled and MenuItem3,
        ' which runs Label60, is enabled. Label39 reverses all three.
        Label20.Enabled = False
        MenuItem3.Enabled = True
        MenuItem7.Enabled = False
        GroupBox3.Visible = False
        GroupBox2.Visible = True
        TextBox6.Focus()
    End Sub

    ''' <summary>
    ''' OK of the new-account panel GroupBox2: asks in GroupBox8, whose Label60 adds the account.
    ''' </summary>
    Private Sub Label38_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label38.Click
        Label28_MouseMove(sender, Nothing)
        GroupBox8.Visible = True
        GroupBox8.BringToFront()
        Button3.Select()
    End Sub

    ''' <summary>
    ''' Closes the new-account panel GroupBox2 and empties its fields, as in Form9.
    ''' </summary>
    Private Sub Label39_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label39.Click
        Label28_MouseMove(sender, Nothing)
        TextBox6.Text = ""
        TextBox4.Text = ""
        TextBox5.Text = ""
        Label20.Enabled = True
        MenuItem7.Enabled = True
        MenuItem3.Enabled = False
        GroupBox2.Visible = False
    End Sub

    ''' <summary>
    ''' Adds the account of the new-account panel GroupBox2 (number TextBox6, name TextBox4, parent
    ''' TextBox5) to treetable with its own ledger table. namenum stops on a used number or name
    ''' (GroupBox5); sfraction gives the code and level under the parent and the fields the account
    ''' takes from it.
    ''' </summary>
    Private Sub Label60_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label60.Click
        ' nu and na are cleared before namenum, which sets either one to stop on a used number or
        ' name. In that case the handler exits and GroupBox2 stays open.
        Label62_MouseMove(sender, Nothing)
        GroupBox8.Visible = False
        Try
            nu = 0
            na = 0
            namenum(TextBox6.Text.Trim, TextBox4.Text.Trim)
            If nu = 1 Or na = 1 Then
                Exit Sub
            End If
            sfraction(TextBox5.Text.Trim, TextBox6.Text.Trim)
            date1 = Format(DateTimePicker1.Value, "yyyy/MM/dd")
            ' The account's acom is the name, two spaces, a hyphen and the number, so name "Cash"
            ' with number 1101 gives "Cash  -1101". Its ledger table name is derived from this
            ' text.
            Dim new_acom As String = TextBox4.Text.Trim & "  -" & TextBox6.Text.Trim
            name1 = Modify_table(new_acom)
            name1 = Modify_table(name1)
            name1 = Modify_table(name1)
            ' The ledger table is created before the treetable row is written. The values after
            ' fkin are passed as empty strings.
            insert_table(name1)
            insert_record8("treetable", TextBox6.Text.Trim, TextBox4.Text.Trim, TextBox5.Text.Trim, en, new_acom, des, level1, date1, 0, fi, em1, em2, em2, ph1, ph2, ph3, ph4, ph5, ph6, ph7, ph8, ph9, depo, fkin, "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "")
            ' On success, Label39 clears and closes the panel and restores the menu state.
            Label39_Click(sender, e)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1724")
        End Try
    End Sub

    ''' <summary>
    ''' Lists candidate parent accounts in ListBox3, using a filter of cchek &lt;&gt; 1 where the
    ''' account search uses cchek &lt;&gt; 2.
    ''' </summary>
    Private Sub TextBox5_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox5.Leave
        Dim dc As New DataSet, zzz As String, str0, str As String
        zzz = TextBox5.Text
        ListBox3.Items.Clear()
        str = "select * from treetable where acom like @acom AND cchek <> 1 order by aname asc"
        Try
            Dim ds1 As New SqlDataAdapter(str, CSUD)
            ' The typed text is matched anywhere in acom through LIKE '%text%'.
            ds1.SelectCommand.Parameters.AddWithValue("@acom", "%" & zzz & "%")
            ds1.TableMappings.Add("Table", "treetable")
            ds1.Fill(dc)
            Dim ddd As DataTable = dc.Tables("treetable")
            Dim dw As New DataView(ddd)
            ListBox3.Visible = True
            Dim dr As Integer = dc.Tables("treetable").Rows.Count - 1
            ' When nothing matches, every account with cchek <> 1 is listed instead, so typing
            ' "xyz" with no match still offers the full list.
            If dr < 0 Then
                ListBox3.Items.Clear()
                str0 = "select * from treetable where cchek <> 1  order by aname asc"
                Dim ds As New SqlDataAdapter(str0, CSUD)
                ds.TableMappings.Add("Table", "treetable")
                dc = New DataSet
                ds.Fill(dc)
                Dim dar As DataTable = dc.Tables("treetable")
                Dim dar1 As New DataView(dar)
                ListBox3.Visible = True
                dr = dc.Tables("treetable").Rows.Count - 1
                For i = 0 To dr

                    data_row = dc.Tables("treetable").Rows(i)
                    ListBox3.Items.Add(data_row.Item("acom"))

                Next i
                ListBox3.Focus()
                Exit Sub
            Else
                For i = 0 To dr
                    data_row = dc.Tables("treetable").Rows(i)
                    ListBox3.Items.Add(data_row.Item("acom"))
                Next i
                ListBox3.Focus()
            End If
        Catch exc As Exception
            MessageBox.Show(exc.Message)
            Exit Sub
        End Try

    End Sub

    ''' <summary>
    ''' Sets the shared acoex to 1 only when no treetable row has exactly this acom, and never sets
    ''' it back to 0. The caller has to clear acoex before calling. A Nothing name is searched as an
    ''' empty string.
    ''' </summary>
    Private Sub acount_exist(ByVal acouname As String)
        Dim data_set As New DataSet
        Dim data_adapter As SqlDataAdapter = New SqlDataAdapter("select * from treetable where acom = @acom", CSUD)
        data_adapter.SelectCommand.Parameters.AddWithValue("@acom", If(acouname, ""))
        data_adapter.Fill(data_set)
        If (data_set.Tables(0).Rows.Count - 1) < 0 Then
            acoex = 1
        End If
    End Sub
End Class
