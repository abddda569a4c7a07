' Keeps a form for entering, browsing, saving, deleting and printing cheque records held in table
' libraa06, each identified by the number in column taa01. ToolStripButton1_Click prepares a blank
' record with the next number and sets the mode boi to "n", while lod_card fills the controls from
' a stored row and sets boi to "o". The save button then either inserts through saave or replaces
' the row through updatee, which wraps delet_record1 and insert_record001 in one transaction
' shared through sqlTrans. The navigation buttons and the number box all end in lod_card, and bba
' carries the shown number to save, delete and print. Printing reads the stored row again and
' places each value on the page by a layout row from libraw01, chosen by the field temp1, which
' both page handlers set back to "d" when they finish.
Imports System.Data.SqlClient
Imports System.Drawing.Printing
Public Class Form183
    ''' <summary>
    ''' Passed as the colour table to the renderers of both tool strips when the form loads.
    ''' </summary>
    Dim mnuColoring As New MenuColoring
    ''' <summary>
    ''' Each numbered group of adapter, data set, row, SQL text and count serves one kind of query:
    ''' 1 and 2 the new-record and save lookups, 3 lod_card, 4 navigation and the printed record, 5
    ''' the print layout. Each query builds a new DataSet, so nothing from an earlier fill is read.
    ''' </summary>
    Dim data_adapter5, data_adapter4, data_adapter3, data_adapter2, data_adapter1 As SqlDataAdapter
    Dim data_set5, data_set4, data_set3, data_set2, _
