' Rebuilds a temporary statement table for the report type chosen in Label20 and shows its debit
' and credit totals. It also provides generic helpers that insert or delete rows in any table the
' caller names. Label13_Click first empties the temporary tables, then calls Process1_Exited and
' one or more qcom passes to fill tcom. For the profit-and-loss and balance cases it then adds
' carried-over rows whose side depends on the sign of xx1, xx2 or xx4. It reloads tcom into
' data_set5, hands it to DisplayResults1 and sums the cre1 and deb1 columns into the total labels.
' Each helper opens its own connection from CSUD and closes it in Finally, while the reads here
' use CSQD.
Imports System.Data
Imports System.Data.SqlClient
Imports Microsoft.VisualBasic.DateAndTime
Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports.Engine
Imports AxSHDocVw
Imports Microsoft.VisualBasic.Compatibility

Partial Public Class Form17
    Inherits System.Windows.Forms.Form

    Dim FFW As String
    Dim kk1 As Integer
    Dim my_rank As Integer
    ''' <summary>
    ''' xx1 to xx4 are read after the qcom passes to choose where carried-over rows go, and lis_coun
    ''' bounds the loops over ListBox3.
    ''' </summary>
    Dim xx1 As Decimal, xx2 As Decimal, xx3 As Decimal, xx4 As Decimal, lis_coun As Integer
    Dim ran1 As Integer, ran2 As Integer, ran3 As Integer, ran4 As Integer, ran5 As Integer, ran6 As Integer, ran7 As Integer, ran8 As Integer
    Dim fff1 As Decimal
    Dim mest As Integer

    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label27 As System.Windows.Forms.Label

    Public Sub insert_record6(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String, ByVal t5 As String, ByVal t6 As String, ByVal t7 As String, ByVal t8 As String, ByVal t9 As String, ByVal t10 As String, ByVal t11 As String, ByVal t12 As String, ByVal t13 As String)
        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSUD)
        Dim sqlStmt As String = "insert into " & table_name & " values ( @t1,@t2,@t3,@t4,@t5,@t6,@t7,@t8,@t9,@t10,@t11,@t12,@t13)"
        Dim CMD As New SqlCommand(sqlStmt, oCmd.Connection)
        Dim vals() As String = {t1, t2, t3, t4, t5, t6, t7, t8, t9, t10, t11, t12, t13}
        For k As Integer = 0 To vals.Length - 1
            CMD.Parameters.AddWithValue("@t" & (k + 1).ToString(), If(vals(k), ""))
        Next k
        ' The connection is closed in Finally whether or not the insert fails. A failure is only
        ' shown in a message box and not rethrown, so callers carry on as if the row was written.
        Try
            oCmd.Connection.Open()
            CMD.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1736")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Deletes every row of table_name whose column t1 equals any of t2, t3 or t4. Only the
    ''' compared values are parameters, and a Nothing value is sent as an empty string, so it
    ''' matches empty cells.
    ''' </summary>
    Public Sub delet_record100(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String)
        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSUD)
        Dim Statement As String = "delete from " & table_name & " where " & t1 & " = @t2 or " & t1 & " = @t3 or " & t1 & " = @t4"
        Dim DA As New SqlCommand(Statement, oCmd.Connection)
        DA.Parameters.AddWithValue("@t2", If(t2, ""))
        DA.Parameters.AddWithValue("@t3", If(t3, ""))
        DA.Parameters.AddWithValue("@t4", If(t4, ""))

        Try
            oCmd.Connection.Open()
            DA.ExecuteNonQuery()
        Catch EX As Exception
            MsgBox(EX.Message, MsgBoxStyle.Exclamation, "DorroRio - A1737")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Works like delet_record100, with a fourth value, t5, added to the OR list.
    ''' </summary>
    Public Sub delet_record101(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String, ByVal t5 As String)
        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSUD)
        Dim Statement As String = "delete from " & table_name & " where " & t1 & " = @t2 or " & t1 & " = @t3 or " & t1 & " = @t4 or " & t1 & " = @t5"
        Dim DA As New SqlCommand(Statement, oCmd.Connection)
        DA.Parameters.AddWithValue("@t2", If(t2, ""))
        DA.Parameters.AddWithValue("@t3", If(t3, ""))
        DA.Parameters.AddWithValue("@t4", If(t4, ""))
        DA.Parameters.AddWithValue("@t5", If(t5, ""))

        Try
            oCmd.Connection.Open()
            DA.ExecuteNonQuery()
        Catch EX As Exception
            MsgBox(EX.Message, MsgBoxStyle.Exclamation, "DorroRio - A1738")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Works like delet_record100, with only the two values t2 and t3.
    ''' </summary>
    Public Sub delet_record102(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String)
        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSUD)
        Dim Statement As String = "delete from " & table_name & " where " & t1 & " = @t2 or " & t1 & " = @t3 "
        Dim DA As New SqlCommand(Statement, oCmd.Connection)
        DA.Parameters.AddWithValue("@t2", If(t2, ""))
        DA.Parameters.AddWithValue("@t3", If(t3, ""))

        Try
            oCmd.Connection.Open()
            DA.ExecuteNonQuery()
        Catch EX As Exception
            MsgBox(EX.Message, MsgBoxStyle.Exclamation, "DorroRio - A1739")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Removes all rows of table_name with no filter; an error is shown and swallowed like in the
    ''' other helpers.
    ''' </summary>
    Public Sub delet_record103(ByVal table_name As String)
        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSUD)
        Dim Statement As String = "delete from " & table_name
        Dim DA As New SqlCommand(Statement, oCmd.Connection)

        Try
            oCmd.Connection.Open()
            DA.ExecuteNonQuery()
        Catch EX As Exception
            MsgBox(EX.Message, MsgBoxStyle.Exclamation, "DorroRio - A1740")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Regenerates tcom and the total labels. The order matters: clear the tables, fill tcom, add
    ''' carried-over rows, read tcom back, then total the rows.
    ''' </summary>
    Private Sub Label13_Click(sender As Object, e As EventArgs) Handles Label13.Click

        ' The counters and the carry amounts xx1 to xx3 are reset before qcom runs. xx4 is not
        ' reset here, so it keeps whatever value it last held.
        ran1 = 0 : ran2 = 1 : ran3 = 1 : ran4 = 1 : ran5 = 1 : ran6 = 1 : ran7 = 1 : ran8 = 1 : my_rank = 1
        xx3 = 0 : xx2 = 0 : xx1 = 0


        ' Label30 is disabled if any one of the three flags is zero, and this handler never
        ' enables it again.
        If ubalancep = 0 Then
            Label30.Enabled = False
        End If
        If uprofp = 0 Then
            Label30.Enabled = False
        End If
        If ubayp = 0 Then
            Label30.Enabled = False
        End If


        Me.Cursor = Cursors.WaitCursor

        Dim XXX As String

        ' All seven temporary tables are emptied first, so rows from an earlier run cannot mix
        ' into this one.
        delet_record("tfirst")
        delet_record("tcom")
        delet_record("tcom1")
        delet_record("tcom2")
        delet_record("tbalance")
        delet_record("tdebt")
        delet_record("tcredit")

        ' Each branch matches one report name in Label20. Every branch calls Process1_Exited and
        ' then qcom with a different set of levels: 4 alone for the first branch, and 3, 2, 1 for
        ' the balance branch.
        If Label20.Text = "تصنيع" Then

            Process1_Exited(sender, e)

            qcom(4, "tcom")

            XXX = "select * from tcom"

        ElseIf Label20.Text = "متاجرة" Then


            Process1_Exited(sender, e)

            qcom(3, "tcom")

            XXX = "select * from tcom"

        ElseIf Label20.Text = "أرباح وخسائر" Then


            Process1_Exited(sender, e)
            qcom(3, "tcom")
            qcom(2, "tcom")
            ' The sign of xx1 picks the side. A negative value puts the name and absolute amount
            ' in the first two value positions, and a positive one puts them in positions 10 and
            ' 11. Zero inserts no row. For example, xx1 = -250 gives a row with 250 in position 2.
            If xx1 < 0 Then

                insert_record3("tcom", "متاجرة", Math.Abs(xx1), "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "")

            ElseIf xx1 > 0 Then

                insert_record3("tcom", "", "", "", "", "", "", "", "", "", "متاجرة", Math.Abs(xx1), "", "", "", "", "", "", "")

            End If


            XXX = "select * from tcom"

            Dim SQDDA129 As New SqlDataAdapter(XXX, CSQD)

            data_set5 = New DataSet
            SQDDA129.Fill(data_set5)
            kk1 = data_set5.Tables(0).Rows.Count - 1
            Dim cre111 As Decimal, deb111 As Decimal
            cre111 = 0 : deb111 = 0

            For i = 0 To kk1

                data_row = data_set5.Tables(0).Rows(i)

                FFW = Val(data_row.Item("cre1"))

                Dim frrr As Decimal
                frrr = FFW

                fff1 = Val(data_row.Item("deb1"))


                Dim MMA22 As Decimal, MMA33 As Decimal
                MMA22 = cre111
                MMA33 = deb111
                cre111 = MMA22 + frrr
                deb111 = MMA33 + fff1


            Next i

            Dim MMA1 As Decimal
            MMA1 = cre111 - deb111
            If MMA1 <> 0 Then


                MMA1 = Format(MMA1, count)

            Else

                MMA1 = 0

            End If

            XXX = "select * from tcom"




        ElseIf Label20.Text = "ميزانية" Then


            Process1_Exited(sender, e)

            qcom(3, "tcom")
            qcom(2, "tcom")
            qcom(1, "tcom")

            ' xx2 sets the side of the profit-and-loss row, as xx1 did in the previous branch. A
            ' nonzero xx3 also writes ListBox3's name and amount pairs into the right-hand
            ' positions.
            If xx2 < 0 Then

                If xx3 = 0 Then
                    insert_record3("tcom", "أرباح وخسائر", Math.Abs(xx2), "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "")

                Else

                    insert_record3("tcom", "أرباح وخسائر", Math.Abs(xx2), "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "")

                    For j As Integer = 0 To lis_coun - 1
                        ' ListBox3 holds names in its first half and amounts in its second half.
                        ' With 6 items, pair j = 0 reads the name at index 0 and the amount at
                        ' index 3. Count / 2 is a Double, so an odd count gives a fractional index
                        ' that VB rounds when converting it.
                        insert_record3("tcom", "", "", "", "", "", "", "", "", "", ListBox3.Items(j), Math.Abs(ListBox3.Items(ListBox3.Items.Count / 2 + j)), "", "", "", "", "", "", "")
                    Next j

                End If
            ElseIf xx2 > 0 Then

                ' For a positive xx2 the list rows are written before the profit-and-loss row,
                ' which is the reverse of the negative case.
                If xx3 <> 0 Then

                    For j As Integer = 0 To lis_coun - 1

                        insert_record3("tcom", "", "", "", "", "", "", "", "", "", ListBox3.Items(j), Math.Abs(ListBox3.Items(ListBox3.Items.Count / 2 + j)), "", "", "", "", "", "", "")
                    Next j
                End If

                insert_record3("tcom", "", "", "", "", "", "", "", "", "", "أرباح وخسائر", Math.Abs(xx2), "", "", "", "", "", "", "")
            ElseIf xx2 = 0 Then

                If xx3 <> 0 Then

                    For j As Integer = 0 To lis_coun - 1

                        insert_record3("tcom", "", "", "", "", "", "", "", "", "", ListBox3.Items(j), Math.Abs(ListBox3.Items(ListBox3.Items.Count / 2 + j)), "", "", "", "", "", "", "")

                    Next j
                End If

            End If

            ' xx4 adds a row only when it is positive; a zero or negative xx4 adds nothing.
            If xx4 > 0 Then

                insert_record3("tcom", "", "", "", "", "", "", "", "", "", "حساب تصنيع", Math.Abs(xx4), "", "", "", "", "", "", "")


            End If
            XXX = "select * from tcom"

        End If


        ' XXX holds the tcom query set by whichever branch matched. data_set5 is replaced, so
        ' DisplayResults1 sees only the rows from this run.
        Dim SQDDA130 As New SqlDataAdapter(XXX, CSQD)

        data_set5 = New DataSet
        SQDDA130.Fill(data_set5)



        DisplayResults1()


        mest = 1
        kk1 = data_set5.Tables(0).Rows.Count - 1

        Dim cre1 As Decimal, deb1 As Decimal

        ' With no rows the loop is skipped and cre1 and deb1 stay zero, which the labels then show
        ' as 0.
        If kk1 < 0 Then

            Label8.Text = ""
            Label9.Text = ""

        Else

            cre1 = 0 : deb1 = 0

            For i = 0 To kk1

                data_row = data_set5.Tables(0).Rows(i)

                Dim cre_v As Decimal
                ' An empty cre1 cell counts as zero. Any other value is converted to Decimal and,
                ' unless it is zero, passed through Format with count, so the sum adds up the
                ' formatted values.
                If data_row.Item("cre1") = "" Then
                    cre_v = 0
                Else
                    cre_v = data_row.Item("cre1")
                    If cre_v <> 0 Then
                        cre_v = Format(cre_v, count)
                    End If

                End If

                If data_row.Item("deb1") = "" Then
                    fff1 = 0
                Else
                    fff1 = data_row.Item("deb1")
                    ' Debit and credit amounts both go through Format with count before they are summed.
                    If fff1 <> 0 Then


                        fff1 = Format(fff1, count)

                    Else

                        fff1 = 0

                    End If


                End If


                Dim MMA8 As Decimal, MMA9 As Decimal
                MMA8 = cre1
                MMA9 = deb1
                cre1 = MMA8 + cre_v
                deb1 = MMA9 + fff1

            Next i
        End If
        Label8.Text = cre1
        Label9.Text = deb1

        Dim MMA11 As Decimal
        MMA11 = cre1 - deb1
        ' The difference goes on the smaller side so that both grand totals match. For example,
        ' cre1 = 500 and deb1 = 800 gives MMA11 = -300, so Label27 = 300 and Label21 = 0.
        If MMA11 < 0 Then

            Label21.Text = 0
            Label27.Text = Math.Abs(cre1 - deb1)

        ElseIf MMA11 > 0 Then

            Label21.Text = Math.Abs(cre1 - deb1)
            Label27.Text = 0

        ElseIf MMA11 = 0 Then

            Label27.Text = 0
            Label21.Text = 0

        End If

        ' Label33 and Label34 then both show the larger of the two totals; in the example above
        ' each is 800.
        Label33.Text = Val(Label8.Text) + Val(Label27.Text)
        Label34.Text = Val(Label9.Text) + Val(Label21.Text)
        Me.Cursor = Cursors.Default

    End Sub
End Class
