' Builds accounting statement reports on a Windows form: it reads account and ledger tables from
' SQL Server, totals amounts up to the chosen dates, writes summary rows into work tables and
' shows credit and debit totals. Label5_Click drives each run. It stores the picked dates in the
' shared strtdate and enddate strings, realigns the aend column of treetable through chik_dalil,
' clears the work tables, then branches on the report type shown in Label20. mdraw and mdraw3
' value the remaining stock per material from ledger tables whose names come from three passes of
' Modify_table. Most steps catch their own errors, show them in a message box tagged with a code
' and carry on, so a failed step leaves earlier writes in place.
Imports System.Data
Imports System.Data.SqlClient
Imports System.Windows.Forms.MessageBox
Imports System.Drawing.Printing
Imports Microsoft.Reporting.WinForms

Partial Public Class Form17
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Inserts one row of 33 values into table_name with no column list, so the target table must
    ''' have exactly 33 columns in this order. A fresh connection is placed in the shared oCmd and
    ''' opened around this single statement. Any failure is shown with code A1734 and is not passed
    ''' back to the caller.
    ''' </summary>
    Sub insert_record4(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String, ByVal t5 As String, ByVal t6 As String, ByVal t7 As String, ByVal t8 As String, ByVal t9 As String, ByVal t10 As String, ByVal t11 As String, ByVal t12 As String, ByVal t13 As String, ByVal t14 As String, ByVal t15 As String, ByVal t16 As String, ByVal t17 As String, ByVal t18 As String, ByVal t19 As String, ByVal t20 As String, ByVal t21 As String, ByVal t22 As String, ByVal t23 As String, ByVal t24 As String, ByVal t25 As String, ByVal t26 As String, ByVal t27 As String, ByVal t28 As String, ByVal t29 As String, ByVal t30 As String, ByVal t31 As String, ByVal t32 As String, ByVal t33 As String)
        oCmd = New SqlClient.SqlCommand()
        oCmd.Connection = New SqlClient.SqlConnection(CSUD)
        Dim values() As String = {t1, t2, t3, t4, t5, t6, t7, t8, t9, t10, t11, t12, t13, t14, t15, t16, t17, t18, t19, t20, t21, t22, t23, t24, t25, t26, t27, t28, t29, t30, t31, t32, t33}
        Dim sqlinsert As String = "insert into " & table_name & " values ( @t1,@t2,@t3,@t4,@t5,@t6,@t7,@t8,@t9,@t10,@t11,@t12,@t13,@t14,@t15,@t16,@t17,@t18,@t19,@t20,@t21,@t22,@t23,@t24,@t25,@t26,@t27,@t28,@t29,@t30,@t31,@t32,@t33)"
        Dim mycomand As New SqlClient.SqlCommand(sqlinsert, oCmd.Connection)
        For k As Integer = 0 To values.Length - 1
            ' Names are built as "@t" & (k + 1), so index 0 binds @t1 and index 32 binds @t33,
            ' matching the placeholders in sqlinsert. A Nothing argument is sent as an empty
            ' string.
            mycomand.Parameters.AddWithValue("@t" & (k + 1), If(values(k), ""))
        Next
        Try
            oCmd.Connection.Open()
            mycomand.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1734")
        Finally
            ' Close sits in Finally, so the connection is released whether the insert succeeded or
            ' failed.
            oCmd.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Works exactly like insert_record4 except for message code A1735; mdraw writes its stock rows
    ''' through it. Callers that pass numbers rely on implicit conversion to String.
    ''' </summary>
    Sub insert_record5(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String, ByVal t5 As String, ByVal t6 As String, ByVal t7 As String, ByVal t8 As String, ByVal t9 As String, ByVal t10 As String, ByVal t11 As String, ByVal t12 As String, ByVal t13 As String, ByVal t14 As String, ByVal t15 As String, ByVal t16 As String, ByVal t17 As String, ByVal t18 As String, ByVal t19 As String, ByVal t20 As String, ByVal t21 As String, ByVal t22 As String, ByVal t23 As String, ByVal t24 As String, ByVal t25 As String, ByVal t26 As String, ByVal t27 As String, ByVal t28 As String, ByVal t29 As String, ByVal t30 As String, ByVal t31 As String, ByVal t32 As String, ByVal t33 As String)
        oCmd = New SqlClient.SqlCommand()
        oCmd.Connection = New SqlClient.SqlConnection(CSUD)
        Dim values() As String = {t1, t2, t3, t4, t5, t6, t7, t8, t9, t10, t11, t12, t13, t14, t15, t16, t17, t18, t19, t20, t21, t22, t23, t24, t25, t26, t27, t28, t29, t30, t31, t32, t33}
        Dim sqlinsert As String = "insert into " & table_name & " values ( @t1,@t2,@t3,@t4,@t5,@t6,@t7,@t8,@t9,@t10,@t11,@t12,@t13,@t14,@t15,@t16,@t17,@t18,@t19,@t20,@t21,@t22,@t23,@t24,@t25,@t26,@t27,@t28,@t29,@t30,@t31,@t32,@t33)"
        Dim mycomand As New SqlClient.SqlCommand(sqlinsert, oCmd.Connection)
        For k As Integer = 0 To values.Length - 1
            mycomand.Parameters.AddWithValue("@t" & (k + 1), If(values(k), ""))
        Next
        Try
            oCmd.Connection.Open()
            mycomand.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1735")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Values the remaining stock of one material as of enddate and, when some is left, appends a
    ''' row for it to the table derived from la_me.
    ''' </summary>
    Sub mdraw(ByVal mat As String, ByVal la_me As String)
        Try
            ' update_mat runs before the ledger is read, so the sums below see whatever it has
            ' changed.
            update_mat(mat)

            Dim admwork31 As String = Modify_table(mat)
            admwork31 = Modify_table(admwork31)
            admwork31 = Modify_table(admwork31)
            ' Takes rows up to and including enddate. The ordering makes the last row the latest
            ' entry. enddate is the yyyy/MM/dd string set in Label5_Click, so this must run after
            ' that assignment.
            Dim strSQL As String = "select * from " & admwork31 & " WHERE bdate <= @enddate order by bdate,orderz,bkind,serial"
            data_adapter = New SqlDataAdapter(strSQL, CSUD)
            data_adapter.SelectCommand.Parameters.AddWithValue("@enddate", If(enddate, ""))
            data_set = New DataSet()
            data_adapter.Fill(data_set)
            data_table = data_set.Tables(0)
            Dim kk As Integer = data_set.Tables(0).Rows.Count - 1
            If kk >= 0 Then
                Dim aav As Decimal
                Dim hent As Decimal
                Dim quant As Decimal
                For i As Integer = 0 To kk
                    data_row = data_set.Tables(0).Rows(i)
                    Dim x111 As Integer = data_row("serial")
                    aav += Val(data_row("a_in"))
                    hent += Val(data_row("a_out"))
                Next
                ' Net quantity is total in minus total out. For example, a_in totals of 10 and
                ' a_out totals of 4 give quant 6.
                quant = aav - hent
                If quant > 0 Then
                    ' The unit price comes from the latest row only. With quant 6 and mmed 2.5, pr
                    ' is 15.
                    data_row = data_set.Tables(0).Rows(kk)
                    Dim pr As Decimal = quant * Val(data_row("mmed"))
                    ' The value is formatted with the pattern held in countn and converted back to
                    ' Decimal, so it is rounded to that pattern.
                    pr = pr.ToString(countn)

                    ' Caches the converted table name: la_me_i holds the last la_me and la_me_i1
                    ' its converted name. A repeated non-empty la_me skips the three Modify_table
                    ' passes, while an empty la_me is converted every time.
                    If la_me = "" Or la_me <> la_me_i Then
                        d12 = Modify_table(la_me)
                        d12 = Modify_table(d12)
                        d12 = Modify_table(d12)
                        la_me_i = la_me
                        la_me_i1 = d12
                    End If
                    ' Positional values: pr goes in the second column, the material name in the
                    ' third and fourth, enddate in the fifth and orderz in the tenth. The
                    ' remaining columns get 0 or an empty string.
                    insert_record5(la_me_i1, 0, pr, data_row("material"), data_row("material"), enddate, 0, "", "", 0, orderz, 0, 0, 0, "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "")
                End If
            End If

        Catch MyError As Exception
            MsgBox(MyError.Message, MsgBoxStyle.Exclamation, "DorroRio - A1839")
        End Try
    End Sub

    ''' <summary>
    ''' Computes the opening stock across materials before strtdate. It sums quantities into
    ''' quantity_i153 and values into price_i153 for later use.
    ''' </summary>
    Sub mdraw3()
        Try
            ' Resetting here means each call reports only its own totals.
            quantity_i153 = 0
            price_i153 = 0


            ' Only treetable1 rows with mchek 1 or 6 are valued, in mfraction order.
            strSQL19 = "select * from treetable1 where mchek = 1 or mchek = 6 order by mfraction"
            data_adapter19 = New SqlDataAdapter(strSQL19, CSUD)
            data_set19 = New DataSet()
            data_adapter19.Fill(data_set19)
            kk19 = data_set19.Tables(0).Rows.Count - 1
            For i As Integer = 0 To kk19
                data_row19 = data_set19.Tables(0).Rows(i)
                Dim admwork31 As String = Modify_table(CStr(data_row19("mcom")))
                admwork31 = Modify_table(admwork31)
                admwork31 = Modify_table(admwork31)

                ' Fetches the single latest entry before strtdate. It is used to test whether the
                ' material has any earlier history and to read its mmed price.
                strSQL6 = "select top 1 * from " & admwork31 & " where bdate < @strtdate order by bdate DESC, orderz DESC, bkind DESC, serial DESC"
                data_adapter6 = New SqlDataAdapter(strSQL6, CSUD)
                data_adapter6.SelectCommand.Parameters.AddWithValue("@strtdate", If(strtdate, ""))
                data_set6 = New DataSet()
                data_adapter6.Fill(data_set6)
                kk6 = data_set6.Tables(0).Rows.Count - 1
                If kk6 >= 0 Then

                    Dim a_in11 As Decimal
                    Dim a_out11 As Decimal
                    Dim alast_bakit1 As Decimal
                    alast_bakit1 = 0

                    Using AsgConnection As New SqlClient.SqlConnection(CSUD)
                        Dim AsgCmd As New SqlClient.SqlCommand
                        Try
                            AsgCmd.Connection = AsgConnection
                            AsgCmd.CommandText = "Select SUM(a_in)FROM " & admwork31 & " WHERE bdate < @strtdate  "
                            AsgCmd.Parameters.AddWithValue("@strtdate", If(strtdate, ""))
                            AsgConnection.Open()
                            ' If this query fails, alast_bakit1 stays 0, so a_in11 becomes 0 and
                            ' the material is still processed.
                            alast_bakit1 = CDec(AsgCmd.ExecuteScalar)
                        Catch MyError As Exception
                            MsgBox(MyError.Message, MsgBoxStyle.Exclamation, "DorroRio - A4449")
                        Finally
                            AsgConnection.Close()
                        End Try

                    End Using

                    ' The round trip through FormatCurrency rounds to two decimals, for example
                    ' 12.3456 becomes 12.35.
                    a_in11 = CDec(FormatCurrency(alast_bakit1, 2))

                    ' Resetting here keeps the a_out total from starting from the a_in total.
                    alast_bakit1 = 0
                    Using AsgConnection As New SqlClient.SqlConnection(CSUD)
                        Dim AsgCmd As New SqlClient.SqlCommand
                        Try
                            AsgCmd.Connection = AsgConnection
                            AsgCmd.CommandText = "Select SUM(a_out)FROM " & admwork31 & " WHERE bdate < @strtdate  "
                            AsgCmd.Parameters.AddWithValue("@strtdate", If(strtdate, ""))
                            AsgConnection.Open()
                            alast_bakit1 = CDec(AsgCmd.ExecuteScalar)
                        Catch MyError As Exception
                            MsgBox(MyError.Message, MsgBoxStyle.Exclamation, "DorroRio - A4449")
                            ' Continue For inside this Catch skips the rest of this material, so
                            ' nothing is added for it. Finally and Using still close the
                            ' connection.
                            Continue For
                        Finally
                            AsgConnection.Close()
                        End Try

                    End Using
                    a_out11 = CDec(FormatCurrency(alast_bakit1, 2))

                    ' Only a positive balance is added, so materials with zero or negative stock
                    ' contribute nothing.
                    Dim quant As Decimal = a_in11 - a_out11

                    If quant > 0 Then
                        ' With top 1, kk6 is 0 here, so this is the single latest row before
                        ' strtdate.
                        data_row7 = data_set6.Tables(0).Rows(kk6)
                        Dim pr As Decimal = quant * Val(data_row7("mmed"))
                        pr = pr.ToString(countn)
                        quantity_i153 = quantity_i153 + quant
                        price_i153 = price_i153 + pr
                    End If
                End If

            Next
        Catch MyError As Exception
            MsgBox(MyError.Message, MsgBoxStyle.Exclamation, "DorroRio - A5615")
        End Try
    End Sub

    ''' <summary>
    ''' Sums the credit column over every row of the table derived from las. It adds that total to
    ''' ListBox3 and to the running xx3.
    ''' </summary>
    Private Sub get_lis(ByVal las As String)
        Dim admwork31 As String = Modify_table(las)
        admwork31 = Modify_table(admwork31)
        admwork31 = Modify_table(admwork31)

        Dim dstemp As New DataSet()
        Dim i23 As Integer

        Dim strSQL15 As String = "select * from " & admwork31
        data_adapter = New SqlDataAdapter(strSQL15, CSUD)
        dstemp = New DataSet()
        data_adapter.Fill(dstemp)
        data_table = dstemp.Tables(0)

        Dim data_row1 As DataRow
        Dim ds2 As Decimal = 0
        Dim ss2 As Decimal = 0
        ' There is no Try in this method, so a credit value that cannot be added raises the error
        ' to the caller.
        For i23 = 0 To dstemp.Tables(0).Rows.Count - 1
            data_row1 = dstemp.Tables(0).Rows(i23)
            ds2 += data_row1("credit")
        Next
        ss2 = ds2
        ListBox3.Items.Add(ss2)
        xx3 = xx3 + ss2
    End Sub

    ''' <summary>
    ''' Shows the compact parameter panel at a fixed size. Label5_Click later hides it and maximizes
    ''' the form around the grid.
    ''' </summary>
    Private Sub Form17_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            GroupBox1.Top = 0
            GroupBox1.Left = 2
            Me.Height = 306
            Me.Width = 241
            oCmd = New SqlClient.SqlCommand()
            oCmd.Connection = New SqlClient.SqlConnection(CSUD)
            ' Seeds the two date pickers from the shared ffdate and new_date values. Label5_Click
            ' reads the pickers back as the report range.
            DateTimePicker1.Value = ffdate
            DateTimePicker2.Value = new_date

            RadioButton1.Checked = True
        Catch MyError As Exception
            MsgBox(MyError.Message, MsgBoxStyle.Exclamation, "DorroRio - A1623")
        End Try
    End Sub

    Private Sub Label4_Click(sender As Object, e As EventArgs) Handles Label4.Click
        ' Closes the form.
        Me.Close()
    End Sub

    ''' <summary>
    ''' Copies each top-level account's aend value down to all accounts beneath it in treetable.
    ''' </summary>
    Sub chik_dalil()
        Try
            ' With fraction empty, the first query selects rows whose aprim is an empty string,
            ' taken here as the top level.
            Dim fraction = ""
            Dim aend3 As String
            Dim d6 As String
            Dim d7max As String

            strSQL6 = "select * from treetable where aprim = @aprim order by fraction "
            data_adapter6 = New SqlDataAdapter(strSQL6, CSUD)
            data_adapter6.SelectCommand.Parameters.AddWithValue("@aprim", fraction)
            data_set6 = New DataSet
            data_adapter6.Fill(data_set6)

            kk6 = data_set6.Tables(0).Rows.Count - 1


            For i6 = 0 To kk6
                data_row6 = data_set6.Tables(0).Rows(i6)
                Dim aname As String = CStr(data_row6("aname"))
                d6 = CStr(data_row6("fraction"))
                aend3 = CStr(data_row6("aend"))

                ' A prefix match on fraction finds descendants. For example, a parent with
                ' fraction "2" matches "21" and "211", while flength <> 1 excludes top-level rows.
                strSQL7 = "select * from treetable where fraction like @fraction and flength <> 1 order by fraction "

                data_adapter7 = New SqlDataAdapter(strSQL7, CSUD)
                data_adapter7.SelectCommand.Parameters.AddWithValue("@fraction", d6 & "%")
                data_set7 = New DataSet
                data_adapter7.Fill(data_set7)
                kk7 = data_set7.Tables(0).Rows.Count - 1
                If kk7 >= 0 Then
                    For i7 = 0 To kk7
                        data_row7 = data_set7.Tables(0).Rows(i7)
                        Dim serial = CStr(data_row7("serial"))
                        Dim aname7 = CStr(data_row7("aname"))
                        d7max = CStr(data_row7("aend"))
                        ' Only rows whose aend differs are written, so unchanged accounts cause no
                        ' update.
                        If aend3 <> d7max Then
                            update_record4("treetable", aend3, serial)
                        End If
                    Next
                End If
            Next
        Catch MyError As Exception
            MsgBox(MyError.Message, MsgBoxStyle.Exclamation, "DorroRio - A1623")
        End Try
    End Sub
    ''' <summary>
    ''' Sets aend on the treetable row whose serial equals t2. Nothing is written if no row matches,
    ''' and errors show as A1625.
    ''' </summary>
    Sub update_record4(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String)

        oCmd = New SqlClient.SqlCommand()
        oCmd.Connection = New SqlClient.SqlConnection(CSUD)
        Try
            oCmd.Connection.Open()
            Dim sqlinsert As String = "update " & table_name & " set aend = @aend where serial = @serial"
            Dim mycomand As New SqlClient.SqlCommand(sqlinsert, oCmd.Connection)
            mycomand.Parameters.AddWithValue("@aend", If(t1, ""))
            mycomand.Parameters.AddWithValue("@serial", If(t2, ""))
            mycomand.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1625")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Runs the report for the chosen dates and report type, then fills the grid and the total
    ''' labels.
    ''' </summary>
    Private Sub Label5_Click(sender As Object, e As EventArgs) Handles Label5.Click
        Dim data_row As DataRow
        Dim strSQL5 As String
        Try
            Me.Cursor = Cursors.WaitCursor
            ' Dates are kept as yyyy/MM/dd strings in shared fields, which the queries in mdraw
            ' and mdraw3 read as parameters.
            strtdate = Format(DateTimePicker1.Value, "yyyy/MM/dd")
            enddate = Format(DateTimePicker2.Value, "yyyy/MM/dd")

            If RadioButton2.Checked = True Then
                tad()
            End If
            ' The aend realignment runs before any work table is built, so the reports see the
            ' propagated values.
            chik_dalil()
            Label24.Text = strtdate
            Label22.Text = enddate

            Label7.Visible = True
            Label8.Visible = True
            Label9.Visible = True
            Label10.Visible = True

            Label21.Visible = True
            Label26.Visible = True
            Label27.Visible = True

            Label33.Visible = True
            Label34.Visible = True

            ' Resets the shared counters and the xx accumulators so totals from a previous run do
            ' not carry over.
            ran1 = 0
            ran2 = 0
            ran3 = 0
            ran4 = 0
            ran5 = 1
            ran6 = 1
            ran7 = 1
            ran8 = 1
            my_rank = 2
            xx3 = 0
            xx2 = 0
            xx1 = 0

            ' Label30 is disabled if any one of the three flags is 0, and nothing here enables it
            ' again.
            If ubalancep = 0 Then

                Label30.Enabled = False
            End If
            If uprofp = 0 Then

                Label30.Enabled = False
            End If
            If ubayp = 0 Then

                Label30.Enabled = False
            End If
            ' The work tables are emptied on every run, including runs that stop at the check
            ' below.
            delet_record("tfirst")
            delet_record("tcom")
            delet_record("tcom1")
            delet_record("tcom2")
            delet_record("tbalance")
            delet_record("tdebt")
            delet_record("tcredit")

            ' Asks the user to set the opening-stock account in the file options of the control
            ' panel. The run stops before any report is built.
            If bas584 = "" Then

                MsgBox("الرجاء تحديد حساب بضاعة أول المدة من خيارات الملف في لوحة التحكم", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
                Exit Sub
            End If


            strSQL19 = "select * from treetable where acom = @acom "
            data_adapter19 = New SqlDataAdapter(strSQL19, CSUD)
            data_adapter19.SelectCommand.Parameters.AddWithValue("@acom", bas584)
            data_set19 = New DataSet()
            data_adapter19.Fill(data_set19)

            kk19 = data_set19.Tables(0).Rows.Count - 1
            If kk19 >= 0 Then
                ' When several rows match, the last row's aprim is kept in A_first1.
                data_row19 = data_set19.Tables(0).Rows(kk19)
                Dim fraction1 As String = data_row19("aprim")
                A_first1 = fraction1
            End If


            ' Manufacturing and trading reports differ only in the first qcom argument (4 or 3)
            ' and read tcom afterwards.
            If Label20.Text = "تصنيع" Then
                Process1_Exited(sender, e)
                qcom(4, "tcom")
                strSQL5 = "select * from tcom"
            ElseIf Label20.Text = "متاجرة" Then
                Process1_Exited(sender, e)
                qcom(3, "tcom")
                strSQL5 = "select * from tcom"
            ElseIf Label20.Text = "أرباح وخسائر" Then
                Dim sd1 As Decimal

                Process1_Exited(sender, e)
                qcom(3, "tcom")
                qcom(2, "tcom")

                ' Turns the trading result in xx1 into a tcom line. A negative result goes to the
                ' first value column, a positive one to the eleventh, and both store the absolute
                ' amount.
                If xx1 < 0 Then
                    insert_record3("tcom", "متاجرة", Math.Abs(xx1), "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "")
                ElseIf xx1 > 0 Then
                    insert_record3("tcom", "", "", "", "", "", "", "", "", "", "متاجرة", Math.Abs(xx1), "", "", "", "", "", "", "")
                End If
                strSQL5 = "select * from tcom"

                Dim data_adapter5 As SqlDataAdapter
                ' This read uses the CSQD connection string, not CSUD.
                data_adapter5 = New SqlDataAdapter(strSQL5, CSQD)
                data_set5 = New DataSet()
                data_adapter5.Fill(data_set5)

                kk1 = data_set5.Tables(0).Rows.Count - 1
                ccre1 = 0
                ddeb1 = 0

                For i = 0 To kk1
                    data_row = data_set5.Tables(0).Rows(i)
                    FFW = Val(data_row("cre1"))
                    fff = CDec(FFW)
                    fff1 = Val(data_row("deb1"))
                    ccre1 = ccre1 + fff
                    ddeb1 = ddeb1 + fff1
                Next
                sd1 = ccre1 - ddeb1
                If sd1 <> 0 Then
                    sd1 = Format(sd1, count)
                Else
                    sd1 = 0
                End If
                strSQL5 = "select * from tcom"
            ElseIf Label20.Text = "ميزانية" Then
                Label12_Click(sender, e)
                GroupBox1.Visible = False
                DataGrid1.Visible = True
                Me.FormBorderStyle = FormBorderStyle.Sizable
                Me.MaximizeBox = True
                Me.WindowState = FormWindowState.Maximized
                Exit Sub
            End If
            ' Switches the form from the parameter panel to a maximized, resizable grid view.
            GroupBox1.Visible = False
            DataGrid1.Visible = True
            Me.FormBorderStyle = FormBorderStyle.Sizable
            Me.MaximizeBox = True
            Me.WindowState = FormWindowState.Maximized

            data_adapter1 = New SqlDataAdapter(strSQL5, CSQD)
            data_set1 = New DataSet
            data_adapter1.Fill(data_set1)

            ' The grid is filled by DisplayResults3, then mest is set to 3.
            DisplayResults3()
            mest = 3

            kk1 = data_set1.Tables(0).Rows.Count - 1
            If kk1 >= 0 Then

                ccre1 = 0
                ddeb1 = 0

                For i = 0 To kk1
                    data_row = data_set1.Tables(0).Rows(i)
                    ' Empty cre1 and deb1 cells count as zero.
                    If data_row("cre1") = "" Then
                        fff = 0
                    Else
                        FFW = data_row("cre1")
                        fff = CDec(FFW)
                    End If
                    If data_row("deb1") = "" Then
                        fff1 = 0
                    Else
                        fff1 = data_row("deb1")
                    End If
                    ccre1 = ccre1 + fff
                    ddeb1 = ddeb1 + fff1
                Next

                If ccre1 <> 0 Then
                    ' Rounds through the pattern held in count. A zero total is kept as plain 0.
                    ccre1 = Format(ccre1, count)
                Else
                    ccre1 = 0
                End If

                If ddeb1 <> 0 Then
                    ddeb1 = Format(ddeb1, count)
                Else
                    ddeb1 = 0
                End If
            Else
                ccre1 = 0
                ddeb1 = 0
                Label8.Text = ""
                Label9.Text = ""
            End If

            Label8.Text = ccre1
            Label9.Text = ddeb1

            ' Puts the gap on the smaller side. For example, credit 500 and debit 800 give Label27
            ' 300 and Label21 0.
            If ccre1 - ddeb1 < 0 Then

                Label27.Text = Math.Abs(ccre1 - ddeb1)
                Label21.Text = 0
            ElseIf ccre1 - ddeb1 > 0 Then
                Label27.Text = 0
                Label21.Text = Math.Abs(ccre1 - ddeb1)
            ElseIf ccre1 - ddeb1 = 0 Then
                Label27.Text = 0
                Label21.Text = 0
            End If

            ' Both grand totals equal the larger side. In the example, Label33 is 500 + 300 = 800
            ' and Label34 is 800 + 0 = 800.
            Label33.Text = Val(Label8.Text) + Val(Label27.Text)
            Label34.Text = Val(Label9.Text) + Val(Label21.Text)
        Catch MyError As Exception
            MsgBox(MyError.Message, MsgBoxStyle.Exclamation, "DorroRio - A1837")
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub
    Sub tad()
        Try

        Catch MyError As Exception
            MsgBox(MyError.Message, MsgBoxStyle.Exclamation, "DorroRio - A1741")
        End Try

    End Sub

End Class