data_set1 As New DataSet
    Dim data_row5, data_row4, data_row3, data_row2, data_row1 As DataRow
    Dim strSQL5, strSQL4, strSQL3, strSQL2, strSQL1 As String
    ''' <summary>
    ''' Each kk value is the index of the last fetched row, so -1 means the query returned nothing;
    ''' the loops and row picks test this before indexing.
    ''' </summary>
    Dim kk5, kk4, kk3, kk2, kk1 As Integer
    ''' <summary>
    ''' taab is the next free number worked out by ToolStripButton1_Click. bba is the number of the
    ''' record on screen, read by save in edit mode, by delete and by PrintDocument3_PrintPage.
    ''' </summary>
    Dim taab, bba As Integer
    ''' <summary>
    ''' Save mode: "n" after ToolStripButton1_Click makes save insert through saave, and "o" after
    ''' lod_card makes it replace row bba through updatee. Any other value makes save do nothing.
    ''' </summary>
    Dim boi As String

    ''' <summary>
    ''' Date text in yyyy/MM/dd form, set by the save button just before saave or updatee, both of
    ''' which store it as the second value.
    ''' </summary>
    Dim dtt1 As String
    ''' <summary>
    ''' Copies of the three check boxes as 0 or 1, kept by their CheckedChanged handlers and stored
    ''' as the 14th to 16th values, which lod_card reads back from taa14 to taa16.
    ''' </summary>
    Dim chh1, chh2, chh3 As Integer
    ''' <summary>
    ''' Name of the print layout picked from the split button list; "d" or Nothing selects the
    ''' libraw01 row whose taa03 is 'd'.
    ''' </summary>
    Dim temp1 As String
    ''' <summary>
    ''' Page offsets added to every printed position: pll_183 comes from layout column taa108 and
    ''' shifts text down, and pl2_183 is set to "82" by the page handlers and shifts text right.
    ''' </summary>
    Dim pll_183, pl2_183 As String
    ''' <summary>
    ''' While set, insert_record001 and delet_record1 run on this transaction's connection.
    ''' </summary>
    Dim sqlTrans As SqlTransaction

    ''' <summary>
    ''' Closes the form; changes not yet saved are dropped.
    ''' </summary>
    Private Sub ToolStripButton11_Click(sender As Object, _
e As EventArgs) Handles ToolStripButton11.Click
        Me.Close()
    End Sub


    ''' <summary>
    ''' Clears the form for a new cheque. It takes the highest stored number plus one, refills the
    ''' pick lists from stored values, resets every field and sets boi to "n" so the next save
    ''' inserts. It is also called after saave, by Form183_Load, and by the first and last buttons
    ''' when the table is empty.
    ''' </summary>
    Private Sub ToolStripButton1_Click(sender As Object, e As EventArgs) Handles ToolStripButton1.Click

        Try
            ' Shows the user that saave and updatee store with the record, since both read this
            ' label back.
            ToolStripLabel4.Text = user_name
            strSQL1 = "select * from libraa06 order by taa01 "

            data_adapter1 = New SqlDataAdapter(strSQL1, CSUD)
            data_set1 = New DataSet
            data_adapter1.Fill(data_set1)
            kk1 = data_set1.Tables(0).Rows.Count - 1

            If kk1 >= 0 Then
                data_row1 = data_set1.Tables(0).Rows(kk1)
                ' Val reads the number of the last row in taa01 order, so a last number of 41
                ' gives 42; an empty table starts at 1.
                taab = Val(data_row1.Item("taa01"))
                taab = taab + 1
            Else
                taab = 1

            End If
            ToolStripTextBox1.Text = taab
            ' bba takes the shown number through implicit conversion, so it stays equal to the
            ' text box.
            bba = ToolStripTextBox1.Text

            boi = "n"
            ToolStripLabel5.Visible = False
            DateTimePicker1.Value = Now
            TextBox1.Text = ""
            ComboBox4.Items.Clear()

            ' These locals hide the field temp1, so filling the lists does not change the chosen
            ' print layout.
            Dim t11, temp1 As String

            ' Sorting by the column puts equal values next to each other. Comparing each row with
            ' the previous one therefore adds every distinct value once: A, A, B gives A, B. The
            ' same pattern fills ComboBox1, ComboBox2, ComboBox5 and ComboBox3 below.
            strSQL2 = "select * from libraa06 order by taa05"

            data_adapter2 = New SqlDataAdapter(strSQL2, CSUD)
            data_set2 = New DataSet
            data_adapter2.Fill(data_set2)
            kk2 = data_set2.Tables(0).Rows.Count - 1

            For i As Integer = 0 To kk2
                data_row2 = data_set2.Tables(0).Rows(i)
                If i = 0 Then

                    ' A fixed entry goes in front of the stored values, in this list only, and
                    ' becomes its default choice below.
                    ComboBox4.Items.Add("لا يصرف إلا للمستفيد الأول")
                    t11 = data_row2.Item("taa05")
                    ComboBox4.Items.Add(t11)
                    temp1 = t11
                Else
                    t11 = data_row2.Item("taa05")
                    If t11 <> temp1 Then
                        ComboBox4.Items.Add(t11)
                        temp1 = t11
                    End If
                End If
            Next
            If ComboBox4.Items.Count > 0 Then
                ComboBox4.Text = ComboBox4.Items(0).ToString
            End If

            ComboBox1.Items.Clear()
            Dim k11 As String

            strSQL2 = "select * from libraa06 order by taa06"

            data_adapter2 = New SqlDataAdapter(strSQL2, CSUD)
            data_set2 = New DataSet
            data_adapter2.Fill(data_set2)
            kk2 = data_set2.Tables(0).Rows.Count - 1

            For i As Integer = 0 To kk2
                data_row2 = data_set2.Tables(0).Rows(i)
                If i = 0 Then
                    k11 = data_row2.Item("taa06")
                    ComboBox1.Items.Add(k11)
                    temp1 = k11
                Else
                    k11 = data_row2.Item("taa06")
                    If k11 <> temp1 Then
                        ComboBox1.Items.Add(k11)
                        temp1 = k11
                    End If
                End If
            Next
            ' ComboBox1 defaults to its first stored value, or stays empty when the table has no
            ' rows.
            If ComboBox1.Items.Count < 1 Then
                ComboBox1.Text = ""
            Else
                ComboBox1.Text = ComboBox1.Items(0).ToString
            End If


            ComboBox2.Items.Clear()
            Dim u11 As String

            strSQL2 = "select * from libraa06 order by taa07"

            data_adapter2 = New SqlDataAdapter(strSQL2, CSUD)
            data_set2 = New DataSet
            data_adapter2.Fill(data_set2)
            kk2 = data_set2.Tables(0).Rows.Count - 1

            For i As Integer = 0 To kk2
                data_row2 = data_set2.Tables(0).Rows(i)
                If i = 0 Then
                    u11 = data_row2.Item("taa07")
                    ComboBox2.Items.Add(u11)
                    temp1 = u11
                Else
                    u11 = data_row2.Item("taa07")
                    If u11 <> temp1 Then
                        ComboBox2.Items.Add(u11)
                        temp1 = u11
                    End If
                End If
            Next


            ' ComboBox2 keeps its list but starts blank; ComboBox5 and ComboBox3 below do the
            ' same.
            ComboBox2.Text = ""

            ComboBox5.Items.Clear()
            Dim y11 As String

            strSQL2 = "select * from libraa06 order by taa17"

            data_adapter2 = New SqlDataAdapter(strSQL2, CSUD)
            data_set2 = New DataSet
            data_adapter2.Fill(data_set2)
            kk2 = data_set2.Tables(0).Rows.Count - 1

            For i As Integer = 0 To kk2
                data_row2 = data_set2.Tables(0).Rows(i)
                If i = 0 Then
                    y11 = data_row2.Item("taa17")
                    ComboBox5.Items.Add(y11)
                    temp1 = y11
                Else
                    y11 = data_row2.Item("taa17")
                    If y11 <> temp1 Then
                        ComboBox5.Items.Add(y11)
                        temp1 = y11
                    End If
                End If
            Next

            ComboBox5.Text = ""

            ComboBox3.Items.Clear()
            Dim p11 As String

            strSQL2 = "select * from libraa06 order by taa10"

            data_adapter2 = New SqlDataAdapter(strSQL2, CSUD)
            data_set2 = New DataSet
            data_adapter2.Fill(data_set2)
            kk2 = data_set2.Tables(0).Rows.Count - 1

            For i As Integer = 0 To kk2
                data_row2 = data_set2.Tables(0).Rows(i)
                If i = 0 Then
                    p11 = data_row2.Item("taa10")
                    ComboBox3.Items.Add(p11)
                    temp1 = p11
                Else
                    p11 = data_row2.Item("taa10")
                    If p11 <> temp1 Then
                        ComboBox3.Items.Add(p11)
                        temp1 = p11
                    End If
                End If
            Next


            ComboBox3.Text = ""

            ' Setting the amount to "0" raises TextBox2_TextChanged, which clears Label6 because
            ' the value is zero.
            TextBox2.Text = "0"
            Label6.Text = ""
            ComboBox3.Text = ""
            TextBox3.Text = ""
            TextBox4.Text = ""
            TextBox5.Text = ""
            CheckBox1.Checked = False
            ' Setting Checked raises CheckedChanged only when the state changes. The chh values
            ' are therefore also set directly, so they are 0 even when a box was already clear.
            chh1 = 0
            CheckBox2.Checked = False
            chh2 = 0
            CheckBox3.Checked = False
            chh3 = 0

            Label5.Text = bas42

            TextBox1.Select()

        Catch ex As Exception
            MsgBox(ex.Message, vbExclamation, "DorroRio - A4205")
        End Try
    End Sub

    ''' <summary>
    ''' Sets the tool strip colours and shows comp_name, fills the print layout list, then opens
    ''' either on a blank new cheque or on the record number held in mhm185i.
    ''' </summary>
    Private Sub Form183_Load(sender As Object, _
e As EventArgs) Handles MyBase.Load

        Try
            ToolStrip1.Renderer = New ToolStripProfessionalRenderer(mnuColoring)
            ToolStrip2.Renderer = New ToolStripProfessionalRenderer(mnuColoring)
            ToolStripLabel1.Text = comp_name
            Dim tt1, temp1 As String
            ' The layout list has its own error handler, so a failure there still lets the form go
            ' on to open a record.
            Try
                ' Rows are sorted by taa01, not by the name in taa02, so only names on consecutive
                ' rows collapse into one entry; a name that appears again later is listed again.
                strSQL1 = "select * from libraw01 order by taa01"

                data_adapter1 = New SqlDataAdapter(strSQL1, CSUD)
                data_set1 = New DataSet
                data_adapter1.Fill(data_set1)
                kk1 = data_set1.Tables(0).Rows.Count - 1

                For i As Integer = 0 To kk1
                    data_row1 = data_set1.Tables(0).Rows(i)

                    If i = 0 Then
                        tt1 = data_row1.Item("taa02")
                        ToolStripSplitButton3.DropDownItems.Add(tt1)
                        temp1 = tt1
                    Else
                        tt1 = data_row1.Item("taa02")
                        If tt1 <> temp1 Then
                            ToolStripSplitButton3.DropDownItems.Add(tt1)
                            temp1 = tt1
                        End If
                    End If

                Next
            Catch ex As Exception
                MsgBox(ex.Message, vbExclamation, "DorroRio - A4359")
            End Try
            ' A nonzero mhm185i opens that record through lod_card and is then set back to 0, so a
            ' later opening of the form starts on a new cheque.
            If mhm185i = 0 Then
                ToolStripButton1_Click(sender, e)
            Else

                lod_card(mhm185i)
                mhm185i = 0
            End If
        Catch ex As Exception
            MsgBox(ex.Message, vbExclamation, "DorroRio - A4206")
        End Try
    End Sub



    ''' <summary>
    ''' Save. After confirmation, mode "n" inserts and then clears the form for the next cheque,
    ''' while mode "o" replaces the shown record and stays on it.
    ''' </summary>
    Private Sub ToolStripButton2_Click(sender As Object, _
e As EventArgs) Handles ToolStripButton2.Click
        Try

            If MessageBox.Show("هل تريد حفظ المعلومات بالتأكيد", "تنبيه", MessageBoxButtons.OKCancel, MessageBoxIcon.Information, _
 MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign) <> Windows.Forms.DialogResult.OK Then Exit Sub
            ' Formatted once here because both saave and updatee store dtt1.
            dtt1 = Format(DateTimePicker1.Value, "yyyy/MM/dd")


            If boi = "n" Then

                saave()
                ' saave handles its own errors, so the form is cleared for a new cheque even when
                ' the insert failed.
                ToolStripButton1_Click(sender, e)

                Exit Sub
            ElseIf boi = "o" Then
                ' Mode "o" with no positive number has nothing to replace, so nothing is saved.
                If bba <= 0 Then Exit Sub
                updatee(bba)

            End If

        Catch ex As Exception
            MsgBox(ex.Message, vbExclamation, "DorroRio - A4207")
        End Try

    End Sub
    ''' <summary>
    ''' Inserts the form values as a new row. The number is read again from the table at this moment
    ''' rather than taken from taab, so it is the last stored number plus one even if rows were
    ''' added after the form was cleared.
    ''' </summary>
    Public Sub saave()
        Try


            strSQL2 = "select * from libraa06 order by taa01"

            data_adapter2 = New SqlDataAdapter(strSQL2, CSUD)
            data_set2 = New DataSet
            data_adapter2.Fill(data_set2)
            kk2 = data_set2.Tables(0).Rows.Count - 1
            Dim t11 As String

            If kk2 >= 0 Then
                data_row2 = data_set2.Tables(0).Rows(kk2)
                ' t11 is a String: Val gives a number, the assignment turns it back into text, and
                ' adding 1 converts it again, so "41" becomes "42".
                t11 = Val(data_row2.Item("taa01"))
                t11 = t11 + 1
            Else
                t11 = 1
            End If


            ' The 17 form values go in the order lod_card reads them back, taa01 to taa17, and 13
            ' empty strings fill the remaining places up to 30. The amount is passed as Val of the
            ' text, so "12.50" is stored as 12.5.
            insert_record001("libraa06", t11, dtt1, ToolStripLabel4.Text, _
            TextBox1.Text.Trim, ComboBox4.Text.Trim, _
        ComboBox1.Text.Trim, ComboBox2.Text.Trim, Val(TextBox2.Text.Trim), _
        Label6.Text, ComboBox3.Text.Trim, TextBox3.Text.Trim, _
        TextBox4.Text.Trim, TextBox5.Text.Trim, chh1, chh2, chh3, ComboBox5.Text.Trim, _
             "", "", "", "", "", "", "", "", "", _
        "", "", "", "")

            MsgBox("تم اضافة الشيك بنجاح", vbInformation + vbMsgBoxRight, "تنبيه")
        Catch ex As Exception
            ' Outside a transaction, insert_record001 shows its own message and then rethrows, so
            ' a failed insert shows two messages and no success note.
            MsgBox(ex.Message, vbExclamation, "DorroRio - A4208")
        End Try
    End Sub
    ''' <summary>
    ''' Inserts one row into table_name. The table name goes into the SQL text as given, so callers
    ''' pass only fixed names; only the values are parameters. Errors are passed on, so the caller
    ''' can tell whether the row was written; outside sqlTrans they are also shown here.
    ''' </summary>
    Public Sub insert_record001(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, _
                            ByVal t3 As String, ByVal t4 As String, ByVal t5 As String, _
                            ByVal t6 As String, ByVal t7 As String, ByVal t8 As String, _
                            ByVal t9 As String, ByVal t10 As String, ByVal t11 As String,
                            ByVal t12 As String, ByVal t13 As String, ByVal t14 As String,
                            ByVal t15 As String, ByVal t16 As String, ByVal t17 As String,
           ByVal t18 As String, ByVal t19 As String, ByVal t20 As String,
           ByVal t21 As String, ByVal t22 As String, ByVal t23 As String,
           ByVal t24 As String, ByVal t25 As String, ByVal t26 As String,
           ByVal t27 As String, ByVal t28 As String, ByVal t29 As String,
           ByVal t30 As String)


        ' oCmd only carries a fresh connection for this call; the insert itself runs through
        ' inscmd.
        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSUD)
        Dim inscmd As _
        New SqlCommand("", oCmd.Connection)

        Try
            ' Inside updatee's transaction, the command moves to the transaction's connection,
            ' which updatee has opened, and its own new connection is never opened.
            If sqlTrans IsNot Nothing Then
                inscmd.Connection = sqlTrans.Connection
                inscmd.Transaction = sqlTrans
            Else
                oCmd.Connection.Open()
            End If

            ' Nothing values are sent as empty strings.
            Dim vals() As String = {t1, t2, t3, t4, t5, t6, t7, t8, t9, t10, _
                t11, t12, t13, t14, t15, t16, t17, t18, t19, t20, _
                t21, t22, t23, t24, t25, t26, t27, t28, t29, t30}
            Dim names(vals.Length - 1) As String
            For i As Integer = 0 To vals.Length - 1
                ' Parameters are named @t1 to @t30 by position, so the value at index 2 becomes
                ' @t3.
                names(i) = "@t" & (i + 1)
                inscmd.Parameters.AddWithValue(names(i), If(vals(i), ""))
            Next
            ' With no column list, SQL Server matches the 30 values to the table's columns in
            ' their declared order, so those columns must line up with the parameters one for one.
            inscmd.CommandText = "insert into " + table_name + " values ( " + String.Join(",", names) + ")"


            inscmd.ExecuteNonQuery()
        Catch ex As Exception
            If sqlTrans Is Nothing Then MsgBox(ex.Message, vbExclamation, "DorroRio - A4209")
            Throw
        Finally
            ' Closes only the connection created for this call; the transaction's connection stays
            ' open for updatee to commit or roll back.
            oCmd.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Saves an edit by deleting every row whose taa01 equals t1 and inserting the form values
    ''' under the same number, so the cheque keeps its number. The delete and the insert run in
    ''' one transaction on one connection, so a failed insert leaves the old row in place.
    ''' </summary>
    Public Sub updatee(ByVal t1 As Integer)
        ' This method owns the connection: it opens it, gives it the transaction and closes it at
        ' the end, while the helpers only borrow it through sqlTrans.
        Dim cn As New SqlConnection(CSUD)
        Try
            cn.Open()
            Dim tr As SqlTransaction = cn.BeginTransaction()
            ' Set before the helper calls, since they check sqlTrans to decide whether to join the
            ' transaction.
            sqlTrans = tr
            Try
                ' The Integer number is passed as text to match the helper's parameter type; when
                ' several rows carry the number, all of them are deleted.
                delet_record1("libraa06", "taa01", t1)

                insert_record001("libraa06", t1, dtt1, ToolStripLabel4.Text, _
                  TextBox1.Text.Trim, ComboBox4.Text.Trim, _
                  ComboBox1.Text.Trim, ComboBox2.Text.Trim, Val(TextBox2.Text.Trim), _
                  Label6.Text, ComboBox3.Text.Trim, TextBox3.Text.Trim, _
                  TextBox4.Text.Trim, TextBox5.Text.Trim, chh1, chh2, chh3, ComboBox5.Text.Trim, _
                  "", "", "", "", "", "", "", "", "", _
                  "", "", "", "")
                ' Commits only after both the delete and the insert ran without error.
                tr.Commit()
            Catch
                ' Both helpers rethrow inside a transaction, so any failure lands here. The
                ' rollback undoes the delete, and the error reaches the outer handler, which shows
                ' it and skips the success note.
                tr.Rollback()
                Throw
            Finally
                ' Cleared whatever happens, so later delete or insert calls open their own
                ' connections again.
                sqlTrans = Nothing
            End Try
            MsgBox("تم تعديل الشيك بنجاح", vbInformation + vbMsgBoxRight, "تنبيه")
        Catch ex As Exception
            MsgBox(ex.Message, vbExclamation, "DorroRio - A4211")
        Finally
            cn.Close()
        End Try


    End Sub
    ''' <summary>
    ''' Deletes every row of table_name whose column t1 equals t2. Table and column names go into
    ''' the SQL text as given; only the value is a parameter. Errors are shown here and not passed
    ''' on, except inside sqlTrans, where they are passed on without a message.
    ''' </summary>
    Public Sub delet_record1(ByVal table_name As String, _
        ByVal t1 As String, ByVal t2 As String)

        ' As in insert_record001, oCmd holds a new connection that is opened only when no
        ' transaction is active.
        oCmd = New SqlCommand

        oCmd.Connection = New SqlConnection(CSUD)
        Dim strsqldelet1 As String
        strsqldelet1 = "delete from " + table_name + _
        " where " + t1 + " = @t2 "
        Dim cmddelet1 As New SqlCommand(strsqldelet1, oCmd.Connection)
        ' A Nothing value is sent as an empty string.
        cmddelet1.Parameters.AddWithValue("@t2", If(t2, ""))
        Try
            If sqlTrans IsNot Nothing Then
                cmddelet1.Connection = sqlTrans.Connection
                cmddelet1.Transaction = sqlTrans
            Else
                oCmd.Connection.Open()
            End If
            cmddelet1.ExecuteNonQuery()

        Catch ex As Exception
            ' Inside updatee's transaction the error goes up without a message, so updatee can
            ' roll back. Otherwise it is only shown, and callers such as the delete button then
            ' still show their success note.
            If sqlTrans IsNot Nothing Then Throw
            MsgBox(ex.Message, vbExclamation, "DorroRio - A4210")
        Finally
            oCmd.Connection.Close()
        End Try

    End Sub
    ''' <summary>
    ''' Shows record t1 in the form, or a blank form with that number when no row has it. Every
    ''' navigation path comes through here.
    ''' </summary>
    Public Sub lod_card(ByVal t1 As Integer)
        Try

            ' Numbers below 1 are raised to 1, so going back from record 1 stays on 1.
            If t1 <= 0 Then t1 = 1
            ' Mode "o" is set before the lookup. Even on a number with no row, a save therefore
            ' goes through updatee, whose delete finds nothing and whose insert stores the row
            ' under that number.
            boi = "o"
            strSQL3 = "select * from libraa06 where taa01 = '" + CStr(t1) + "' "

            data_adapter3 = New SqlDataAdapter(strSQL3, CSUD)
            data_set3 = New DataSet
            data_adapter3.Fill(data_set3)
            kk3 = data_set3.Tables(0).Rows.Count - 1

            If kk3 >= 0 Then
                ' If several rows share the number, the last one returned is shown.
                data_row3 = data_set3.Tables(0).Rows(kk3)
                ToolStripTextBox1.Text = (Val(data_row3.Item("taa01")))
                bba = ToolStripTextBox1.Text

                ToolStripLabel4.Text = data_row3.Item("taa03")
                ToolStripLabel5.Visible = False
                ' Parses the stored date text, which saves write in yyyy/MM/dd form.
                DateTimePicker1.Value = DateTime.Parse(data_row3.Item("taa02"))
                TextBox1.Text = data_row3.Item("taa04")
                ComboBox4.Text = data_row3.Item("taa05")
                ComboBox1.Text = data_row3.Item("taa06")
                ComboBox2.Text = data_row3.Item("taa07")

                ' Setting the amount raises TextBox2_TextChanged and rebuilds Label6. The next
                ' line then replaces that with the stored taa09, so the stored wording is what
                ' shows.
                TextBox2.Text = data_row3.Item("taa08")
                Label6.Text = data_row3.Item("taa09")

                ComboBox3.Text = data_row3.Item("taa10")
                TextBox3.Text = data_row3.Item("taa11")
                TextBox4.Text = data_row3.Item("taa12")
                TextBox5.Text = data_row3.Item("taa13")

                ' Stored flags of 1 tick the boxes, and the CheckedChanged handlers bring chh1 to
                ' chh3 along whenever the state changes.
                If Val(data_row3.Item("taa14")) = 1 Then
                    CheckBox1.Checked = True
                Else
                    CheckBox1.Checked = False
                End If

                If Val(data_row3.Item("taa15")) = 1 Then
                    CheckBox2.Checked = True
                Else
                    CheckBox2.Checked = False
                End If

                If Val(data_row3.Item("taa16")) = 1 Then
                    CheckBox3.Checked = True
                Else
                    CheckBox3.Checked = False
                End If
                Label5.Text = bas42
                ComboBox5.Text = data_row3.Item("taa17")
            Else

                ' No row has this number, so the form shows it blank, sets the user back to
                ' user_name and shows ToolStripLabel5, which happens only on this path. All three
                ' boxes are ticked here, unlike a new cheque, where they start clear.
                ToolStripTextBox1.Text = CStr(t1)
                bba = ToolStripTextBox1.Text
                ToolStripLabel4.Text = user_name
                ToolStripLabel5.Visible = True
                DateTimePicker1.Value = Now
                TextBox1.Text = ""
                ComboBox4.Text = ""
                ComboBox1.Text = ""
                ComboBox2.Text = ""
                TextBox2.Text = "0"
                Label6.Text = ""
                ComboBox3.Text = ""
                TextBox3.Text = ""
                TextBox4.Text = ""
                TextBox5.Text = ""
                CheckBox1.Checked = True
                CheckBox2.Checked = True
                CheckBox3.Checked = True
                Label5.Text = bas42
                ComboBox5.Text = ""

            End If
        Catch ex As Exception
            MsgBox(ex.Message, vbExclamation, "DorroRio - A4212")
        End Try


    End Sub




    ''' <summary>
    ''' Goes to the first stored cheque, the lowest in taa01 order, or to a new cheque when the
    ''' table is empty.
    ''' </summary>
    Private Sub ToolStripButton6_Click(sender As Object, e As EventArgs) Handles ToolStripButton6.Click

        Try

            strSQL4 = "select * from libraa06 order by taa01"

            data_adapter4 = New SqlDataAdapter(strSQL4, CSUD)
            data_set4 = New DataSet
            data_adapter4.Fill(data_set4)
            kk4 = data_set4.Tables(0).Rows.Count - 1

            If kk4 >= 0 Then

                data_row4 = data_set4.Tables(0).Rows(0)
                Dim tt As Integer = data_row4.Item("taa01")

                lod_card(tt)
            Else
                ToolStripButton1_Click(sender, e)


            End If
        Catch ex As Exception
            MsgBox(ex.Message, vbExclamation, "DorroRio - A4213")
        End Try

    End Sub

    ''' <summary>
    ''' Goes to the last stored cheque, or to a new cheque when the table is empty.
    ''' </summary>
    Private Sub ToolStripButton9_Click(sender As Object, e As EventArgs) Handles ToolStripButton9.Click
        Try

            strSQL4 = "select * from libraa06 order by taa01"

            data_adapter4 = New SqlDataAdapter(strSQL4, CSUD)
            data_set4 = New DataSet
            data_adapter4.Fill(data_set4)
            kk4 = data_set4.Tables(0).Rows.Count - 1

            If kk4 >= 0 Then

                data_row4 = data_set4.Tables(0).Rows(kk4)
                Dim tt As Integer = data_row4.Item("taa01")

                lod_card(tt)
            Else
                ToolStripButton1_Click(sender, e)


            End If
        Catch ex As Exception
            MsgBox(ex.Message, vbExclamation, "DorroRio - A4214")
        End Try

    End Sub

    ''' <summary>
    ''' Steps back by one number without looking for gaps. A missing number shows the blank
    ''' not-found form, and lod_card turns 0 into 1.
    ''' </summary>
    Private Sub ToolStripButton7_Click(sender As Object, e As EventArgs) Handles ToolStripButton7.Click
        lod_card(Val(ToolStripTextBox1.Text.Trim) - 1)


    End Sub


    ''' <summary>
    ''' Steps forward by one only while a stored number at least that high exists, judged by the
    ''' last row in taa01 order.
    ''' </summary>
    Private Sub ToolStripButton8_Click(sender As Object, e As EventArgs) Handles ToolStripButton8.Click
        Try
            Dim tt As Integer
            strSQL4 = "select * from libraa06 order by taa01"

            data_adapter4 = New SqlDataAdapter(strSQL4, CSUD)
            data_set4 = New DataSet
            data_adapter4.Fill(data_set4)
            kk4 = data_set4.Tables(0).Rows.Count - 1

            If kk4 >= 0 Then

                data_row4 = data_set4.Tables(0).Rows(kk4)
                tt = Val(data_row4.Item("taa01"))

            End If
            ' On an empty table tt stays 0 and nothing moves. With a last number of 42 and 42
            ' shown, 43 is more than 42, so the form stays put.
            If tt >= Val(ToolStripTextBox1.Text.Trim) + 1 Then
                lod_card(Val(ToolStripTextBox1.Text.Trim) + 1)
            End If

        Catch ex As Exception
            MsgBox(ex.Message, vbExclamation, "DorroRio - A4215")
        End Try



    End Sub


    ''' <summary>
    ''' After confirmation, deletes every row numbered bba. The form is not cleared, so the deleted
    ''' values stay on screen.
    ''' </summary>
    Private Sub ToolStripButton3_Click(sender As Object,
e As EventArgs) Handles ToolStripButton3.Click
        Try

            If MessageBox.Show("هل تريد حذف الشيك بالتأكيد", "تنبيه", MessageBoxButtons.OKCancel, MessageBoxIcon.Information, _
    MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign) <> Windows.Forms.DialogResult.OK Then Exit Sub


            delet_record1("libraa06", "taa01", bba)
            MsgBox("تم حذف الشيك بنجاح", vbInformation + vbMsgBoxRight, "تنبيه")
        Catch ex As Exception
            MsgBox(ex.Message, vbExclamation, "DorroRio - A4216")
        End Try


    End Sub

    Private Sub ToolStripTextBox1_Click(sender As Object, e As EventArgs) Handles ToolStripTextBox1.Click

    End Sub

    ''' <summary>
    ''' Enter loads the typed number. Leaving the box loads it too, so Enter followed by leaving
    ''' loads the same record twice.
    ''' </summary>
    Private Sub ToolStripTextBox1_KeyPress(sender As Object, e As KeyPressEventArgs) Handles ToolStripTextBox1.KeyPress
        If e.KeyChar = ChrW(Keys.Enter) Then
            lod_card(Val(ToolStripTextBox1.Text.Trim))
        End If
    End Sub

    Private Sub ToolStripTextBox1_Leave(sender As Object, e As EventArgs) Handles ToolStripTextBox1.Leave
        lod_card(Val(ToolStripTextBox1.Text.Trim))

    End Sub



    ''' <summary>
    ''' Keeps chh1 at 1 when ticked and 0 when not; the other two handlers do the same for chh2 and
    ''' chh3.
    ''' </summary>
    Private Sub CheckBox1_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox1.CheckedChanged
        If CheckBox1.Checked = True Then
            chh1 = 1
        Else
            chh1 = 0
        End If
    End Sub

    Private Sub CheckBox2_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox2.CheckedChanged
        If CheckBox2.Checked = True Then
            chh2 = 1
        Else
            chh2 = 0
        End If
    End Sub

    Private Sub CheckBox3_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox3.CheckedChanged
        If CheckBox3.Checked = True Then
            chh3 = 1
        Else
            chh3 = 0
        End If
    End Sub

    ''' <summary>
    ''' Builds Label6 from the amount. The whole part, and the fraction part when there is a decimal
    ''' point, are each passed to Get_String_A and joined with bas42 and bas511 around them.
    ''' </summary>
    Private Sub TextBox2_TextChanged(sender As Object, e As EventArgs) Handles TextBox2.TextChanged
        Try

            Dim gg As String
            ' Val keeps the leading number and drops the rest, and the result is turned back into
            ' text. So "12.50" becomes "12.5", and text with no leading number becomes "0", which
            ' clears the label.
            Dim jj As String = Val(TextBox2.Text.Trim)
            If jj = 0 Then Label6.Text = "" : Exit Sub
            Dim kk1 As Integer
            If jj.Contains(".") Then

                Dim kk2 As Integer
                Dim tt1 As String, tt2, tt3 As String
                kk2 = jj.Length


                ' The bound is only a ceiling: the loop leaves at the first point, which exists
                ' because jj contains one.
                For kk1 = 0 To 10000000
                    If jj.Substring(kk1, 1) = "." Then

                        ' tt1 is the text before the point and tt2 the digits after it.
                        tt1 = jj.Substring(0, kk1)
                        tt2 = jj.Substring(kk1 + 1, kk2 - (kk1 + 1))
                        ' A single fraction digit is padded with a zero, so "12.5" gives 12 and
                        ' 50. Two digits go through Val, so "05" becomes "5". Longer fractions
                        ' pass through as they are.
                        If tt2.Length = 2 Then
                            tt2 = Val(tt2)
                        ElseIf tt2.Length = 1 Then
                            tt2 = tt2 + "0"
                        End If

                        tt3 = Get_String_A(Val(tt1))
                        Dim tt4 As String
                        tt4 = Get_String_A(Val(tt2))

                        Label6.Text = "فقط " + tt3 + " " + bas42 + " و " + tt4 + " " + bas511 + " لا غير"
                        Exit For
                    End If
                Next
            Else
                ' Whole amounts use Val of the box text directly.
                gg = Get_String_A(Val(TextBox2.Text.Trim))
                Label6.Text = "فقط " + gg + " " + bas42 + " لا غير"

            End If
        Catch ex As Exception
            MsgBox(ex.Message, vbExclamation, "DorroRio - A5051")
        End Try
    End Sub



    ''' <summary>
    ''' Prints the shown cheque with the layout named in temp1, after choosing paper size and
    ''' printer from that layout row.
    ''' </summary>
    Private Sub ToolStripSplitButton3_ButtonClick(sender As Object, e As EventArgs) Handles ToolStripSplitButton3.ButtonClick
        Try
            ' In VB a string compared with Nothing also matches "", so an empty name takes the
            ' default layout with taa03 = 'd' as well.
            If temp1 = "d" Or temp1 = Nothing Then
                strSQL12 = "select * from libraw01 where taa03 = 'd' "


            ElseIf temp1 = "" Then
            Else
                strSQL12 = "select * from libraw01 where taa02 = @temp1 "

            End If

            data_adapter12 = New SqlDataAdapter(strSQL12, CSUD)
            ' The parameter is added either way; the default-layout query does not use it.
            data_adapter12.SelectCommand.Parameters.AddWithValue("@temp1", If(temp1, ""))
            data_set12 = New DataSet
            data_adapter12.Fill(data_set12)
            kk12 = data_set12.Tables(0).Rows.Count - 1
            Dim size11, size22 As Decimal

            ' The last matching layout row gives the paper width taa106, the height taa107 and a
            ' printer name in taa04. A blank name asks through the print dialog, and cancelling it
            ' keeps the current printer.
            If kk12 >= 0 Then
                data_row12 = data_set12.Tables(0).Rows(kk12)
                size11 = Val(data_row12.Item("taa106"))
                size22 = Val(data_row12.Item("taa107"))
                If data_row12.Item("taa04").ToString.Trim = "" Then
                    If PrintDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
                        PrintDocument3.PrinterSettings.PrinterName = PrintDialog1.PrinterSettings.PrinterName
                    End If
                Else
                    Dim port8 As String = data_row12.Item("taa04")
                    PrintDocument3.PrinterSettings.PrinterName = port8
                End If
            Else
                ' No layout row matched, so the last row of libraw01 gives the paper size and the
                ' printer is always asked for. With an empty table both sizes stay 0.
                strSQL12 = "select * from libraw01"
                data_adapter12 = New SqlDataAdapter(strSQL12, CSUD)
                data_set12 = New DataSet
                data_adapter12.Fill(data_set12)
                kk12 = data_set12.Tables(0).Rows.Count - 1
                If kk12 >= 0 Then
                    data_row12 = data_set12.Tables(0).Rows(kk12)
                    size11 = Val(data_row12.Item("taa106"))
                    size22 = Val(data_row12.Item("taa107"))
                End If

                If PrintDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
                    PrintDocument3.PrinterSettings.PrinterName = PrintDialog1.PrinterSettings.PrinterName
                End If
            End If


            ' PaperSize takes hundredths of an inch, so a width of 850 is 8.5 inches; the Decimal
            ' sizes are converted to whole numbers.
            PrintDocument3.DefaultPageSettings.PaperSize = New PaperSize("Custom", size11, size22)

            PrintDocument3.DefaultPageSettings.Landscape = True
            ' Print raises PrintDocument3_PrintPage, which reads the record and layout again from
            ' the database and then sets temp1 back to "d".
            PrintDocument3.Print()


        Catch ex As Exception
            MsgBox(ex.Message, vbExclamation, "DorroRio - A4357")
        End Try

    End Sub
    ''' <summary>
    ''' Name of the printer that a new PrinterSettings object points to, the system default printer.
    ''' </summary>
    Private ReadOnly Property DefaultPrinterName() As String
        Get
            Dim oPS As New System.Drawing.Printing.PrinterSettings
            Return oPS.PrinterName
        End Get
    End Property
    ''' <summary>
    ''' Stores the picked layout name and prints at once in portrait on 850 by 550 hundredths of an
    ''' inch with margins of 10. The page handler then sets temp1 back to "d", so the choice lasts
    ''' for this one print and the split button's own click uses the default layout again.
    ''' </summary>
    Private Sub ToolStripSplitButton3_DropDownItemClicked(sender As Object, e As ToolStripItemClickedEventArgs) Handles ToolStripSplitButton3.DropDownItemClicked

        temp1 = e.ClickedItem.Text.ToString

        PrintDocument3.DefaultPageSettings.Landscape = False
        PrintDocument3.DefaultPageSettings.PaperSize = New Drawing.Printing.PaperSize("Custom", "850", "550")

        PrintDocument3.DefaultPageSettings.Margins = New Drawing.Printing.Margins(10, 10, 10, 10)
        PrintDocument3.Print()

    End Sub


    ''' <summary>
    ''' Draws one fixed line of text, centred in a 60 by 10 mm box whose corner is 40 mm from the
    ''' top and left. Like the other page handler, it sets temp1 back to "d".
    ''' </summary>
    Private Sub PrintDocument1_PrintPage(sender As Object, e As PrintPageEventArgs) Handles PrintDocument1.PrintPage
        Try

            pl2_183 = "82"

            Dim sf As New StringFormat

            With e.Graphics

                .PageUnit = GraphicsUnit.Millimeter
                e.Graphics.PageUnit = GraphicsUnit.Millimeter
                Dim f As Font

                f = New Font("Arial", 14, FontStyle.Bold, GraphicsUnit.Point)
                sf.Alignment = StringAlignment.Center

                .DrawString("تجربة", f, System.Drawing.Brushes.Black, New RectangleF(40, 40, 60, 10), sf)
            End With


        Catch ex As Exception
            MsgBox(ex.Message, vbExclamation, "DorroRio - A4358")
        Finally
            temp1 = "d"
        End Try
    End Sub

    ''' <summary>
    ''' Draws the cheque numbered bba as stored in libraa06, so edits not yet saved are not printed.
    ''' Each value is placed by a group of ten consecutive columns of the layout row, starting at
    ''' taa06 and going up in steps of ten.
    ''' </summary>
    Private Sub PrintDocument3_PrintPage(sender As Object, e As PrintPageEventArgs) Handles PrintDocument3.PrintPage
        Try

            pl2_183 = "82"
            Dim f As New Font("Arial", "12", FontStyle.Bold, GraphicsUnit.Point)
            Dim sf As New StringFormat(0, 1)

            With e.Graphics
                Dim sf1 As New StringFormat
                sf1.FormatFlags = StringFormatFlags.DirectionRightToLeft
                Dim sf2 As New StringFormat
                sf2.Alignment = StringAlignment.Center
                Dim sf3 As New StringFormat
                sf3.Alignment = StringAlignment.Far

                ' Page units are millimetres, so layout positions and box sizes are read as
                ' millimetres while font sizes stay in points.
                .PageUnit = GraphicsUnit.Millimeter
                e.Graphics.PageUnit = GraphicsUnit.Millimeter
                strSQL4 = "select * from libraa06 where taa01 = '" + CStr(bba) + "' "

                data_adapter4 = New SqlDataAdapter(strSQL4, CSUD)
                data_set4 = New DataSet
                data_adapter4.Fill(data_set4)
                kk4 = data_set4.Tables(0).Rows.Count - 1

                ' With no stored row for bba, nothing is drawn and the page prints empty.
                If kk4 >= 0 Then

                    data_row4 = data_set4.Tables(0).Rows(kk4)

                    ' Chooses the layout row the same way as ToolStripSplitButton3_ButtonClick,
                    ' including the fallback to the last row of libraw01.
                    If temp1 = "d" Or temp1 = Nothing Then
                        strSQL5 = "select * from libraw01 where taa03 = 'd' "


                    Else
                        strSQL5 = "select * from libraw01 where taa02 = @temp1 "
                    End If

                    data_adapter5 = New SqlDataAdapter(strSQL5, CSUD)
                    data_adapter5.SelectCommand.Parameters.AddWithValue("@temp1", If(temp1, ""))
                    data_set5 = New DataSet
                    data_adapter5.Fill(data_set5)
                    kk5 = data_set5.Tables(0).Rows.Count - 1

                    If kk5 >= 0 Then

                        data_row5 = data_set5.Tables(0).Rows(kk5)
                    Else
                        strSQL5 = "select * from libraw01 "
                        data_adapter5 = New SqlDataAdapter(strSQL5, CSUD)
                        data_set5 = New DataSet
                        data_adapter5.Fill(data_set5)
                        kk5 = data_set5.Tables(0).Rows.Count - 1

                        ' If libraw01 has no rows, data_row5 keeps the row of an earlier print, or
                        ' is Nothing on the first print, in which case the next line throws into
                        ' the handler below.
                        If kk5 >= 0 Then
                            data_row5 = data_set5.Tables(0).Rows(kk5)


                        End If
                    End If

                    ' taa108 is the shared downward shift added to every y position.
                    pll_183 = data_row5.Item("taa108")

                    Dim f11, f12, f13, f14, f15, f16, f17, f18, f19, f010, f011 As String
                    Dim f21, f22, f23, f24, f25, f26, f27, f28, f29, f020, f021 As String
                    Dim f7, f8, f9, f10, f31, f32, f33, f34, f35, f36 As String
                    Dim f81, f91, f101, f111, f311, f321, f331, f341, f351, f361 As String


                    ' In each group of ten layout columns, the 1st is box width, the 2nd box
                    ' height, the 3rd top, the 4th left, the 5th font name, the 6th font size in
                    ' points and the 10th the alignment code. This first group, taa06 to taa15,
                    ' places the date taa02.
                    f11 = data_row4.Item("taa02")

                    f12 = data_row5.Item("taa06")
                    f13 = data_row5.Item("taa07")
                    f14 = data_row5.Item("taa08")
                    f15 = data_row5.Item("taa09")
                    f16 = data_row5.Item("taa10")
                    f17 = data_row5.Item("taa11")
                    f18 = data_row5.Item("taa12")
                    f19 = data_row5.Item("taa13")
                    f010 = data_row5.Item("taa14")
                    f011 = data_row5.Item("taa15")

                    Dim f_1 As New Font(f16, f17, FontStyle.Bold, GraphicsUnit.Point)
                    Dim sf_1 As New StringFormat


                    ' Alignment codes: 1 puts text at the box's far side, 2 centres it and 3 puts
                    ' it at the near side; any other value keeps the StringFormat default, the
                    ' near side.
                    Select Case f011
                        Case 1
                            sf_1.Alignment = StringAlignment.Far
                        Case 2
                            sf_1.Alignment = StringAlignment.Center
                        Case 3
                            sf_1.Alignment = StringAlignment.Near
                    End Select


                    ' Worked position: a left of "15" plus pl2_183 "82" gives x = 97 mm, and a top
                    ' of "20" plus a taa108 of "5" gives y = 25 mm; the box then spans width by
                    ' height from there.
                    .DrawString(f11, f_1, System.Drawing.Brushes.Black, New RectangleF(CSng(Val(f15) + Val(pl2_183)), CSng(Val(f14) + Val(pll_183)), CSng(f12), CSng(f13)), sf_1)
                    f_1.Dispose()

                    ' Group taa16 to taa25 places taa06.
                    f21 = data_row4.Item("taa06")

                    f22 = data_row5.Item("taa16")
                    f23 = data_row5.Item("taa17")
                    f24 = data_row5.Item("taa18")
                    f25 = data_row5.Item("taa19")
                    f26 = data_row5.Item("taa20")
                    f27 = data_row5.Item("taa21")
                    f28 = data_row5.Item("taa22")
                    f29 = data_row5.Item("taa23")
                    f020 = data_row5.Item("taa24")
                    f021 = data_row5.Item("taa25")

                    Dim f_2 As New Font(f26, f27, FontStyle.Bold, GraphicsUnit.Point)
                    Dim sf_2 As New StringFormat


                    Select Case f021
                        Case 1
                            sf_2.Alignment = StringAlignment.Far
                        Case 2
                            sf_2.Alignment = StringAlignment.Center
                        Case 3
                            sf_2.Alignment = StringAlignment.Near
                    End Select


                    .DrawString(f21, f_2, System.Drawing.Brushes.Black, New RectangleF(CSng(Val(f25) + Val(pl2_183)), CSng(Val(f24) + Val(pll_183)), CSng(f22), CSng(f23)), sf_2)
                    f_2.Dispose()


                    ' Group taa26 to taa35 places taa07; f11 is reused here for the left position.
                    f7 = data_row4.Item("taa07")

                    f8 = data_row5.Item("taa26")
                    f9 = data_row5.Item("taa27")
                    f10 = data_row5.Item("taa28")
                    f11 = data_row5.Item("taa29")
                    f31 = data_row5.Item("taa30")
                    f32 = data_row5.Item("taa31")
                    f33 = data_row5.Item("taa32")
                    f34 = data_row5.Item("taa33")
                    f35 = data_row5.Item("taa34")
                    f36 = data_row5.Item("taa35")

                    Dim f_3 As New Font(f31, f32, FontStyle.Bold, GraphicsUnit.Point)
                    Dim sf_3 As New StringFormat


                    Select Case f36
                        Case 1
                            sf_3.Alignment = StringAlignment.Far
                        Case 2
                            sf_3.Alignment = StringAlignment.Center
                        Case 3
                            sf_3.Alignment = StringAlignment.Near
                    End Select


                    .DrawString(f7, f_3, System.Drawing.Brushes.Black, New RectangleF(CSng(Val(f11) + Val(pl2_183)), CSng(Val(f10) + Val(pll_183)), CSng(f8), CSng(f9)), sf_3)
                    f_3.Dispose()

                    ' Group taa36 to taa45 places the stored amount taa08 between # marks.
                    f7 = data_row4.Item("taa08")

                    f81 = data_row5.Item("taa36")
                    f91 = data_row5.Item("taa37")
                    f101 = data_row5.Item("taa38")
                    f111 = data_row5.Item("taa39")
                    f311 = data_row5.Item("taa40")
                    f321 = data_row5.Item("taa41")
                    f331 = data_row5.Item("taa42")
                    f341 = data_row5.Item("taa43")
                    f351 = data_row5.Item("taa44")
                    f361 = data_row5.Item("taa45")

                    Dim f_43 As New Font(f311, f321, FontStyle.Bold, GraphicsUnit.Point)
                    Dim sf_43 As New StringFormat


                    Select Case f361
                        Case 1
                            sf_43.Alignment = StringAlignment.Far
                        Case 2
                            sf_43.Alignment = StringAlignment.Center
                        Case 3
                            sf_43.Alignment = StringAlignment.Near
                    End Select


                    .DrawString("#" + f7 + "#", f_43, System.Drawing.Brushes.Black, New RectangleF(CSng(Val(f111) + Val(pl2_183)), CSng(Val(f101) + Val(pll_183)), CSng(f81), CSng(f91)), sf_43)
                    f_43.Dispose()

                    ' Group taa46 to taa55 places taa09, the text saved from Label6.
                    f7 = data_row4.Item("taa09")
                    f81 = data_row5.Item("taa46")
                    f91 = data_row5.Item("taa47")
                    f101 = data_row5.Item("taa48")
                    f111 = data_row5.Item("taa49")
                    f311 = data_row5.Item("taa50")
                    f321 = data_row5.Item("taa51")
                    f331 = data_row5.Item("taa52")
                    f341 = data_row5.Item("taa53")
                    f351 = data_row5.Item("taa54")
                    f361 = data_row5.Item("taa55")

                    Dim f_44 As New Font(f311, f321, FontStyle.Bold, GraphicsUnit.Point)
                    Dim sf_44 As New StringFormat


                    Select Case f361
                        Case 1
                            sf_44.Alignment = StringAlignment.Far
                        Case 2
                            sf_44.Alignment = StringAlignment.Center
                        Case 3
                            sf_44.Alignment = StringAlignment.Near
                    End Select


                    .DrawString(f7, f_44, System.Drawing.Brushes.Black, New RectangleF(CSng(Val(f111) + Val(pl2_183)), CSng(Val(f101) + Val(pll_183)), CSng(f81), CSng(f91)), sf_44)
                    f_44.Dispose()

                    ' Group taa56 to taa65 places taa10.
                    f7 = data_row4.Item("taa10")
                    f81 = data_row5.Item("taa56")
                    f91 = data_row5.Item("taa57")
                    f101 = data_row5.Item("taa58")
                    f111 = data_row5.Item("taa59")
                    f311 = data_row5.Item("taa60")
                    f321 = data_row5.Item("taa61")
                    f331 = data_row5.Item("taa62")
                    f341 = data_row5.Item("taa63")
                    f351 = data_row5.Item("taa64")
                    f361 = data_row5.Item("taa65")

                    Dim f_45 As New Font(f311, f321, FontStyle.Bold, GraphicsUnit.Point)
                    Dim sf_45 As New StringFormat


                    Select Case f361
                        Case 1
                            sf_45.Alignment = StringAlignment.Far
                        Case 2
                            sf_45.Alignment = StringAlignment.Center
                        Case 3
                            sf_45.Alignment = StringAlignment.Near
                    End Select


                    .DrawString(f7, f_45, System.Drawing.Brushes.Black, New RectangleF(CSng(Val(f111) + Val(pl2_183)), CSng(Val(f101) + Val(pll_183)), CSng(f81), CSng(f91)), sf_45)
                    f_45.Dispose()



                    ' Group taa66 to taa75 places taa05.
                    f7 = data_row4.Item("taa05")
                    f81 = data_row5.Item("taa66")
                    f91 = data_row5.Item("taa67")
                    f101 = data_row5.Item("taa68")
                    f111 = data_row5.Item("taa69")
                    f311 = data_row5.Item("taa70")
                    f321 = data_row5.Item("taa71")
                    f331 = data_row5.Item("taa72")
                    f341 = data_row5.Item("taa73")
                    f351 = data_row5.Item("taa74")
                    f361 = data_row5.Item("taa75")

                    Dim f_46 As New Font(f311, f321, FontStyle.Bold, GraphicsUnit.Point)
                    Dim sf_46 As New StringFormat


                    Select Case f361
                        Case 1
                            sf_46.Alignment = StringAlignment.Far
                        Case 2
                            sf_46.Alignment = StringAlignment.Center
                        Case 3
                            sf_46.Alignment = StringAlignment.Near
                    End Select


                    .DrawString(f7, f_46, System.Drawing.Brushes.Black, New RectangleF(CSng(Val(f111) + Val(pl2_183)), CSng(Val(f101) + Val(pll_183)), CSng(f81), CSng(f91)), sf_46)
                    f_46.Dispose()

                    ' The last three values print only when their stored flag is "1", the value
                    ' chh1 to chh3 give when a box is ticked. Here taa11 is placed by group taa76
                    ' to taa85.
                    If data_row4.Item("taa14") = "1" Then

                        f7 = data_row4.Item("taa11")
                        f81 = data_row5.Item("taa76")
                        f91 = data_row5.Item("taa77")
                        f101 = data_row5.Item("taa78")
                        f111 = data_row5.Item("taa79")
                        f311 = data_row5.Item("taa80")
                        f321 = data_row5.Item("taa81")
                        f331 = data_row5.Item("taa82")
                        f341 = data_row5.Item("taa83")
                        f351 = data_row5.Item("taa84")
                        f361 = data_row5.Item("taa85")

                        Dim f_47 As New Font(f311, f321, FontStyle.Bold, GraphicsUnit.Point)
                        Dim sf_47 As New StringFormat


                        Select Case f361
                            Case 1
                                sf_47.Alignment = StringAlignment.Far
                            Case 2
                                sf_47.Alignment = StringAlignment.Center
                            Case 3
                                sf_47.Alignment = StringAlignment.Near
                        End Select


                        .DrawString(f7, f_47, System.Drawing.Brushes.Black, New RectangleF(CSng(Val(f111) + Val(pl2_183)), CSng(Val(f101) + Val(pll_183)), CSng(f81), CSng(f91)), sf_47)
                        f_47.Dispose()

                    End If

                    ' taa12 is placed by group taa86 to taa95 when taa15 is "1".
                    If data_row4.Item("taa15") = "1" Then


                        f7 = data_row4.Item("taa12")
                        f81 = data_row5.Item("taa86")
                        f91 = data_row5.Item("taa87")
                        f101 = data_row5.Item("taa88")
                        f111 = data_row5.Item("taa89")
                        f311 = data_row5.Item("taa90")
                        f321 = data_row5.Item("taa91")
                        f331 = data_row5.Item("taa92")
                        f341 = data_row5.Item("taa93")
                        f351 = data_row5.Item("taa94")
                        f361 = data_row5.Item("taa95")

                        Dim f_48 As New Font(f311, f321, FontStyle.Bold, GraphicsUnit.Point)
                        Dim sf_48 As New StringFormat


                        Select Case f361
                            Case 1
                                sf_48.Alignment = StringAlignment.Far
                            Case 2
                                sf_48.Alignment = StringAlignment.Center
                            Case 3
                                sf_48.Alignment = StringAlignment.Near
                        End Select


                        .DrawString(f7, f_48, System.Drawing.Brushes.Black, New RectangleF(CSng(Val(f111) + Val(pl2_183)), CSng(Val(f101) + Val(pll_183)), CSng(f81), CSng(f91)), sf_48)
                        f_48.Dispose()

                    End If

                    ' taa13 is placed by group taa96 to taa105 when taa16 is "1".
                    If data_row4.Item("taa16") = "1" Then

                        f7 = data_row4.Item("taa13")
                        f81 = data_row5.Item("taa96")
                        f91 = data_row5.Item("taa97")
                        f101 = data_row5.Item("taa98")
                        f111 = data_row5.Item("taa99")
                        f311 = data_row5.Item("taa100")
                        f321 = data_row5.Item("taa101")
                        f331 = data_row5.Item("taa102")
                        f341 = data_row5.Item("taa103")
                        f351 = data_row5.Item("taa104")
                        f361 = data_row5.Item("taa105")

                        Dim f_49 As New Font(f311, f321, FontStyle.Bold, GraphicsUnit.Point)
                        Dim sf_49 As New StringFormat


                        Select Case f361
                            Case 1
                                sf_49.Alignment = StringAlignment.Far
                            Case 2
                                sf_49.Alignment = StringAlignment.Center
                            Case 3
                                sf_49.Alignment = StringAlignment.Near
                        End Select


                        .DrawString(f7, f_49, System.Drawing.Brushes.Black, New RectangleF(CSng(Val(f111) + Val(pl2_183)), CSng(Val(f101) + Val(pll_183)), CSng(f81), CSng(f91)), sf_49)
                        f_49.Dispose()

                    End If

                End If
            End With
            f.Dispose()
        Catch ex As Exception
            MsgBox(ex.Message, vbExclamation, "DorroRio - A4358")
        Finally
            ' Runs after every page, failed or not, so the next print falls back to the default
            ' layout unless a layout is picked again.
            temp1 = "d"
        End Try


    End Sub



End Class
