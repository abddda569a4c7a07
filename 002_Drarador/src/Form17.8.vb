' Builds a statement for the account type named in Label20 and shows its debit and credit totals.
' Each click handler resets shared module state and passes the seven working tables to
' delet_record. It then calls qcom one or more times to fill tcom, adds carry-over rows from xx1,
' xx2, xx4 and ListBox3, and reads tcom back through an SqlDataAdapter. The rows are summed into
' Label8 and Label9, their difference goes to Label21 or Label27, and Label33 and Label34 show the
' grand totals.
Imports System.Data.SqlClient
Partial Public Class Form17
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Adapter kept at form level for the final tcom query in the Label11 handler; the Label12
    ''' handler uses a local adapter instead.
    ''' </summary>
    Dim data_adapter1 As SqlDataAdapter


    ''' <summary>
    ''' Rebuilds tcom for the statement chosen in Label20 with my_rank 2 and ran3 set to 1, then
    ''' totals it into the labels.
    ''' </summary>
    Private Sub Label11_Click(sender As System.Object, e As System.EventArgs) Handles Label11.Click
        ' Here ran1 and ran2 are 0 and ran3 to ran8 are 1; the Label12 handler also clears ran3.
        ran1 = 0
        ran2 = 0
        ran3 = 1
        ran4 = 1
        ran5 = 1
        ran6 = 1
        ran7 = 1
        ran8 = 1
        my_rank = 2
        ' xx1 to xx3 are zeroed before the qcom calls, so the carry-over checks below see only
        ' values present after this run's calls.
        xx3 = 0
        xx2 = 0
        xx1 = 0

        ' Label30 is disabled when any one of ubalancep, uprofp or ubayp is zero; neither handler
        ' re-enables it.
        If ubalancep = 0 Then
            Label30.Enabled = False
        End If
        If uprofp = 0 Then
            Label30.Enabled = False
        End If
        If ubayp = 0 Then
            Label30.Enabled = False
        End If
        Cursor = Cursors.WaitCursor

        ' Every working table is passed to delet_record before tcom is rebuilt, because the totals
        ' below read all of tcom and leftover rows would be counted.
        delet_record("tfirst")
        delet_record("tcom")
        delet_record("tcom1")
        delet_record("tcom2")
        delet_record("tbalance")
        delet_record("tdebt")
        delet_record("tcredit")
        Dim s2, s1, s3 As Decimal
        Dim ip As Integer
        Dim mm3 As String
        ' Label20 text picks the qcom calls: تصنيع passes 4, متاجرة passes 3, أرباح وخسائر passes
        ' 3 then 2, and ميزانية passes 3, 2 then 1.
        If Label20.Text = "تصنيع" Then
            Process1_Exited(sender, e)
            qcom(4, "tcom")
            mm3 = "select * from tcom"
        ElseIf Label20.Text = "متاجرة" Then
            Process1_Exited(sender, e)
            qcom(3, "tcom")
            mm3 = "select * from tcom"
        ElseIf Label20.Text = "أرباح وخسائر" Then
            Process1_Exited(sender, e)
            qcom(3, "tcom")
            qcom(2, "tcom")
            ' xx1 is carried in as one row. A negative value goes in as its absolute amount in the
            ' first group of arguments, and a positive one goes in the second group. Zero adds
            ' nothing. For example, xx1 = -250 inserts متاجرة with 250 in the first group.
            If xx1 < 0 Then
                insert_record3("tcom", "متاجرة", Math.Abs(xx1), "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "")
            ElseIf xx1 > 0 Then
                insert_record3("tcom", "", "", "", "", "", "", "", "", "", "متاجرة", Math.Abs(xx1), "", "", "", "", "", "", "")

            End If
            mm3 = "select * from tcom"
            ' Reads tcom back and totals cre1 into s2 and deb1 into s3; Val turns empty cells into
            ' 0, so blank sides add nothing.
            Dim data_adapter5 As New SqlDataAdapter(mm3, CSQD)
            data_set5 = New DataSet
            data_adapter5.Fill(data_set5)
            kk1 = data_set5.Tables(0).Rows.Count - 1
            s2 = 0
            s3 = 0
            For i = 0 To kk1
                data_row = data_set5.Tables(0).Rows(i)
                FFW = Val(data_row.Item("cre1"))
                s1 = CDec(FFW)
                fff1 = Val(data_row.Item("deb1"))
                s2 = s2 + s1
                s3 = s3 + fff1
            Next
            ' s1 is credits minus debits, passed through the count format when non-zero; for
            ' example, s2 = 900 and s3 = 650 give 250.
            s1 = s2 - s3
            If s1 <> 0 Then
                s1 = Format(s1, count)
            Else
                s1 = 0
            End If
            mm3 = "select * from tcom"
        ElseIf Label20.Text = "ميزانية" Then
            Process1_Exited(sender, e)
            qcom(3, "tcom")
            qcom(2, "tcom")
            qcom(1, "tcom")
            ' The result in xx2 is carried into the balance sheet: negative values go to the first
            ' group and positive values to the second. When xx3 is non-zero, the ListBox3 pairs
            ' are added as second-group rows too.
            If xx2 < 0 Then
                If xx3 = 0 Then
                    insert_record3("tcom", "أرباح وخسائر", Math.Abs(xx2), "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "")
                Else
                    insert_record3("tcom", "أرباح وخسائر", Math.Abs(xx2), "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "")
                    ' ListBox3 is read as two halves. With 6 items and lis_coun 3, item ip is
                    ' paired with the absolute value of item 3 + ip. Count / 2 is a Double that is
                    ' converted to an index, so an odd count is rounded.
                    For ip = 0 To lis_coun - 1
                        insert_record3("tcom", "", "", "", "", "", "", "", "", "", ListBox3.Items(ip), Math.Abs(ListBox3.Items(ListBox3.Items.Count / 2 + ip)), "", "", "", "", "", "", "")
                    Next
                End If
            ElseIf xx2 > 0 Then
                If xx3 <> 0 Then
                    For ip = 0 To lis_coun - 1
                        insert_record3("tcom", "", "", "", "", "", "", "", "", "", ListBox3.Items(ip), Math.Abs(ListBox3.Items(ListBox3.Items.Count / 2 + ip)), "", "", "", "", "", "", "")
                    Next
                End If
                insert_record3("tcom", "", "", "", "", "", "", "", "", "", "أرباح وخسائر", Math.Abs(xx2), "", "", "", "", "", "", "")
            ElseIf xx2 = 0 Then
                If xx3 <> 0 Then
                    For ip = 0 To lis_coun - 1
                        insert_record3("tcom", "", "", "", "", "", "", "", "", "", ListBox3.Items(ip), Math.Abs(ListBox3.Items(ListBox3.Items.Count / 2 + ip)), "", "", "", "", "", "", "")
                    Next
                End If
            End If
            ' xx4 is not reset by this handler, so its current shared value decides whether a حساب
            ' تصنيع row is added to the second group.
            If xx4 > 0 Then
                insert_record3("tcom", "", "", "", "", "", "", "", "", "", "حساب تصنيع", Math.Abs(xx4), "", "", "", "", "", "", "")
            End If
            mm3 = "select * from tcom"
        End If
        ' Fills data_set1 from tcom; the display routines and the totalling loop both read it.
        ' mest is set after each display call and ends at 2.
        data_adapter1 = New SqlDataAdapter(mm3, CSQD)
        data_set1 = New DataSet
        data_adapter1.Fill(data_set1)
        DisplayResults3()
        mest = 3
        DisplayResults2()
        mest = 2

        kk1 = data_set1.Tables(0).Rows.Count - 1
        ' With no rows, s2 and s3 are still 0, so Label8 and Label9 are set to 0 just below.
        If kk1 < 0 Then
            Label8.Text = ""
            Label9.Text = ""
        Else

            s2 = 0
            s3 = 0
            For i = 0 To kk1
                data_row = data_set1.Tables(0).Rows(i)
                ' Empty cre1 or deb1 cells count as 0, and other values convert implicitly to
                ' Decimal. Each running total passes through Format with count and back to Decimal
                ' on every row, so it keeps only what that format prints.
                If data_row.Item("cre1") = "" Then
                    s1 = 0
                Else
                    s1 = data_row.Item("cre1")
                End If
                If data_row.Item("deb1") = "" Then
                    fff1 = 0
                Else

                    fff1 = data_row.Item("deb1")
                    If fff1 <> 0 Then
                        fff1 = Format(fff1, count)
                    Else
                        fff1 = 0
                    End If
                End If
                s2 = s2 + s1
                s3 = s3 + fff1
                If s2 <> 0 Then
                    s2 = Format(s2, count)
                Else
                    s2 = 0
                End If
                If s3 <> 0 Then
                    s3 = Format(s3, count)
                Else
                    s3 = 0
                End If
            Next
        End If

        Label8.Text = s2
        Label9.Text = s3
        ' The smaller side is topped up: the difference goes to Label21 when credits exceed debits
        ' and to Label27 otherwise. For example, s2 = 500 and s3 = 300 give Label21 = 200 and
        ' Label27 = 0, and both grand totals are 500.
        If (s2 - s3) < 0 Then
            Label21.Text = 0
            Label27.Text = Math.Abs(s2 - s3)
        ElseIf (s2 - s3) > 0 Then
            Label21.Text = Math.Abs(s2 - s3)
            Label27.Text = 0
        ElseIf (s2 - s3) = 0 Then
            Label27.Text = 0
            Label21.Text = 0
        End If

        Label33.Text = Val(Label8.Text) + Val(Label27.Text)
        Label34.Text = Val(Label9.Text) + Val(Label21.Text)

        Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Same flow as the Label11 handler, but with my_rank 3 and ran3 0. In the ميزانية case it also
    ''' calls delet_record1 on a name derived from bas578, and it calls only DisplayResults3,
    ''' leaving mest at 3.
    ''' </summary>
    Private Sub Label12_Click(sender As System.Object, e As System.EventArgs) Handles Label12.Click
        ran1 = 0
        ran2 = 0
        ran3 = 0
        ran4 = 1
        ran5 = 1
        ran6 = 1
        ran7 = 1
        ran8 = 1
        my_rank = 3
        xx3 = 0
        xx2 = 0
        xx1 = 0

        If ubalancep = 0 Then
            Label30.Enabled = False
        End If
        If uprofp = 0 Then
            Label30.Enabled = False
        End If
        If ubayp = 0 Then
            Label30.Enabled = False
        End If
        Cursor = Cursors.WaitCursor

        delet_record("tfirst")
        delet_record("tcom")
        delet_record("tcom1")
        delet_record("tcom2")
        delet_record("tbalance")
        delet_record("tdebt")
        delet_record("tcredit")

        Dim s2, s1, s3 As Decimal
        Dim ip As Integer
        Dim mm3 As String
        If Label20.Text = "تصنيع" Then
            Process1_Exited(sender, e)
            qcom(4, "tcom")
            mm3 = "select * from tcom"
        ElseIf Label20.Text = "متاجرة" Then
            Process1_Exited(sender, e)
            qcom(3, "tcom")
            mm3 = "select * from tcom"
        ElseIf Label20.Text = "أرباح وخسائر" Then
            Process1_Exited(sender, e)
            qcom(3, "tcom")
            qcom(2, "tcom")
            If xx1 < 0 Then
                insert_record3("tcom", "متاجرة", Math.Abs(xx1), "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "")
            ElseIf xx1 > 0 Then
                insert_record3("tcom", "", "", "", "", "", "", "", "", "", "متاجرة", Math.Abs(xx1), "", "", "", "", "", "", "")

            End If
            mm3 = "select * from tcom"
            Dim data_adapter5 As New SqlDataAdapter(mm3, CSQD)
            data_set5 = New DataSet
            data_adapter5.Fill(data_set5)
            kk1 = data_set5.Tables(0).Rows.Count - 1
            s2 = 0
            s3 = 0
            For i = 0 To kk1
                data_row = data_set5.Tables(0).Rows(i)
                FFW = Val(data_row.Item("cre1"))
                s1 = CDec(FFW)
                fff1 = Val(data_row.Item("deb1"))
                s2 = s2 + s1
                s3 = s3 + fff1
            Next
            s1 = s2 - s3
            If s1 <> 0 Then
                s1 = Format(s1, count)
            Else
                s1 = 0
            End If
            mm3 = "select * from tcom"
        ElseIf Label20.Text = "ميزانية" Then
            ' When bas578 is not empty, it is run through Modify_table three times, each call
            ' taking the previous result, and the final name goes to delet_record1.
            If bas578 <> "" Then
                Dim tn As String
                tn = Modify_table(bas578)
                tn = Modify_table(tn)
                tn = Modify_table(tn)
                delet_record1(tn)
            End If
            Process1_Exited(sender, e)
            qcom(3, "tcom")
            qcom(2, "tcom")
            qcom(1, "tcom")
            If xx2 < 0 Then
                If xx3 = 0 Then
                    insert_record3("tcom", "أرباح وخسائر", Math.Abs(xx2), "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "")
                Else
                    insert_record3("tcom", "أرباح وخسائر", Math.Abs(xx2), "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "")
                    For ip = 0 To lis_coun - 1
                        insert_record3("tcom", "", "", "", "", "", "", "", "", "", ListBox3.Items(ip), Math.Abs(ListBox3.Items(ListBox3.Items.Count / 2 + ip)), "", "", "", "", "", "", "")
                    Next
                End If
            ElseIf xx2 > 0 Then
                If xx3 <> 0 Then
                    For ip = 0 To lis_coun - 1
                        insert_record3("tcom", "", "", "", "", "", "", "", "", "", ListBox3.Items(ip), Math.Abs(ListBox3.Items(ListBox3.Items.Count / 2 + ip)), "", "", "", "", "", "", "")
                    Next
                End If
                insert_record3("tcom", "", "", "", "", "", "", "", "", "", "أرباح وخسائر", Math.Abs(xx2), "", "", "", "", "", "", "")
            ElseIf xx2 = 0 Then
                If xx3 <> 0 Then
                    For ip = 0 To lis_coun - 1
                        insert_record3("tcom", "", "", "", "", "", "", "", "", "", ListBox3.Items(ip), Math.Abs(ListBox3.Items(ListBox3.Items.Count / 2 + ip)), "", "", "", "", "", "", "")
                    Next
                End If
            End If
            If xx4 > 0 Then

                insert_record3("tcom", "", "", "", "", "", "", "", "", "", "حساب تصنيع", Math.Abs(xx4), "", "", "", "", "", "", "")
            End If
            mm3 = "select * from tcom"
        End If
        ' A local adapter is used here, so data_adapter1 keeps whatever the Label11 handler last
        ' assigned.
        Dim data_adapter4 As New SqlDataAdapter(mm3, CSQD)
        data_set1 = New DataSet
        data_adapter4.Fill(data_set1)
        DisplayResults3()
        mest = 3

        kk1 = data_set1.Tables(0).Rows.Count - 1
        If kk1 < 0 Then
            Label8.Text = ""
            Label9.Text = ""
        Else

            s2 = 0
            s3 = 0
            For i = 0 To kk1
                data_row = data_set1.Tables(0).Rows(i)
                If data_row.Item("cre1") = "" Then
                    s1 = 0
                Else
                    s1 = data_row.Item("cre1")
                End If
                If data_row.Item("deb1") = "" Then
                    fff1 = 0
                Else
                    fff1 = data_row.Item("deb1")
                    ' Unlike the Label11 handler, a zero deb1 value is left as read instead of
                    ' reassigned; it adds 0 either way.
                    If fff1 <> 0 Then
                        fff1 = Format(fff1, count)
                    End If
                End If
                s2 = s2 + s1
                s3 = s3 + fff1
                If s2 <> 0 Then
                    s2 = Format(s2, count)
                Else
                    s2 = 0
                End If
                If s3 <> 0 Then
                    s3 = Format(s3, count)
                Else
                    s3 = 0
                End If
            Next
        End If

        Label8.Text = s2
        Label9.Text = s3
        ' The balancing here is the same as in the Label11 handler: the positive difference lands
        ' on the smaller side, so Label33 and Label34 come out equal.
        If (s2 - s3) < 0 Then
            Label21.Text = 0
            Label27.Text = Math.Abs(s2 - s3)
        ElseIf (s2 - s3) > 0 Then
            Label21.Text = Math.Abs(s2 - s3)
            Label27.Text = 0
        ElseIf (s2 - s3) = 0 Then
            Label27.Text = 0
            Label21.Text = 0
        End If

        Label33.Text = Val(Label8.Text) + Val(Label27.Text)
        Label34.Text = Val(Label9.Text) + Val(Label21.Text)

        Cursor = Cursors.Default
    End Sub

End Class
