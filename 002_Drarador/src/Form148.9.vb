' Writes rows into SQL Server tables and loads one bill into this form. The five insert methods
' share one pattern: open a new connection from CSUD, build a positional INSERT with placeholders
' @t1 to @tN, bind each argument in order, execute, and show any error in a message box instead of
' passing it to the caller. load_fat reads the billx9 rows that match three keys. It fills the
' header controls and three grids from them, or resets the form to defaults when none match, and
' then uses the last bill901 in ascending order to set the navigation buttons. The methods share
' form-level state declared elsewhere: oCmd, CSUD and the data_adapter, data_set and data_row
' fields.
Imports System.Data
Imports System.Data.SqlClient
Partial Public Class Form148
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Inserts one 34-value row into table_name. t10 and t11 arrive as Integer but go into the
    ''' String array below, so they are bound as their text form, for example 7 becomes "7", and the
    ''' server must convert them back.
    ''' </summary>
    Public Sub insert_record9(ByVal table_name As String,
  ByVal t1 As String,
  ByVal t2 As String,
  ByVal t3 As String,
  ByVal t4 As String,
  ByVal t5 As String,
  ByVal t6 As String,
  ByVal t7 As String,
  ByVal t8 As String,
  ByVal t9 As String,
  ByVal t10 As Integer,
  ByVal t11 As Integer,
   ByVal t12 As String,
   ByVal t13 As String,
   ByVal t14 As String,
   ByVal t15 As String,
   ByVal t16 As String,
   ByVal t17 As String,
   ByVal t18 As String,
   ByVal t19 As String,
   ByVal t20 As String,
   ByVal t21 As String,
   ByVal t22 As String,
   ByVal t23 As String,
   ByVal t24 As String,
   ByVal t25 As String,
   ByVal t26 As String,
   ByVal t27 As String,
   ByVal t28 As String,
   ByVal t29 As String,
   ByVal t30 As String,
   ByVal t31 As String,
   ByVal t32 As String,
   ByVal t33 As String,
   ByVal t34 As String)

        ' oCmd is a form-level field and only carries the new connection here, so each call
        ' replaces whatever connection it held before.
        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSUD)

        Dim strSQL2 As String

        ' The INSERT has no column list, so values land in the table's columns in declared order.
        ' The table must have exactly 34 columns in that order; otherwise the server rejects the
        ' statement and the error surfaces only in the message box below.
        strSQL2 = "insert into " & table_name _
        & " values ( " _
        & "@t1," _
        & "@t2," _
        & "@t3," _
        & "@t4," _
        & "@t5," _
        & "@t6," _
        & "@t7," _
        & "@t8," _
        & "@t9," _
        & "@t10," _
        & "@t11," _
         & "@t12," _
        & "@t13," _
        & "@t14," _
        & "@t15," _
        & "@t16," _
         & "@t17," _
         & "@t18," _
         & "@t19," _
        & "@t20," _
         & "@t21," _
         & "@t22," _
        & "@t23," _
         & "@t24," _
        & "@t25," _
        & "@t26," _
        & "@t27," _
        & "@t28," _
        & "@t29," _
        & "@t30," _
        & "@t31," _
        & "@t32," _
        & "@t33," _
        & "@t34" _
      & ")"

        ' oCmd3 runs on the same connection object as oCmd, so opening and closing oCmd.Connection
        ' controls it too.
        Dim oCmd3 As New SqlCommand(strSQL2,
        oCmd.Connection)

        ' The array order must match the placeholder order: element 0 binds to @t1 and element 33
        ' binds to @t34.
        Dim values() As String = {t1, t2, t3, t4, t5, t6, t7, t8, t9, t10,
            t11, t12, t13, t14, t15, t16, t17, t18, t19, t20,
            t21, t22, t23, t24, t25, t26, t27, t28, t29, t30,
            t31, t32, t33, t34}
        For n As Integer = 0 To values.Length - 1
            ' The name is built as "@t" plus n+1, so n = 0 gives "@t1". Appending "" turns a
            ' Nothing argument into an empty string, so no parameter is left without a value.
            ' AddWithValue then infers a string type for every parameter.
            oCmd3.Parameters.AddWithValue("@t" & (n + 1), values(n) & "")
        Next

        ' Close in Finally runs whether Open or ExecuteNonQuery fails, so the connection is not
        ' left open after an error.
        Try
            oCmd.Connection.Open()
            oCmd3.ExecuteNonQuery()
        Catch ex As Exception
            ' The exception is shown and swallowed, so the method returns normally and the caller
            ' cannot tell that the row was not written.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1750")
        Finally
            oCmd.Connection.Close()
        End Try

    End Sub

    ''' <summary>
    ''' Same pattern as insert_record9, but for a 30-column table. All values are String here, so
    ''' none go through an Integer-to-text conversion.
    ''' </summary>
    Public Sub insert_record01(ByVal table_name As String, _
   ByVal t1 As String, _
   ByVal t2 As String, _
   ByVal t3 As String, _
   ByVal t4 As String, _
   ByVal t5 As String, _
   ByVal t6 As String, _
   ByVal t7 As String, _
   ByVal t8 As String, _
   ByVal t9 As String, _
   ByVal t10 As String, _
   ByVal t11 As String, _
   ByVal t12 As String, _
   ByVal t13 As String, _
   ByVal t14 As String, _
   ByVal t15 As String, _
   ByVal t16 As String, _
   ByVal t17 As String, _
   ByVal t18 As String, _
   ByVal t19 As String, _
   ByVal t20 As String, _
   ByVal t21 As String, _
   ByVal t22 As String, _
   ByVal t23 As String, _
   ByVal t24 As String, _
   ByVal t25 As String, _
   ByVal t26 As String, _
   ByVal t27 As String, _
        ByVal t28 As String, _
        ByVal t29 As String, _
        ByVal t30 As String)

        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSUD)

        Dim strSQL2 As String

        strSQL2 = "insert into " & table_name _
        & " values ( " _
        & "@t1," _
        & "@t2," _
        & "@t3," _
        & "@t4," _
        & "@t5," _
        & "@t6," _
        & "@t7," _
        & "@t8," _
        & "@t9," _
        & "@t10," _
        & "@t11," _
        & "@t12," _
        & "@t13," _
        & "@t14," _
        & "@t15," _
        & "@t16," _
        & "@t17," _
        & "@t18," _
        & "@t19," _
        & "@t20," _
        & "@t21," _
        & "@t22," _
        & "@t23," _
        & "@t24," _
        & "@t25," _
        & "@t26," _
        & "@t27," _
        & "@t28," _
        & "@t29," _
          & "@t30" _
      & ")"

        Dim oCmd3 As New SqlCommand(strSQL2, _
        oCmd.Connection)

        ' There are thirty entries, matching placeholders @t1 to @t30. Adding or removing a
        ' parameter means editing the signature, the SQL text and this array together.
        Dim values() As String = {t1, t2, t3, t4, t5, t6, t7, t8, t9, t10,
            t11, t12, t13, t14, t15, t16, t17, t18, t19, t20,
            t21, t22, t23, t24, t25, t26, t27, t28, t29, t30}
        For n As Integer = 0 To values.Length - 1
            oCmd3.Parameters.AddWithValue("@t" & (n + 1), values(n) & "")
        Next

        ' A failed insert leaves nothing written because there is only the one statement; the
        ' error is reported only in the message box.
        Try
            oCmd.Connection.Open()
            oCmd3.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4141")
        Finally
            oCmd.Connection.Close()
        End Try

    End Sub

    ''' <summary>
    ''' Loads the bill identified by t1, t2 and t3 into the form, or clears the form for a new entry
    ''' if no row matches. In both cases it then sets the navigation buttons from t1's position
    ''' relative to the last stored bill901.
    ''' </summary>
    Sub load_fat(ByVal t1 As String, ByVal t2 As String, ByVal t3 As String)
        Try
            ' Val reads the leading number of t1, so "", "0" or "abc" all give 0 and the method
            ' leaves without touching the form or the buttons.
            If Val(t1) < 1 Then Exit Sub
            ' The grids are cleared before loading so rows from a previously shown bill do not
            ' remain when the new one has fewer lines.
            cler_datagrid()
            ' The three values are bound as parameters rather than joined into the SQL text. t1
            ' first passes through Modify_num before binding.
            strsql15 = "select * from billx9 where bill901 =@bill901 and bill947 =@bill947 and bill943 =@bill943"

            data_adapter15 = New SqlDataAdapter(strsql15, CSUD)
            data_adapter15.SelectCommand.Parameters.AddWithValue("@bill901", Modify_num(t1) & "")
            data_adapter15.SelectCommand.Parameters.AddWithValue("@bill947", t2 & "")
            data_adapter15.SelectCommand.Parameters.AddWithValue("@bill943", t3 & "")
            data_set15 = New DataSet

            ' Fill runs the query and creates the adapter's result as Tables(0), which the lines
            ' below read.
            data_adapter15.Fill(data_set15)
            ' kk15 holds the last row index, so it is -1 when nothing matched, and that value
            ' selects the reset branch below.
            kk15 = data_set15.Tables(0).Rows.Count - 1

            If kk15 >= 0 Then
                ' The header controls are filled from the last matching row. This assumes every
                ' row of the bill repeats the same header values.
                data_row15 = data_set15.Tables(0).Rows(kk15)

                ' A matched bill shows this fixed status text and disables ToolStripButton2. The
                ' reset branch does not set these two back, so they keep those states until other
                ' code changes them.
                ToolStripLabel6.Text = "مصنعة"

                ToolStripButton2.Enabled = False
                ToolStripLabel5.Visible = False
                ' now_number_bill and old_orderz keep the loaded bill's numbers in form-level
                ' fields for later use, converted with Val so non-numeric text becomes 0.
                now_number_bill = Val(data_row15("bill901"))

                Me.ToolStripTextBox1.Text = Val(data_row15("bill901"))

                old_orderz = Val(data_row15("bill909"))

                TextBox1.Text = data_row15("bill902")
                TextBox2.Text = data_row15("bill903")
                TextBox3.Text = data_row15("bill906")


                ' Assigning the column straight to Value means a missing or non-date bill908
                ' throws. Control then jumps to the Catch, leaving the remaining controls and the
                ' buttons unset.
                DateTimePicker1.Value = data_row15("bill908")

                ToolStripLabel3.Text = data_row15("bill932")

                ComboBox1.Text = data_row15("bill904")
                ComboBox2.Text = data_row15("bill905")

                TextBox11.Text = data_row15("bill944")
                TextBox12.Text = data_row15("bill945")

                DomainUpDown1.Text = data_row15("bill949")

                Label15.Text = data_row15("bill934")
                Label13.Text = data_row15("bill936")
                Label10.Text = data_row15("bill937")
                Label16.Text = data_row15("bill938")
                Label17.Text = data_row15("bill939")

                Label34.Text = data_row15("bill946")

                ComboBox3.Text = data_row15("bill947")
                ComboBox4.Text = data_row15("bill943")

                ' Each grid has its own write index, starting at -1 and incremented before use, so
                ' the first row of each kind goes to grid row 0.
                Dim muw_guest1 As Integer = -1
                Dim muw_guest2 As Integer = -1
                Dim muw_guest3 As Integer = -1

                ' Every matching row is visited, including the one already used for the header.
                ' bill933 decides which grid receives the row's line fields.
                For i = 0 To kk15

                    data_row15 = data_set15.Tables(0).Rows(i)

                    ' Rows whose bill933 is "1" go to DataGridView1. For example, three such rows
                    ' fill grid rows 0, 1 and 2 in the order the query returned them.
                    If data_row15("bill933").ToString = "1" Then

                        muw_guest1 += 1

                        ' Rows(muw_guest1) is indexed, not added, so the grid must already have
                        ' enough rows. Otherwise an exception stops the loop and the Catch reports
                        ' it.
                        DataGridView1.Rows(muw_guest1).Cells("Column7").Value = data_row15("bill916")
                        DataGridView1.Rows(muw_guest1).Cells("Column8").Value = data_row15("bill917")
                        DataGridView1.Rows(muw_guest1).Cells("Column10").Value = data_row15("bill918")
                        DataGridView1.Rows(muw_guest1).Cells("Column11").Value = data_row15("bill919")
                        DataGridView1.Rows(muw_guest1).Cells("Column14").Value = data_row15("bill920")
                        DataGridView1.Rows(muw_guest1).Cells("Column15").Value = data_row15("bill907")
                        DataGridView1.Rows(muw_guest1).Cells("Column6").Value = data_row15("bill940")
                        DataGridView1.Rows(muw_guest1).Cells("Column1").Value = data_row15("bill910")
                        DataGridView1.Rows(muw_guest1).Cells("Column16").Value = data_row15("bill935")
                        DataGridView1.Rows(muw_guest1).Cells("Column2").Value = data_row15("bill911")
                        DataGridView1.Rows(muw_guest1).Cells("Column17").Value = data_row15("bill942")
                        DataGridView1.Rows(muw_guest1).Cells("Column3").Value = data_row15("bill912")
                        DataGridView1.Rows(muw_guest1).Cells("Column4").Value = data_row15("bill913")
                        DataGridView1.Rows(muw_guest1).Cells("Column5").Value = data_row15("bill914")
                        DataGridView1.Rows(muw_guest1).Cells("Column9").Value = data_row15("bill915")

                    ElseIf data_row15("bill933").ToString = "2" Then

                        ' Type "2" rows go to DataGridView3 with their own counter, so they do not
                        ' leave gaps in DataGridView1.
                        muw_guest2 += 1

                        DataGridView3.Rows(muw_guest2).Cells("Column20").Value = data_row15("bill921")
                        DataGridView3.Rows(muw_guest2).Cells("Column21").Value = data_row15("bill922")
                        DataGridView3.Rows(muw_guest2).Cells("Column22").Value = data_row15("bill923")
                        DataGridView3.Rows(muw_guest2).Cells("Column23").Value = data_row15("bill924")
                        DataGridView3.Rows(muw_guest2).Cells("Column24").Value = data_row15("bill925")


                    ElseIf data_row15("bill933").ToString = "3" Then

                        ' Type "3" rows go to DataGridView4. Rows with any other bill933 value are
                        ' skipped and appear in no grid.
                        muw_guest3 += 1

                        DataGridView4.Rows(muw_guest3).Cells("Column30").Value = data_row15("bill941")
                        DataGridView4.Rows(muw_guest3).Cells("Column31").Value = data_row15("bill926")
                        DataGridView4.Rows(muw_guest3).Cells("Column32").Value = data_row15("bill927")
                        DataGridView4.Rows(muw_guest3).Cells("Column33").Value = data_row15("bill928")
                        DataGridView4.Rows(muw_guest3).Cells("Column34").Value = data_row15("bill929")
                        DataGridView4.Rows(muw_guest3).Cells("Column35").Value = data_row15("bill930")
                        DataGridView4.Rows(muw_guest3).Cells("Column36").Value = data_row15("bill931")

                    End If

                Next i


            Else
                ' No bill matched, so the form is reset for a new entry, with fields prefilled
                ' from form-level defaults.
                ToolStripLabel5.Visible = True


                ' A default of "0" in bas33 through bas36 means no default, so the field is left
                ' blank instead of showing 0.
                If bas33 = "0" Then
                    TextBox1.Text = ""
                Else
                    TextBox1.Text = bas33
                End If

                If bas34 = "0" Then
                    TextBox2.Text = ""
                Else
                    TextBox2.Text = bas34
                End If


                If bas35 = "0" Then
                    ComboBox1.Text = ""
                Else
                    ComboBox1.Text = bas35
                End If

                If bas36 = "0" Then
                    ComboBox2.Text = ""
                Else
                    ComboBox2.Text = bas36
                End If

                ' cler_datagrid is called again here, so the grids are cleared on this path even
                ' though they were already cleared above.
                TextBox3.Text = ""
                TextBox11.Text = ""
                TextBox12.Text = ""
                DateTimePicker1.Value = Now
                cler_datagrid()

                ' The new entry is stamped with the current user, the totals labels start at 0 and
                ' DomainUpDown1 starts at 1.
                ToolStripLabel3.Text = user_name
                Label15.Text = 0
                Label22.Text = 0
                Label13.Text = 0
                Label46.Text = 0
                Label12.Text = 0
                Label10.Text = 0
                Label16.Text = 0
                Label17.Text = 0

                DomainUpDown1.Text = 1

                ComboBox3.Text = ""
                ComboBox4.Text = 0
                Label34.Text = ""
            End If


            ' Every billx9 row is read in bill901 order only to get the last one, whose bill901
            ' becomes lastID.
            strSQL1 = "select * from billx9 order by bill901"
            data_adapter1 = New SqlDataAdapter(strSQL1, CSUD)
            data_set1 = New DataSet
            data_adapter1.Fill(data_set1)
            kk1 = data_set1.Tables(0).Rows.Count - 1
            ' If the table is empty, lastID keeps whatever value it held before the call.
            If kk1 >= 0 Then
                data_row1 = data_set1.Tables(0).Rows(kk1)
                lastID = data_row1("bill901")
            End If 'kk1 >= 0 Then

            ' These comparisons mix the string t1 with numbers, so t1 is converted to a number.
            ' The first true branch wins. For example, t1 = "5" with lastID = 12 takes the middle
            ' branch and enables all four buttons.
            If t1 <= 1 Then
                ToolStripButton6.Enabled = False
                ToolStripButton7.Enabled = False
                ToolStripButton8.Enabled = True
                ToolStripButton9.Enabled = True
            ElseIf t1 < lastID Then
                ToolStripButton6.Enabled = True
                ToolStripButton7.Enabled = True
                ToolStripButton8.Enabled = True
                ToolStripButton9.Enabled = True
            ElseIf t1 >= lastID Then
                ToolStripButton6.Enabled = True
                ToolStripButton7.Enabled = True
                ToolStripButton8.Enabled = False
                ToolStripButton9.Enabled = False
            End If


        Catch ex As Exception
            ' Any failure in the load, including a grid index out of range or a bad column value,
            ' ends up here and leaves the form partly filled.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2079")
        End Try
    End Sub


    ''' <summary>
    ''' Same insert pattern for a 33-column table, with every value passed as String.
    ''' </summary>
    Public Sub insert_record_m(ByVal table_name As String,
  ByVal t1 As String,
  ByVal t2 As String,
  ByVal t3 As String,
  ByVal t4 As String,
  ByVal t5 As String,
  ByVal t6 As String,
  ByVal t7 As String,
  ByVal t8 As String,
  ByVal t9 As String,
  ByVal t10 As String,
  ByVal t11 As String,
  ByVal t12 As String,
  ByVal t13 As String,
  ByVal t14 As String,
  ByVal t15 As String,
  ByVal t16 As String,
  ByVal t17 As String,
  ByVal t18 As String,
  ByVal t19 As String,
  ByVal t20 As String,
  ByVal t21 As String,
  ByVal t22 As String,
  ByVal t23 As String,
  ByVal t24 As String,
  ByVal t25 As String,
  ByVal t26 As String,
  ByVal t27 As String,
  ByVal t28 As String,
  ByVal t29 As String,
  ByVal t30 As String,
  ByVal t31 As String,
  ByVal t32 As String,
  ByVal t33 As String)

        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSUD)

        Dim strSQL2 As String

        strSQL2 = "insert into " & table_name _
        & " values ( " _
        & "@t1," _
        & "@t2," _
        & "@t3," _
        & "@t4," _
        & "@t5," _
        & "@t6," _
        & "@t7," _
        & "@t8," _
        & "@t9," _
        & "@t10," _
        & "@t11," _
        & "@t12," _
        & "@t13," _
        & "@t14," _
        & "@t15," _
        & "@t16," _
        & "@t17," _
        & "@t18," _
        & "@t19," _
        & "@t20," _
        & "@t21," _
        & "@t22," _
        & "@t23," _
        & "@t24," _
        & "@t25," _
        & "@t26," _
        & "@t27," _
        & "@t28," _
        & "@t29," _
        & "@t30," _
        & "@t31," _
        & "@t32," _
        & "@t33" _
      & ")"

        Dim oCmd3 As New SqlCommand(strSQL2,
        oCmd.Connection)

        ' Thirty-three entries bind @t1 to @t33 in order. Their positions must follow the target
        ' table's column order because the INSERT names no columns.
        Dim values() As String = {t1, t2, t3, t4, t5, t6, t7, t8, t9, t10,
            t11, t12, t13, t14, t15, t16, t17, t18, t19, t20,
            t21, t22, t23, t24, t25, t26, t27, t28, t29, t30,
            t31, t32, t33}
        For n As Integer = 0 To values.Length - 1
            oCmd3.Parameters.AddWithValue("@t" & (n + 1), values(n) & "")
        Next

        Try
            oCmd.Connection.Open()
            oCmd3.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1749")
        Finally
            oCmd.Connection.Close()
        End Try

    End Sub

    ''' <summary>
    ''' Same insert pattern for a 74-column table. The signature, the placeholder list and the
    ''' values array must all stay at 74 entries in the same order.
    ''' </summary>
    Public Sub insert_record_bn(ByVal table_name As String,
  ByVal t1 As String,
  ByVal t2 As String,
  ByVal t3 As String,
  ByVal t4 As String,
  ByVal t5 As String,
  ByVal t6 As String,
  ByVal t7 As String,
  ByVal t8 As String,
  ByVal t9 As String,
  ByVal t10 As String,
  ByVal t11 As String,
  ByVal t12 As String,
  ByVal t13 As String,
  ByVal t14 As String,
  ByVal t15 As String,
  ByVal t16 As String,
  ByVal t17 As String,
  ByVal t18 As String,
  ByVal t19 As String,
  ByVal t20 As String,
  ByVal t21 As String,
  ByVal t22 As String,
  ByVal t23 As String,
  ByVal t24 As String,
  ByVal t25 As String,
  ByVal t26 As String,
  ByVal t27 As String,
  ByVal t28 As String,
  ByVal t29 As String,
  ByVal t30 As String,
  ByVal t31 As String,
  ByVal t32 As String,
  ByVal t33 As String,
  ByVal t34 As String,
  ByVal t35 As String,
  ByVal t36 As String,
  ByVal t37 As String,
  ByVal t38 As String,
  ByVal t39 As String,
  ByVal t40 As String,
  ByVal t41 As String,
  ByVal t42 As String,
  ByVal t43 As String,
  ByVal t44 As String,
  ByVal t45 As String,
  ByVal t46 As String,
  ByVal t47 As String,
  ByVal t48 As String,
  ByVal t49 As String,
  ByVal t50 As String,
  ByVal t51 As String,
  ByVal t52 As String,
  ByVal t53 As String,
  ByVal t54 As String,
  ByVal t55 As String,
  ByVal t56 As String,
  ByVal t57 As String,
  ByVal t58 As String,
  ByVal t59 As String,
  ByVal t60 As String,
  ByVal t61 As String,
  ByVal t62 As String,
  ByVal t63 As String,
  ByVal t64 As String,
  ByVal t65 As String,
  ByVal t66 As String,
  ByVal t67 As String,
  ByVal t68 As String,
  ByVal t69 As String,
  ByVal t70 As String,
  ByVal t71 As String,
  ByVal t72 As String,
  ByVal t73 As String,
  ByVal t74 As String)


        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSUD)

        Dim strSQL2 As String

        strSQL2 = "insert into " & table_name _
        & " values ( " _
        & "@t1," _
        & "@t2," _
        & "@t3," _
        & "@t4," _
        & "@t5," _
        & "@t6," _
        & "@t7," _
        & "@t8," _
        & "@t9," _
        & "@t10," _
        & "@t11," _
        & "@t12," _
        & "@t13," _
        & "@t14," _
        & "@t15," _
        & "@t16," _
        & "@t17," _
        & "@t18," _
        & "@t19," _
        & "@t20," _
        & "@t21," _
        & "@t22," _
        & "@t23," _
        & "@t24," _
        & "@t25," _
        & "@t26," _
        & "@t27," _
        & "@t28," _
        & "@t29," _
        & "@t30," _
        & "@t31," _
        & "@t32," _
        & "@t33," _
        & "@t34," _
        & "@t35," _
        & "@t36," _
        & "@t37," _
        & "@t38," _
        & "@t39," _
        & "@t40," _
        & "@t41," _
        & "@t42," _
        & "@t43," _
        & "@t44," _
        & "@t45," _
        & "@t46," _
        & "@t47," _
        & "@t48," _
        & "@t49," _
        & "@t50," _
        & "@t51," _
        & "@t52," _
        & "@t53," _
        & "@t54," _
        & "@t55," _
        & "@t56," _
        & "@t57," _
        & "@t58," _
        & "@t59," _
        & "@t60," _
        & "@t61," _
        & "@t62," _
        & "@t63," _
        & "@t64," _
        & "@t65," _
        & "@t66," _
        & "@t67," _
        & "@t68," _
        & "@t69," _
        & "@t70," _
        & "@t71," _
        & "@t72," _
        & "@t73," _
        & "@t74" _
      & ")"

        Dim oCmd3 As New SqlCommand(strSQL2,
        oCmd.Connection)

        ' The loop below derives each name from the array position, so this list has to keep
        ' parameter order exactly: t74 sits at index 73 and binds to @t74.
        Dim values() As String = {t1, t2, t3, t4, t5, t6, t7, t8, t9, t10,
            t11, t12, t13, t14, t15, t16, t17, t18, t19, t20,
            t21, t22, t23, t24, t25, t26, t27, t28, t29, t30,
            t31, t32, t33, t34, t35, t36, t37, t38, t39, t40,
            t41, t42, t43, t44, t45, t46, t47, t48, t49, t50,
            t51, t52, t53, t54, t55, t56, t57, t58, t59, t60,
            t61, t62, t63, t64, t65, t66, t67, t68, t69, t70,
            t71, t72, t73, t74}
        For n As Integer = 0 To values.Length - 1
            oCmd3.Parameters.AddWithValue("@t" & (n + 1), values(n) & "")
        Next

        Try
            oCmd.Connection.Open()
            oCmd3.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2077")
        Finally
            oCmd.Connection.Close()
        End Try

    End Sub

    ''' <summary>
    ''' Same insert pattern for a 78-column table. A mismatch between the table's column count and
    ''' these 78 values makes the server reject the row, and the error is only shown in a message
    ''' box.
    ''' </summary>
    Public Sub insert_record_bill9(ByVal table_name As String, _
ByVal t1 As String, _
ByVal t2 As String, _
ByVal t3 As String, _
ByVal t4 As String, _
ByVal t5 As String, _
ByVal t6 As String, _
ByVal t7 As String, _
ByVal t8 As String, _
ByVal t9 As String, _
ByVal t10 As String, _
ByVal t11 As String, _
ByVal t12 As String, _
ByVal t13 As String, _
ByVal t14 As String, _
ByVal t15 As String, _
ByVal t16 As String, _
ByVal t17 As String, _
ByVal t18 As String, _
ByVal t19 As String, _
ByVal t20 As String, _
ByVal t21 As String, _
ByVal t22 As String, _
ByVal t23 As String, _
ByVal t24 As String, _
ByVal t25 As String, _
ByVal t26 As String, _
ByVal t27 As String, _
ByVal t28 As String, _
ByVal t29 As String, _
ByVal t30 As String, _
ByVal t31 As String, _
ByVal t32 As String, _
ByVal t33 As String, _
ByVal t34 As String, _
ByVal t35 As String, _
ByVal t36 As String, _
ByVal t37 As String, _
ByVal t38 As String, _
ByVal t39 As String, _
ByVal t40 As String, _
ByVal t41 As String, _
ByVal t42 As String, _
ByVal t43 As String, _
ByVal t44 As String, _
ByVal t45 As String, _
ByVal t46 As String, _
ByVal t47 As String, _
ByVal t48 As String, _
ByVal t49 As String, _
ByVal t50 As String, _
ByVal t51 As String, _
ByVal t52 As String, _
ByVal t53 As String, _
ByVal t54 As String, _
ByVal t55 As String, _
ByVal t56 As String, _
ByVal t57 As String, _
ByVal t58 As String, _
ByVal t59 As String, _
ByVal t60 As String, _
ByVal t61 As String, _
ByVal t62 As String, _
ByVal t63 As String, _
ByVal t64 As String, _
ByVal t65 As String, _
ByVal t66 As String, _
ByVal t67 As String, _
ByVal t68 As String, _
ByVal t69 As String, _
ByVal t70 As String, _
ByVal t71 As String, _
ByVal t72 As String, _
ByVal t73 As String, _
ByVal t74 As String, _
ByVal t75 As String, _
ByVal t76 As String, _
ByVal t77 As String, _
ByVal t78 As String)

        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSUD)

        Dim strSQL2 As String

        strSQL2 = "insert into " & table_name _
        & " values ( " _
        & "@t1," _
        & "@t2," _
        & "@t3," _
        & "@t4," _
        & "@t5," _
        & "@t6," _
        & "@t7," _
        & "@t8," _
        & "@t9," _
        & "@t10," _
        & "@t11," _
        & "@t12," _
        & "@t13," _
        & "@t14," _
        & "@t15," _
        & "@t16," _
        & "@t17," _
        & "@t18," _
        & "@t19," _
        & "@t20," _
  & "@t21," _
  & "@t22," _
  & "@t23," _
  & "@t24," _
  & "@t25," _
  & "@t26," _
  & "@t27," _
  & "@t28," _
  & "@t29," _
  & "@t30," _
    & "@t31," _
     & "@t32," _
        & "@t33," _
        & "@t34," _
        & "@t35," _
        & "@t36," _
        & "@t37," _
        & "@t38," _
        & "@t39," _
        & "@t40," _
        & "@t41," _
        & "@t42," _
        & "@t43," _
        & "@t44," _
        & "@t45," _
        & "@t46," _
        & "@t47," _
        & "@t48," _
        & "@t49," _
        & "@t50," _
        & "@t51," _
        & "@t52," _
        & "@t53," _
        & "@t54," _
        & "@t55," _
        & "@t56," _
        & "@t57," _
        & "@t58," _
        & "@t59," _
        & "@t60," _
        & "@t61," _
        & "@t62," _
        & "@t63," _
        & "@t64," _
        & "@t65," _
        & "@t66," _
        & "@t67," _
        & "@t68," _
        & "@t69," _
        & "@t70," _
        & "@t71," _
        & "@t72," _
        & "@t73," _
        & "@t74," _
        & "@t75," _
        & "@t76," _
        & "@t77," _
        & "@t78" _
      & ")"


        ' strsql2 is the same variable as strSQL2 because Visual Basic names are not
        ' case-sensitive.
        Dim oCmd3 As New SqlCommand(strsql2, _
        oCmd.Connection)

        ' Seventy-eight values map to @t1 through @t78. Every parameter is sent as a string, so
        ' the server converts each one to its column's type.
        Dim values() As String = {t1, t2, t3, t4, t5, t6, t7, t8, t9, t10,
            t11, t12, t13, t14, t15, t16, t17, t18, t19, t20,
            t21, t22, t23, t24, t25, t26, t27, t28, t29, t30,
            t31, t32, t33, t34, t35, t36, t37, t38, t39, t40,
            t41, t42, t43, t44, t45, t46, t47, t48, t49, t50,
            t51, t52, t53, t54, t55, t56, t57, t58, t59, t60,
            t61, t62, t63, t64, t65, t66, t67, t68, t69, t70,
            t71, t72, t73, t74, t75, t76, t77, t78}
        For n As Integer = 0 To values.Length - 1
            oCmd3.Parameters.AddWithValue("@t" & (n + 1), values(n) & "")
        Next

        Try
            oCmd.Connection.Open()
            oCmd3.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2076")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub



    ''' <summary>
    ''' Inserts a 6-column row. t1 and t3 are declared Integer, but like the others they are bound
    ''' as text.
    ''' </summary>
    Public Sub insert_record111(ByVal table_name As String, _
   ByVal t1 As Integer, _
   ByVal t2 As String, _
   ByVal t3 As Integer, _
   ByVal t4 As String, _
   ByVal t5 As String, _
   ByVal t6 As String)

        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSUD)

        Dim strSQL2 As String

        strSQL2 = "insert into " & table_name _
        & " values ( " _
        & "@t1," _
        & "@t2," _
        & "@t3," _
        & "@t4," _
        & "@t5," _
        & "@t6)"

        Dim oCmd3 As New SqlCommand(strSQL2, _
        oCmd.Connection)

        ' Placing the two Integer arguments in a String array converts them to text, for example
        ' 42 becomes "42", before they are bound.
        Dim values() As String = {t1, t2, t3, t4, t5, t6}
        For n As Integer = 0 To values.Length - 1
            oCmd3.Parameters.AddWithValue("@t" & (n + 1), values(n) & "")
        Next

        ' On failure the error is shown and swallowed, so the caller continues as if the row had
        ' been inserted.
        Try
            oCmd.Connection.Open()
            oCmd3.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2075")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub

End Class
