' Supports a beginning-inventory invoice form with SQL Server lookups and grid helpers. Get_price
' works out an item's unit price from treetable1 according to the shared bas3 level, and Location
' reads one bshow5 value for a pair of keys. ToolStripCombo2 fills the two branch tool-strip combo
' boxes side by side from drarador026, and their selection handlers keep the pair matched. Each
' query builds a fresh DataSet into a shared field and stores the last row index in a kk field, so
' a later call overwrites what an earlier one left; Get_price and the branch handlers both reuse
' data_adapter13 and data_set13. Failures are shown in a message box with a code rather than
' rethrown.
Imports System.Data.SqlClient

Partial Public Class Form80
    Inherits System.Windows.Forms.Form

    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox

    ''' <summary>
    ''' Adapters, rows, query text and kk counters are grouped by suffix; each kk holds its query's
    ''' last row index, so -1 means no rows and 0 means exactly one.
    ''' </summary>
    Public data_adapter22 As SqlDataAdapter
    Public data_adapter13 As SqlDataAdapter
    Public data_adapter12 As SqlDataAdapter
    Public data_adapter2 As SqlDataAdapter
    Public data_row22 As DataRow
    Public data_row13 As DataRow
    Public data_row12 As DataRow
    Public data_row2 As DataRow
    Public strSQL22 As String
    Public strSQL13 As String
    Public strSQL12, strSQL2 As String
    Public kk22 As Integer
    Public kk13 As Integer
    Public kk12, kk2 As Integer
    ''' <summary>
    ''' branch_A and branch_e hold the starting branch pair set by ToolStripCombo2; name2 holds the
    ''' table name Get_price derives from an item's mcom value.
    ''' </summary>
    Public branch_A, branch_e, name2 As String
    ''' <summary>
    ''' d_price is the result of Get_price; any path that assigns nothing leaves the previous value
    ''' in place, so callers should read it right after the call.
    ''' </summary>
    Public d_price As Decimal
    Public cost As Decimal
    Public k_name1 As String
    Public k_name2 As String
    Public i As Integer
    Private dd As String
    ''' <summary>
    ''' Computes d_price for the item whose mname equals t1, with bas3 choosing the price rule and
    ''' cost taken from trem35; level 9 and any unlisted level assign nothing.
    ''' </summary>
    Public Sub Get_price(ByVal t1 As String)
        Try
            strSQL12 = "select * from treetable1 where mchek = 1 and mname = @mname "
            data_adapter12 = New SqlDataAdapter(strSQL12, CSUD)
            data_adapter12.SelectCommand.Parameters.AddWithValue("@mname", If(t1, ""))
            data_set12 = New DataSet
            data_adapter12.Fill(data_set12)
            kk12 = data_set12.Tables(0).Rows.Count - 1
            ' Continues only when exactly one row matches; zero rows or duplicates leave cost and
            ' d_price unchanged.
            If kk12 = 0 Then
                data_row12 = data_set12.Tables(0).Rows(kk12)
                cost = Val(data_row12("trem35"))

                ' Levels 0 to 5 map to columns pro6 down to pro1. With pricing 0 the column is the
                ' price itself; with pricing 1 it is a percent markup on cost, e.g. cost 50 and
                ' pro6 20 give 50 + 50*20/100 = 60. A pricing value other than 0 or 1 sets
                ' nothing.
                If bas3 = 0 Then
                    If data_row12("pricing") = "0" Then
                        d_price = data_row12("pro6")
                    ElseIf data_row12("pricing") = "1" Then
                        ' A zero or negative cost gives price 0 instead of a markup.
                        If cost > 0 Then
                            d_price = cost + ((cost * data_row12("pro6")) / 100)
                        Else
                            d_price = 0
                        End If
                    End If
                ElseIf bas3 = 1 Then
                    If data_row12("pricing") = "0" Then
                        d_price = data_row12("pro5")
                    ElseIf data_row12("pricing") = "1" Then
                        If cost > 0 Then
                            d_price = cost + ((cost * data_row12("pro5")) / 100)
                        Else
                            d_price = 0
                        End If
                    End If
                ElseIf bas3 = 2 Then
                    If data_row12("pricing") = "0" Then
                        d_price = data_row12("pro4")
                    ElseIf data_row12("pricing") = "1" Then
                        If cost > 0 Then
                            d_price = cost + ((cost * data_row12("pro4")) / 100)
                        Else
                            d_price = 0
                        End If
                    End If
                ElseIf bas3 = 3 Then
                    If data_row12("pricing") = "0" Then
                        d_price = data_row12("pro3")
                    ElseIf data_row12("pricing") = "1" Then
                        If cost > 0 Then
                            d_price = cost + ((cost * data_row12("pro3")) / 100)
                        Else
                            d_price = 0
                        End If
                    End If
                ElseIf bas3 = 4 Then
                    If data_row12("pricing") = "0" Then
                        d_price = data_row12("pro2")
                    ElseIf data_row12("pricing") = "1" Then
                        If cost > 0 Then
                            d_price = cost + ((cost * data_row12("pro2")) / 100)
                        Else
                            d_price = 0
                        End If
                    End If
                ElseIf bas3 = 5 Then
                    If data_row12("pricing") = "0" Then
                        d_price = data_row12("pro1")
                    ElseIf data_row12("pricing") = "1" Then
                        If cost > 0 Then
                            d_price = cost + ((cost * data_row12("pro1")) / 100)
                        Else
                            d_price = 0
                        End If
                    End If
                ElseIf bas3 = 6 Then

                    ' Level 6 reads from a table whose name comes from passing mcom through
                    ' Modify_table three times.
                    name2 = Modify_table(data_row12("mcom"))
                    name2 = Modify_table(name2)
                    name2 = Modify_table(name2)

                    k_name1 = "مبيع نقدي"
                    k_name2 = "مبيع آجل"
                    ' Rows of either the cash or credit sale kind are ordered by bdate then
                    ' orderz, so the last row read below is the latest sale and its ppu becomes
                    ' the price; no such rows gives 0.
                    strSQL13 = "select * from " & name2 & " where bkind = '" & k_name1 & "' or bkind = '" & k_name2 & "' order by bdate,orderz"
                    data_adapter13 = New SqlDataAdapter(strSQL13, CSUD)
                    data_set13 = New DataSet
                    data_adapter13.Fill(data_set13)
                    kk13 = data_set13.Tables(0).Rows.Count - 1
                    If kk13 >= 0 Then
                        data_row13 = data_set13.Tables(0).Rows(kk13)
                        d_price = data_row13("ppu")
                    Else
                        d_price = 0
                    End If
                ElseIf bas3 = 7 Then
                    ' Level 7 prices the item at its cost from trem35.
                    d_price = cost

                ElseIf bas3 = 8 Then


                    ' Level 8 repeats the level 6 lookup on the same derived table, but with the
                    ' cash and credit purchase kinds, giving the latest purchase ppu.
                    name2 = Modify_table(data_row12("mcom"))
                    name2 = Modify_table(name2)
                    name2 = Modify_table(name2)

                    k_name1 = "شراء نقدي"
                    k_name2 = "شراء آجل"
                    strSQL13 = "select * from " & name2 & " where bkind = '" & k_name1 & "' or bkind = '" & k_name2 & "' order by bdate,orderz"
                    data_adapter13 = New SqlDataAdapter(strSQL13, CSUD)
                    data_set13 = New DataSet
                    data_adapter13.Fill(data_set13)
                    kk13 = data_set13.Tables(0).Rows.Count - 1
                    If kk13 >= 0 Then
                        data_row13 = data_set13.Tables(0).Rows(kk13)
                        d_price = data_row13("ppu")
                    Else
                        d_price = 0
                    End If

                ElseIf bas3 = 9 Then
                Else
                End If

            End If


        Catch ex As Exception
            ' Any failure, such as a non-numeric pro column or a null ppu, is only shown; d_price
            ' keeps whatever value it held when the error occurred.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2187")
        End Try
    End Sub

    ''' <summary>
    ''' Returns bshow5 for the single bshow3 row with bshow1 = t1 and bshow4 = t2, or an empty
    ''' string when none or several match. If the query fails, the error is shown and the function
    ''' returns Nothing because no Return runs.
    ''' </summary>
    Public Function Location(ByVal t1 As String, ByVal t2 As String)
        Try

            strSQL22 = "select * from bshow3 where bshow1 = @bshow1 and bshow4 = @bshow4 "
            data_adapter22 = New SqlDataAdapter(strSQL22, CSUD)
            data_adapter22.SelectCommand.Parameters.AddWithValue("@bshow1", If(t1, ""))
            data_adapter22.SelectCommand.Parameters.AddWithValue("@bshow4", If(t2, ""))
            data_set22 = New DataSet
            data_adapter22.Fill(data_set22)
            kk22 = data_set22.Tables(0).Rows.Count - 1
            If kk22 = 0 Then
                data_row22 = data_set22.Tables(0).Rows(kk22)
                Return CStr(data_row22("bshow5"))
            Else
                Return ""
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A5082")
        End Try
    End Function
    ''' <summary>
    ''' Paints rows in alternating bands starting with Lavender; s1 records whether the next row
    ''' gets Ivory, so rows 0, 1, 2 become Lavender, Ivory, Lavender.
    ''' </summary>
    Public Sub Coloring_rows_DataGridView(ByVal dgv As DataGridView)
        Dim s1 As Integer
        Try
            Dim f2 As Integer
            For f2 = 0 To dgv.Rows.Count - 1
                If f2 = 0 Then
                    dgv.Rows(f2).DefaultCellStyle.BackColor = Color.Lavender
                    s1 = 1

                ElseIf s1 = 1 Then
                    dgv.Rows(f2).DefaultCellStyle.BackColor = Color.Ivory
                    s1 = 0
                Else
                    dgv.Rows(f2).DefaultCellStyle.BackColor = Color.Lavender
                    s1 = 1

                End If
            Next


        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2135")
        End Try
    End Sub
    ''' <summary>
    ''' Numbers row headers from 1, skipping the new-row placeholder so the numbers match real rows;
    ''' the wider header leaves room for the digits.
    ''' </summary>
    Public Sub AutoNumberDataGridRows(ByVal dgv As DataGridView)
        Try
            dgv.RowHeadersWidth = 75
            Dim b2 As Integer = 1
            For Each row As DataGridViewRow In dgv.Rows
                If Not row.IsNewRow Then
                    row.HeaderCell.Value = b2.ToString()
                    b2 += 1
                End If
            Next


        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2137")
        End Try
    End Sub
    ''' <summary>
    ''' Reloads ComboBox19 with the mklfa2 values of rows where mklfa8 = 1, in ascending order.
    ''' </summary>
    Public Sub Lode_comb19()
        Try
            ComboBox19.Items.Clear()
            strSQL2 = "select * from mklfa where mklfa8 =1 order by mklfa2 asc"

            data_adapter2 = New SqlDataAdapter(strSQL2, CSUD)
            data_set2 = New DataSet
            data_adapter2.Fill(data_set2)
            kk2 = data_set2.Tables(0).Rows.Count - 1
            Dim jj As Integer
            For jj = 0 To kk2
                data_row2 = data_set2.Tables(0).Rows(jj)
                ' The blank first entry is added only when at least one row exists, so an empty
                ' result leaves the list fully empty.
                If jj = 0 Then
                    ComboBox19.Items.Add("")
                End If
                ComboBox19.Items.Add(data_row2("mklfa2"))
            Next
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2926")
        End Try
    End Sub

    Private Sub Form80_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        Try

            ' Logs the exit from this screen with the date, a 12-hour and a 24-hour time, the user
            ' and the machine; the empty catch means a logging failure does not stop the form from
            ' closing.
            Insert_record_user("libraa21", 1, Format(Now, "yyyy/MM/dd"), Format(Now, "hh:mm tt"), Format(Now, "HH:mm"), user_name, "خروج", "Exit", "فواتير بضاعة اول مدة", "Beginning inventory invoice", reselw, rsbar, "", Drarador_PC_Name, Drarador_IP_Address, tarkhname, "", "", "", "", "", "", "", "", "", "")

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Keeps the branch combos matched: the drarador026 row whose taa01 equals the chosen text
    ''' supplies taa02 for ToolStripComboBox4. With several matches the last one wins; with none,
    ''' the other box is left as it was.
    ''' </summary>
    Private Sub ToolStripComboBox2_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ToolStripComboBox2.SelectedIndexChanged
        Try
            query13 = "select * from drarador026 where taa01=@taa01 "
            data_adapter13 = New SqlDataAdapter(query13, CSUD)
            data_adapter13.SelectCommand.Parameters.AddWithValue("@taa01", If(ToolStripComboBox2.Text, ""))

            data_set13 = New DataSet
            data_adapter13.Fill(data_set13)
            kk13 = data_set13.Tables(0).Rows.Count - 1
            If kk13 >= 0 Then
                data_row13 = data_set13.Tables(0).Rows(kk13)
                ToolStripComboBox4.Text = data_row13("taa02")

            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A5081")
        End Try
    End Sub

    ''' <summary>
    ''' Mirror of the handler above: looks up by taa02 and fills ToolStripComboBox2 with taa01.
    ''' </summary>
    Private Sub ToolStripComboBox4_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ToolStripComboBox4.SelectedIndexChanged
        Try
            query13 = "select * from drarador026 where taa02=@taa02 "
            data_adapter13 = New SqlDataAdapter(query13, CSUD)
            data_adapter13.SelectCommand.Parameters.AddWithValue("@taa02", If(ToolStripComboBox4.Text, ""))

            data_set13 = New DataSet
            data_adapter13.Fill(data_set13)
            kk13 = data_set13.Tables(0).Rows.Count - 1
            If kk13 >= 0 Then
                data_row13 = data_set13.Tables(0).Rows(kk13)
                ToolStripComboBox2.Text = data_row13("taa01")

            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A5080")
        End Try
    End Sub
    ''' <summary>
    ''' Fills both branch combos from every drarador026 row in the same order, so a given index
    ''' names the same branch in each box, then sets the starting pair.
    ''' </summary>
    Public Sub ToolStripCombo2()
        Try

            ToolStripComboBox2.Items.Clear()
            ToolStripComboBox4.Items.Clear()

            query13 = "select * from drarador026 "
            data_adapter13 = New SqlDataAdapter(query13, CSUD)

            data_set13 = New DataSet
            data_adapter13.Fill(data_set13)
            kk13 = data_set13.Tables(0).Rows.Count - 1
            For i13 As Integer = CInt("0") To kk13
                data_row13 = data_set13.Tables(0).Rows(i13)
                ToolStripComboBox2.Items.Add(data_row13("taa01"))
                ToolStripComboBox4.Items.Add(data_row13("taa02"))

            Next
            ' A non-empty bas681 sets the starting branch. Otherwise the first row of drarador026
            ' is used. If the table is empty, reading Items(0) raises an error, which the catch
            ' shows.
            If bas681 <> "" Then
                ToolStripComboBox2.Text = bas681
                branch_A = bas681
                ToolStripComboBox4.Text = bas682
                branch_e = bas682
            Else
                ToolStripComboBox2.Text = ToolStripComboBox2.Items(0)
                branch_A = ToolStripComboBox2.Items(0)
                ToolStripComboBox4.Text = ToolStripComboBox4.Items(0)
                branch_e = ToolStripComboBox4.Items(0)
            End If


        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A5079")
        End Try
    End Sub

    ''' <summary>
    ''' Keeps GroupBox3 centered in the form whenever the form is resized; errors are ignored.
    ''' </summary>
    Private Sub Form103_Resize(sender As Object, e As EventArgs) Handles Me.Resize
        Try
            GroupBox3.Location = New Point(Me.Width / 2 - (GroupBox3.Width / 2), Me.Height / 2 - (GroupBox3.Height / 2))
        Catch ex As Exception

        End Try
    End Sub

End Class
