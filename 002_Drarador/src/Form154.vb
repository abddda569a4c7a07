' Keeps cards in drarador32. Each card ties a property from qq1 to two dates, a type text, notes,
' the user name and a contract from drarador012, and the user can step through, add, change and
' delete cards. On load the form builds a digit table for ching_date, fills the first-level list
' and opens a blank card. A property can be picked by number, by taa05, or through cascading lists
' built from qq2 levels and then qq1. Each path copies the property's columns into paired combo
' boxes and labels, and then looks up a contract. Save writes the labels into fifty positional
' columns: it inserts or updates depending on now_count, and update and delete use bba. Every card
' query filters on taa18 = '1', which both save paths always write.
Imports System.Drawing.Printing
Imports System.Drawing.Imaging
Imports System.Data.SqlClient
Imports System.Drawing.Bitmap
Imports System.Globalization
Imports System.Drawing.Drawing2D

Public Class Form154
    ''' <summary>
    ''' Shared by both ToolStrip renderers in Form154_Load as their color table, so the two strips
    ''' draw with the same colors.
    ''' </summary>
    Dim mnuColoring As New MenuColoring
    Private Sub ToolStripButton11_Click(sender As Object, e As EventArgs) Handles ToolStripButton11.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' Five numbered slots of adapter, DataSet, row, count and SQL text are reused by the handlers.
    ''' Slot 2 serves drarador32 scans, slot 3 contract lookups and slot 5 lod_card. Slots 1 and 4
    ''' serve the qq2 and qq1 lists and lookups. Each use builds a new adapter and DataSet before
    ''' Fill, so only the last query's results remain in a slot.
    ''' </summary>
    Dim data_adapter1 As SqlClient.SqlDataAdapter
    Dim data_adapter2 As SqlClient.SqlDataAdapter
    Dim data_adapter3 As SqlClient.SqlDataAdapter
    Dim data_adapter4 As SqlClient.SqlDataAdapter
    Dim data_adapter5 As SqlClient.SqlDataAdapter

    Dim data_set1 As New DataSet
    Dim data_set2 As New DataSet
    Dim data_set3 As New DataSet
    Dim data_set4 As New DataSet
    Dim data_set5 As New DataSet

    Dim data_row1 As DataRow
    Dim data_row2 As DataRow
    Dim data_row3 As DataRow
    Dim data_row4 As DataRow
    Dim data_row5 As DataRow

    ''' <summary>
    ''' Each kk holds the last row index (Rows.Count - 1). It is -1 for an empty result, so the For
    ''' loops run zero times, a test of &gt;= 0 means at least one row, and a test of = 0 means
    ''' exactly one row.
    ''' </summary>
    Dim kk1 As Integer
    Dim kk2 As Integer
    Dim kk3 As Integer
    Dim kk4 As Integer
    Dim kk5 As Integer

    Dim strSQL1 As String
    Dim strSQL2 As String
    Dim strSQL3 As String
    Dim strSQL4 As String
    Dim strSQL5 As String

    ''' <summary>
    ''' The number of the card being shown or about to be inserted. The insert branch of save
    ''' recomputes it from the table instead of taking it from the box.
    ''' </summary>
    Dim nnb As Integer

    ''' <summary>
    ''' The number of the card on screen, and the key that update and delete use.
    ''' ToolStripButton1_Click sets it to the next free number, and lod_card sets it to the loaded
    ''' or requested number.
    ''' </summary>
    Dim bba As Integer

    ''' <summary>
    ''' "n" makes save insert a new row, and "o" makes it update row bba. Only
    ''' ToolStripButton1_Click and lod_card change it.
    ''' </summary>
    Dim now_count As String

    ''' <summary>
    ''' The picker dates as "yyyy/MM/dd" text at save time. lod_card turns them back into dates with
    ''' DateTime.Parse.
    ''' </summary>
    Dim datese1 As String
    Dim datese2 As String


    ''' <summary>
    ''' The lookup key taken from combo text. ComboBox1_SelectedIndexChanged pads it with zeros to
    ''' five digits.
    ''' </summary>
    Dim nnr As String

    ''' <summary>
    ''' The current and previous list values. Comparing them drops consecutive repeats, and that
    ''' removes all repeats only because each query sorts on the listed column.
    ''' </summary>
    Dim nnc As String
    Dim nnc1 As String
    ''' <summary>
    ''' A string of 0/1 digits built in Form154_Load. ching_date reads it one character per month,
    ''' and each month is 29 days plus that digit.
    ''' </summary>
    Dim HDateSequence As String

    '------------------------------------------------------------
    Private Sub Form154_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' The table must be complete before ToolStripButton1_Click runs below, because that call
        ' sets the pickers and calls ching_date, which indexes this string.
        Try
            ToolStrip1.Renderer = New ToolStripProfessionalRenderer(mnuColoring)
            ToolStrip2.Renderer = New ToolStripProfessionalRenderer(mnuColoring)

            ' ching_date reads these characters in order and treats each run of twelve as one
            ' year. Changing or reordering any line shifts every converted date that lies after
            ' it.
            HDateSequence &= "111010010011"
            HDateSequence &= "011101001001"
            HDateSequence &= "011101100100"
            HDateSequence &= "101101101010"
            HDateSequence &= "010101110101"
            HDateSequence &= "010010110110"
            HDateSequence &= "101001010110"
            HDateSequence &= "101101001010"
            HDateSequence &= "110110100100"
            HDateSequence &= "110111010010"
            HDateSequence &= "010111011001"
            HDateSequence &= "001011011100"
            HDateSequence &= "100101011101"
            HDateSequence &= "010010101101"
            HDateSequence &= "101001010101"
            HDateSequence &= "101101001010"
            HDateSequence &= "101101101001"
            HDateSequence &= "010101110100"
            HDateSequence &= "100101110110"
            HDateSequence &= "010010110111"
            HDateSequence &= "001001010111"
            HDateSequence &= "010100101011"
            HDateSequence &= "011010010101"
            HDateSequence &= "011011001010"
            HDateSequence &= "101011010101"
            HDateSequence &= "010101011011"
            HDateSequence &= "001001011101"
            HDateSequence &= "100100101101"
            HDateSequence &= "110010010101"
            HDateSequence &= "110101001010"
            HDateSequence &= "111010100101"
            HDateSequence &= "011011010010"
            HDateSequence &= "101011010101"
            HDateSequence &= "010101011010"
            HDateSequence &= "101010101011"
            HDateSequence &= "010101001011"
            HDateSequence &= "011010100101"
            HDateSequence &= "011101010010"
            HDateSequence &= "101110101001"
            HDateSequence &= "001101110100"
            HDateSequence &= "101010110110"
            HDateSequence &= "010101010110"
            HDateSequence &= "101010101010"
            HDateSequence &= "110101010010"
            HDateSequence &= "110110101001"
            HDateSequence &= "010111010100"
            HDateSequence &= "101011101010"
            HDateSequence &= "010011011101"
            HDateSequence &= "001001101110"
            HDateSequence &= "100100101110"
            HDateSequence &= "101010100110"
            HDateSequence &= "110101010100"
            HDateSequence &= "110110101010"
            HDateSequence &= "010110110101"
            HDateSequence &= "001010110110"
            HDateSequence &= "100100110111"
            HDateSequence &= "010010011011"
            HDateSequence &= "101001001011"
            HDateSequence &= "101100100101"
            HDateSequence &= "101101010100"
            HDateSequence &= "101101101010"
            HDateSequence &= "010101101101"
            HDateSequence &= "010010101101"
            HDateSequence &= "101001010101"
            HDateSequence &= "110100100101"
            HDateSequence &= "111010010010"
            HDateSequence &= "111011001001"
            HDateSequence &= "011011010100"
            HDateSequence &= "101011101010"
            HDateSequence &= "010101101011"
            HDateSequence &= "010010101011"
            HDateSequence &= "011010010101"
            HDateSequence &= "101101001001"
            HDateSequence &= "101110100100"
            HDateSequence &= "101110110010"
            HDateSequence &= "010110110101"
            HDateSequence &= "001010111010"
            HDateSequence &= "100101011011"
            HDateSequence &= "010010101011"
            HDateSequence &= "010101010101"
            HDateSequence &= "011010110010"
            HDateSequence &= "011011011001"
            HDateSequence &= "001011101100"
            HDateSequence &= "100101101110"
            HDateSequence &= "010010101110"
            HDateSequence &= "101001010110"
            HDateSequence &= "110100101010"
            HDateSequence &= "110101010101"
            HDateSequence &= "010110101010"
            HDateSequence &= "101010110101"
            HDateSequence &= "010010111011"
            HDateSequence &= "001001011011"
            HDateSequence &= "100100101011"
            HDateSequence &= "101010010101"
            HDateSequence &= "101101001010"
            HDateSequence &= "101110100101"
            HDateSequence &= "010110101010"
            HDateSequence &= "101010110101"
            HDateSequence &= "010101010110"
            HDateSequence &= "101010010110"
            HDateSequence &= "110101001010"
            HDateSequence &= "111010100101"
            HDateSequence &= "011101010010"
            HDateSequence &= "011011101001"
            HDateSequence &= "001101101010"
            HDateSequence &= "101010101101"
            HDateSequence &= "010101010101"
            HDateSequence &= "101010100101"
            HDateSequence &= "101101010010"
            HDateSequence &= "101110101001"
            HDateSequence &= "010110110100"
            HDateSequence &= "100110111010"
            HDateSequence &= "010011011011"
            HDateSequence &= "001001011101"
            HDateSequence &= "010100101101"
            HDateSequence &= "101010100101"
            HDateSequence &= "101011010100"
            HDateSequence &= "101011101010"
            HDateSequence &= "010101101101"
            HDateSequence &= "010010111101"
            HDateSequence &= "001000111101"
            HDateSequence &= "100100011101"
            HDateSequence &= "101010010101"
            HDateSequence &= "101101001010"
            HDateSequence &= "101101011010"
            HDateSequence &= "010101101101"
            HDateSequence &= "001010110110"
            HDateSequence &= "100100111011"
            HDateSequence &= "010010011011"
            HDateSequence &= "011001010101"
            HDateSequence &= "011010101001"
            HDateSequence &= "011101010100"
            HDateSequence &= "101101101010"
            HDateSequence &= "010101101100"
            HDateSequence &= "101010101101"
            HDateSequence &= "010101010101"
            HDateSequence &= "101100101001"
            HDateSequence &= "101110010010"
            HDateSequence &= "101110101001"
            HDateSequence &= "010111010100"
            HDateSequence &= "101011011010"
            HDateSequence &= "010101011010"
            HDateSequence &= "101010101011"
            HDateSequence &= "010110010101"
            HDateSequence &= "011101001001"
            HDateSequence &= "011101100100"
            HDateSequence &= "101110101010"
            HDateSequence &= "010110110101"
            HDateSequence &= "001010110110"
            HDateSequence &= "101001010110"

            ' Opens a blank card with the next number, reloaded lists and today's dates before the
            ' first-level list is built.
            ToolStripButton1_Click(sender, e)
            ComboBox5.Items.Clear()
            ' Rows with taa12 = 1 form the first level. Sorting by taa01 puts repeats next to each
            ' other so the comparison below keeps one of each: rows A, A, B add A and B.
            strSQL1 = "select * from qq2 where taa12 = 1 order by taa01"
            data_adapter1 = New SqlClient.SqlDataAdapter(strSQL1, CSUD)
            data_set1 = New DataSet
            data_adapter1.Fill(data_set1)

            kk1 = data_set1.Tables(0).Rows.Count - 1
            For k As Integer = 0 To kk1
                data_row1 = data_set1.Tables(0).Rows(k)

                ' The first row has no predecessor, so it is added directly and seeds nnc1 for the
                ' comparisons that follow.
                If k = 0 Then
                    nnc = data_row1.Item("taa01")
                    ComboBox5.Items.Add(nnc)
                    nnc1 = nnc
                Else
                    nnc = data_row1.Item("taa01")
                    If nnc1 <> nnc Then
                        ComboBox5.Items.Add(nnc)
                        nnc1 = nnc
                    End If
                End If
            Next
        Catch ex As Exception
            MsgBox(ex.Message(), MsgBoxStyle.Exclamation, "DorroRio - A4061")
        End Try
    End Sub

    ''' <summary>
    ''' Resets the form to a blank new card. The next number is the last taa01 in ascending order
    ''' plus one, or 1 when no visible card exists: a last card of 17 gives 18. The handler also
    ''' reloads ComboBox1 and ComboBox2, clears the cascaded lists and labels, and sets the mode to
    ''' insert.
    ''' </summary>
    Private Sub ToolStripButton1_Click(sender As Object, e As EventArgs) Handles ToolStripButton1.Click
        Try


            ' Only rows with taa18 = '1' count, which is the value save writes in position 18.
            strSQL2 = "select * from drarador32 where taa18 = '1' order by taa01"
            data_adapter2 = New SqlClient.SqlDataAdapter(strSQL2, CSUD)
            data_set2 = New DataSet
            data_adapter2.Fill(data_set2)

            kk2 = data_set2.Tables(0).Rows.Count - 1
            If kk2 >= 0 Then
                data_row2 = data_set2.Tables(0).Rows(kk2)

                ' The last row of the ascending sort is taken as the highest card number.
                nnb = data_row2.Item("taa01")
                nnb += 1
            Else
                nnb = 1
            End If
            ToolStripTextBox1.Text = nnb
            ToolStripLabel4.Text = user_name


            ComboBox1.Items.Clear()
            strSQL4 = "select * from qq1 order by taa01"
            data_adapter4 = New SqlClient.SqlDataAdapter(strSQL4, CSUD)
            data_set4 = New DataSet
            data_adapter4.Fill(data_set4)

            kk4 = data_set4.Tables(0).Rows.Count - 1
            For k As Integer = 0 To kk4
                data_row4 = data_set4.Tables(0).Rows(k)

                ' Val drops leading zeros, so "00042" is listed as 42.
                ' ComboBox1_SelectedIndexChanged pads the number back before it looks the row up.
                ComboBox1.Items.Add(Val(data_row4.Item("taa01")))
            Next
            ComboBox1.Text = ""

            ComboBox2.Items.Clear()
            strSQL4 = "select * from qq1 order by taa05"
            data_adapter4 = New SqlClient.SqlDataAdapter(strSQL4, CSUD)
            data_set4 = New DataSet
            data_adapter4.Fill(data_set4)

            kk4 = data_set4.Tables(0).Rows.Count - 1
            For k As Integer = 0 To kk4
                data_row4 = data_set4.Tables(0).Rows(k)

                ComboBox2.Items.Add(data_row4.Item("taa05"))
            Next
            ComboBox2.Text = ""

            ComboBox7.Items.Clear()
            ComboBox8.Items.Clear()
            ComboBox9.Items.Clear()
            ComboBox10.Items.Clear()
            ComboBox3.Items.Clear()

            ' The label is set here as well as through DateTimePicker1_ValueChanged, because that
            ' event fires only when the value actually changes.
            DateTimePicker1.Value = Now
            Dim date_1 As String
            date_1 = Format(DateTimePicker1.Value, "yyyy/MM/dd")
            Label2.Text = ching_date(date_1)


            DateTimePicker2.Value = Now
            date_1 = Format(DateTimePicker2.Value, "yyyy/MM/dd")
            Label23.Text = ching_date(date_1)

            ' Default type text, saved as column taa14.
            ComboBox4.Text = "اخلاء متوقع"

            TextBox4.Text = ""

            Label12.Text = ""
            Label13.Text = ""

            ComboBox7.Text = ""
            ComboBox8.Text = ""
            ComboBox9.Text = ""
            ComboBox10.Text = ""
            ComboBox3.Text = ""
            Label10.Text = ""
            ' Insert mode for the next save. bba matches the shown number, so delete on a blank
            ' card targets that number.
            now_count = "n"
            bba = nnb

        Catch ex As Exception
            MsgBox(ex.Message(), MsgBoxStyle.Exclamation, "DorroRio - A4015")
        End Try

    End Sub

    Private Sub ToolStripButton2_Click(sender As Object, e As EventArgs) Handles ToolStripButton2.Click
        Try

            ' When demo1 is 1, c_dem1 is called with the contract table's name. If tajw is "d"
            ' afterwards, GroupBox23 is shown, save and delete are disabled and nothing is
            ' written.
            If demo1 = 1 Then
                c_dem1("drarador012")
                If tajw = "d" Then
                    GroupBox23.Visible = True
                    GroupBox23.BringToFront()
                    ToolStripButton2.Enabled = False
                    ToolStripButton3.Enabled = False
                    Exit Sub
                End If
            End If

            ' A property number is required. Label7 stays red until ComboBox1_SelectedIndexChanged
            ' sets it back to LightSteelBlue.
            If ComboBox1.Text.Trim = "" Then
                Label7.BackColor = Color.Red
                Me.ComboBox1.Select()
                Me.ComboBox1.Focus()
                Exit Sub
            End If

            Dim del_ms As MsgBoxResult
            del_ms = MessageBox.Show("هل تريد حفظ البطاقة بالتأكيد", "تنبيه", MessageBoxButtons.OKCancel,
                                        MessageBoxIcon.Information, MessageBoxDefaultButton.Button1,
                       MessageBoxOptions.RightAlign)
            If del_ms <> DialogResult.OK Then
                Exit Sub
            End If

            ' The formatted dates go into t10 and t12, and the converted texts shown in Label2 and
            ' Label23 go into t11 and t13.
            datese1 = Format(DateTimePicker1.Value, "yyyy/MM/dd")
            datese2 = Format(DateTimePicker2.Value, "yyyy/MM/dd")


            ' In insert mode the number is read again from the table at save time, so the value in
            ' ToolStripTextBox1 is not used for the new row.
            If now_count = "n" Then
                strSQL2 = "select * from drarador32 where taa18 = '1' order by taa01"
                data_adapter2 = New SqlClient.SqlDataAdapter(strSQL2, CSUD)
                data_set2 = New DataSet
                data_adapter2.Fill(data_set2)

                kk2 = data_set2.Tables(0).Rows.Count - 1
                If kk2 >= 0 Then
                    data_row2 = data_set2.Tables(0).Rows(kk2)

                    nnb = Val(data_row2.Item("taa01"))
                    nnb += 1
                Else
                    nnb = 1
                End If

                ' The argument order is the column order. t1 is the number and t2 to t9 are the
                ' property labels. t10 to t13 are the dates, t14 the type, t15 the notes, t16 the
                ' user and t17 Label10. t18 is the "1" flag, t19 and t20 are Label12 and Label13,
                ' and the rest are empty. lod_card reads the same positions back.
                insert_record04("drarador32", CStr(nnb), Label28.Text.Trim, Label12.Text.Trim, Label20.Text.Trim, Label24.Text.Trim, Label30.Text.Trim, Label26.Text.Trim,
                                Label34.Text.Trim, Label32.Text.Trim, datese1, Label2.Text, datese2, Label23.Text, ComboBox4.Text, TextBox4.Text.Trim, ToolStripLabel4.Text,
                                Label10.Text, "1", Label12.Text, Label13.Text, "", "", "", "", "", "", "", "", "", "", "", "", "", "", "",
                                "", "", "", "", "", "", "", "", "", "", "", "", "", "", "")

                MsgBox("تم اضافة البطاقة بنجاح", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
                ' After an insert the form opens a fresh blank card, numbered one past the row
                ' just added.
                ToolStripButton1_Click(sender, e)
            Else

                ' Update targets the card that was loaded. Editing ToolStripTextBox1 by hand does
                ' not change the row written.
                nnb = bba

                ' Update also rewrites taa18 as "1" and sets taa21 to taa50 to empty strings.
                update_record1("drarador32", CStr(nnb), Label28.Text.Trim, Label12.Text.Trim, Label20.Text.Trim, Label24.Text.Trim, Label30.Text.Trim, Label26.Text.Trim,
                               Label34.Text.Trim, Label32.Text.Trim, datese1, Label2.Text, datese2, Label23.Text, ComboBox4.Text, TextBox4.Text.Trim, ToolStripLabel4.Text,
                               Label10.Text, "1", Label12.Text, Label13.Text, "", "", "", "", "", "", "", "", "", "", "", "", "", "", "",
                               "", "", "", "", "", "", "", "", "", "", "", "", "", "", "")

                MsgBox("تم تعديل البطاقة بنجاح", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
            End If


        Catch ex As Exception
            MsgBox(ex.Message(), MsgBoxStyle.Exclamation, "DorroRio - A4016")
        End Try
    End Sub

    ''' <summary>
    ''' Inserts one row with no column list, so the fifty values go into the table's columns in
    ''' order. Every value is sent as a string parameter, and Nothing becomes an empty string. An
    ''' error is shown here and then thrown again, so the caller skips its success message and shows
    ''' its own message as well.
    ''' </summary>
    Sub insert_record04(table_name As String, t1 As String, t2 As String, t3 As String, t4 As String, t5 As String, t6 As String, t7 As String, t8 As String, t9 As String,
                       t10 As String, t11 As String, t12 As String, t13 As String, t14 As String, t15 As String, t16 As String, t17 As String, t18 As String, t19 As String,
                       t20 As String, t21 As String, t22 As String, t23 As String, t24 As String, t25 As String, t26 As String, t27 As String, t28 As String, t29 As String,
                       t30 As String, t31 As String, t32 As String, t33 As String, t34 As String, t35 As String, t36 As String, t37 As String, t38 As String, t39 As String,
                       t40 As String, t41 As String, t42 As String, t43 As String, t44 As String, t45 As String, t46 As String, t47 As String, t48 As String, t49 As String,
                        t50 As String)

        ' oCmd only carries a new connection for each call. The Finally block closes that
        ' connection on success and on failure.
        oCmd = New SqlClient.SqlCommand
        oCmd.Connection = New SqlClient.SqlConnection(CSUD)
        Dim strg As String
        ' The table name is joined into the text because identifiers cannot be parameters. All
        ' fifty values go in as parameters.
        strg = "insert into " & table_name & " values (" & " @t1" &
               ",@t2,@t3,@t4,@t5,@t6" &
               ",@t7,@t8,@t9,@t10" &
               ",@t11,@t12,@t13,@t14" &
               ",@t15,@t16,@t17,@t18" &
               ",@t19,@t20,@t21,@t22" &
               ",@t23,@t24,@t25,@t26" &
               ",@t27,@t28,@t29,@t30" &
               ",@t31,@t32,@t33,@t34" &
               ",@t35,@t36,@t37,@t38" &
               ",@t39,@t40,@t41,@t42" &
               ",@t43,@t44,@t45,@t46" &
               ",@t47,@t48,@t49,@t50)"
        Dim ocmd1 As SqlClient.SqlCommand
        ocmd1 = New SqlClient.SqlCommand(strg, oCmd.Connection)
        Dim values() As String = {t1, t2, t3, t4, t5, t6, t7, t8, t9, t10, t11, t12, t13, t14, t15, t16, t17, t18, t19, t20,
                                  t21, t22, t23, t24, t25, t26, t27, t28, t29, t30, t31, t32, t33, t34, t35, t36, t37, t38, t39, t40,
                                  t41, t42, t43, t44, t45, t46, t47, t48, t49, t50}
        ' Index i maps to placeholder @t(i+1), so values(0) fills @t1 and values(49) fills @t50.
        For i As Integer = 0 To values.Length - 1
            ocmd1.Parameters.AddWithValue("@t" & (i + 1), If(values(i), ""))
        Next
        Try
            oCmd.Connection.Open()
            ocmd1.ExecuteNonQuery()
        Catch ex As Exception
            ' Errors are reported here and then rethrown to the caller.
            MsgBox(ex.Message(), MsgBoxStyle.Exclamation, "DorroRio - A4031")
            Throw
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
    Private Sub ComboBox1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox1.SelectedIndexChanged
        Try
            Label7.BackColor = Color.LightSteelBlue

            ' nnr is a string, but it is compared with numbers as a number. 7 becomes "00007", 42
            ' becomes "00042" and 12345 stays as it is, so qq1.taa01 is matched as five-digit
            ' text.
            nnr = Val(ComboBox1.Text.Trim())
            If nnr <= 9 Then
                nnr = "0000" & nnr
            ElseIf nnr <= 99 Then
                nnr = "000" & nnr
            ElseIf nnr <= 999 Then
                nnr = "00" & nnr
            ElseIf nnr <= 9999 Then
                nnr = "0" & nnr
            End If
            strSQL4 = "select * from qq1 where taa01 = '" & nnr & "' "
            data_adapter4 = New SqlClient.SqlDataAdapter(strSQL4, CSUD)
            data_set4 = New DataSet
            data_adapter4.Fill(data_set4)

            kk4 = data_set4.Tables(0).Rows.Count - 1
            ' The fields are filled only when exactly one row matches. No row or several rows exit
            ' here, leaving every field unchanged and skipping the contract search.
            If kk4 = 0 Then
                data_row4 = data_set4.Tables(0).Rows(kk4)
                ComboBox1.Text = Val(data_row4.Item("taa01"))
                ' The property number is copied as shown in ComboBox1, without the zero padding,
                ' whether or not the property has a contract.
                Label28.Text = ComboBox1.Text
                ' Each property column goes into a combo, for display and the cascade, and into a
                ' label. Save writes only the labels.
                ComboBox2.Text = data_row4.Item("taa05")
                ComboBox5.Text = data_row4.Item("taa02")
                Label20.Text = data_row4.Item("taa02")

                ComboBox7.Text = data_row4.Item("taa03")
                Label24.Text = data_row4.Item("taa03")

                ComboBox8.Text = data_row4.Item("taa04")
                Label30.Text = data_row4.Item("taa04")

                ComboBox9.Text = data_row4.Item("taa138")
                Label26.Text = data_row4.Item("taa138")

                ComboBox10.Text = data_row4.Item("taa139")
                Label34.Text = data_row4.Item("taa139")

                ComboBox3.Text = data_row4.Item("taa192")
                Label32.Text = data_row4.Item("taa192")
                Label10.Text = data_row4.Item("taa06")

            Else
                Exit Sub
            End If
            ' The contract search takes drarador012 rows for this property whose taa28 equals cont
            ' and whose taa88 is 0.
            Dim cont As String = "رأس"

            ' Matches the unpadded number against drarador012.taa09 and keeps the last row sorted
            ' by taa15. With no match, Label12, Label13 and Label18 keep their earlier values.
            strSQL3 = "select * from drarador012 where taa09 = '" & Val(data_row4.Item("taa01")) & "' and taa28 = '" & cont & "'and taa88 =0 order by taa15"
            data_adapter3 = New SqlClient.SqlDataAdapter(strSQL3, CSUD)
            data_set3 = New DataSet
            data_adapter3.Fill(data_set3)

            kk3 = data_set3.Tables(0).Rows.Count - 1
            If kk3 >= 0 Then
                data_row3 = data_set3.Tables(0).Rows(kk3)
                ' Label13 receives the contract row's taa01, which Button1_Click later passes on
                ' through i_contract.
                Label12.Text = data_row3.Item("taa03")
                Label13.Text = Val(data_row3.Item("taa01"))

                Label18.Text = data_row3.Item("taa30")

            End If
        Catch ex As Exception
            MsgBox(ex.Message(), MsgBoxStyle.Exclamation, "DorroRio - A4026")
        End Try
    End Sub

    Private Sub Button51_Click(sender As Object, e As EventArgs) Handles Button51.Click
        Dim m As New Form107
        m.Show()
    End Sub

    Private Sub Button52_Click(sender As Object, e As EventArgs) Handles Button52.Click
        ' Hides the panel shown by the demo check in save. Save and delete stay disabled until the
        ' form is opened again.
        GroupBox23.Visible = False
    End Sub
#Region "الايقونات"
    ''' <summary>
    ''' The origin of ching_date's day count. A date equal to this value is converted to day 01 of
    ''' month 01 of year 1301.
    ''' </summary>
    Dim StartDate As Object = #10/31/1883#

    ''' <summary>
    ''' Loads the card with the given number and sets the mode. A blank number, or one that sorts
    ''' below "1" as text, becomes "1". When a card is found, its fields are filled and the mode
    ''' becomes "o". When none is found, the form is cleared to a blank card that still shows the
    ''' requested number, ToolStripLabel5 is shown and the mode becomes "n".
    ''' </summary>
    Sub lod_card(t1 As String)
        Try
            ' This is a string comparison: "0" and "-2" sort below "1", while "10" does not.
            If t1 = "" Or t1 < "1" Then
                t1 = "1"
            End If
            Dim t2 As String

            t2 = t1

            strSQL5 = "select * from drarador32 where taa18 = '1' and taa01 = @taa01 "
            data_adapter5 = New SqlClient.SqlDataAdapter(strSQL5, CSUD)
            ' The number is sent as text, so it must match the stored taa01 text exactly. Val then
            ' strips any zeros for display.
            data_adapter5.SelectCommand.Parameters.AddWithValue("@taa01", CStr(t2))
            data_set5 = New DataSet
            data_adapter5.Fill(data_set5)

            kk5 = data_set5.Tables(0).Rows.Count - 1
            If kk5 >= 0 Then

                ' If several rows share the number, the last one returned is used.
                data_row5 = data_set5.Tables(0).Rows(kk5)

                nnb = Val(data_row5.Item("taa01"))
                ToolStripTextBox1.Text = Val(data_row5.Item("taa01"))
                bba = ToolStripTextBox1.Text

                ' Columns taa02 to taa20 are read in the same positions that insert and update
                ' write. taa18 is skipped because the query already requires it to be '1'.
                Label28.Text = data_row5.Item("taa02")
                Label12.Text = data_row5.Item("taa03")
                Label20.Text = data_row5.Item("taa04")
                Label24.Text = data_row5.Item("taa05")
                Label30.Text = data_row5.Item("taa06")
                Label26.Text = data_row5.Item("taa07")
                Label34.Text = data_row5.Item("taa08")
                Label32.Text = data_row5.Item("taa09")
                ' Setting a picker fires its ValueChanged handler, which recomputes Label2 or
                ' Label23. The stored text is assigned right after, so the saved converted date is
                ' what the user sees.
                DateTimePicker1.Value = DateTime.Parse(data_row5.Item("taa10"))
                Label2.Text = data_row5.Item("taa11")
                DateTimePicker2.Value = DateTime.Parse(data_row5.Item("taa12"))
                Label23.Text = data_row5.Item("taa13")
                ComboBox4.Text = data_row5.Item("taa14")
                TextBox4.Text = data_row5.Item("taa15")
                ToolStripLabel4.Text = data_row5.Item("taa16")
                Label10.Text = data_row5.Item("taa17")
                ' taa19 is written to Label12 after taa03, so Label12 ends up holding the taa19
                ' value.
                Label12.Text = data_row5.Item("taa19")
                Label13.Text = data_row5.Item("taa20")
                ToolStripLabel5.Visible = False
                now_count = "o"
            Else
                now_count = "n"
                ToolStripLabel5.Visible = True
                ' bba takes the requested number shown in the box, so delete targets that number
                ' even though no card was found.
                ToolStripTextBox1.Text = t2
                bba = ToolStripTextBox1.Text

                ' The same list reloads as ToolStripButton1_Click, so a missing card leaves the
                ' form ready for a new entry. Saving in this state still inserts at the next
                ' number computed from the table.
                ComboBox1.Items.Clear()
                strSQL4 = "select * from qq1 order by taa01"
                data_adapter4 = New SqlClient.SqlDataAdapter(strSQL4, CSUD)
                data_set4 = New DataSet
                data_adapter4.Fill(data_set4)

                kk4 = data_set4.Tables(0).Rows.Count - 1
                For k As Integer = 0 To kk4
                    data_row4 = data_set4.Tables(0).Rows(k)

                    ComboBox1.Items.Add(Val(data_row4.Item("taa01")))
                Next
                ComboBox1.Text = ""

                ComboBox2.Items.Clear()
                strSQL4 = "select * from qq1 order by taa05"
                data_adapter4 = New SqlClient.SqlDataAdapter(strSQL4, CSUD)
                data_set4 = New DataSet
                data_adapter4.Fill(data_set4)

                kk4 = data_set4.Tables(0).Rows.Count - 1
                For k As Integer = 0 To kk4
                    data_row4 = data_set4.Tables(0).Rows(k)

                    ComboBox2.Items.Add(data_row4.Item("taa05"))
                Next
                ComboBox2.Text = ""
                ComboBox5.Items.Clear()
                ' Unlike Form154_Load, this loop adds every row, without skipping consecutive
                ' repeats.
                strSQL4 = "select * from qq2 where taa12 = 1 order by taa01"
                data_adapter4 = New SqlClient.SqlDataAdapter(strSQL4, CSUD)
                data_set4 = New DataSet
                data_adapter4.Fill(data_set4)

                kk4 = data_set4.Tables(0).Rows.Count - 1
                For k As Integer = 0 To kk4
                    data_row4 = data_set4.Tables(0).Rows(k)

                    ComboBox5.Items.Add(data_row4.Item("taa01"))
                Next
                ComboBox5.Text = ""
                ComboBox7.Items.Clear()
                ComboBox8.Items.Clear()
                ComboBox9.Items.Clear()
                ComboBox10.Items.Clear()
                ComboBox3.Items.Clear()

                DateTimePicker1.Value = Now

                ' Cleared after the picker is set, which overrides any text ValueChanged put
                ' there. The label stays blank until the date changes.
                Label2.Text = ""

                DateTimePicker2.Value = Now
                Label23.Text = ""
                Label12.Text = ""
                Label13.Text = ""
                ComboBox4.Text = "اخلاء متوقع"
                TextBox4.Text = ""
                Label28.Text = ""
            End If
        Catch ex As Exception
            MsgBox(ex.Message(), MsgBoxStyle.Exclamation, "DorroRio - A4018")
        End Try
    End Sub

    ''' <summary>
    ''' Deletes every row of the table whose named column equals the value. The column name is
    ''' joined into the text and the value is a parameter. The query does not filter on taa18.
    ''' Errors are shown and not thrown again, so the caller's Catch does not run for database
    ''' failures.
    ''' </summary>
    Sub delet_record4(table_name As String, t1 As String, t2 As String)
        oCmd = New SqlClient.SqlCommand
        oCmd.Connection = New SqlClient.SqlConnection(CSUD)
        Dim strg As String = "delete from " & table_name & " where " & t1 & " = @value "
        Dim ocmd1 As SqlClient.SqlCommand
        ocmd1 = New SqlClient.SqlCommand(strg, oCmd.Connection)
        ocmd1.Parameters.AddWithValue("@value", If(t2, ""))
        Try
            oCmd.Connection.Open()
            ocmd1.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message(), MsgBoxStyle.Exclamation, "DorroRio - A4019")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
    Private Sub ToolStripButton3_Click(sender As Object, e As EventArgs) Handles ToolStripButton3.Click
        Try
            Dim del_ms As MsgBoxResult
            del_ms = MessageBox.Show("هل تريد حذف هذه البطاقة بالتأكيد", "تنبيه", MessageBoxButtons.OKCancel,
                                        MessageBoxIcon.Information, MessageBoxDefaultButton.Button1,
                       MessageBoxOptions.RightAlign)
            If del_ms <> DialogResult.OK Then
                Exit Sub
            End If
            ' Deletes by bba, the number of the card on screen.
            delet_record4("drarador32", "taa01", bba)
        Catch ex As Exception
            MsgBox(ex.Message(), MsgBoxStyle.Exclamation, "DorroRio - A4020")
        End Try
    End Sub

    ''' <summary>
    ''' Loads the first card in ascending taa01 order, or opens a blank card when no visible card
    ''' exists.
    ''' </summary>
    Private Sub ToolStripButton6_Click(sender As Object, e As EventArgs) Handles ToolStripButton6.Click
        Try
            Dim t1 As String
            strSQL2 = "select * from drarador32 where taa18 = '1' order by taa01"
            data_adapter2 = New SqlClient.SqlDataAdapter(strSQL2, CSUD)
            data_set2 = New DataSet
            data_adapter2.Fill(data_set2)

            kk2 = data_set2.Tables(0).Rows.Count - 1
            If kk2 >= 0 Then
                data_row2 = data_set2.Tables(0).Rows(0)

                t1 = Val(data_row2.Item("taa01"))
                lod_card(t1)
            Else
                ToolStripButton1_Click(sender, e)
            End If
        Catch ex As Exception
            MsgBox(ex.Message(), MsgBoxStyle.Exclamation, "DorroRio - A4021")
        End Try
    End Sub

    ''' <summary>
    ''' Moves back one number. If the card shows 5, card 4 is requested, and if 4 does not exist
    ''' lod_card shows the not-found state. A result below 1, including text that Val reads as 0,
    ''' loads the first card instead. An empty table leaves the form unchanged.
    ''' </summary>
    Private Sub ToolStripButton7_Click(sender As Object, e As EventArgs) Handles ToolStripButton7.Click
        Try
            Dim C2 As Integer

            C2 = Val(ToolStripTextBox1.Text.Trim)
            C2 -= 1
            If C2 < 1 Then
                strSQL2 = "select * from drarador32 where taa18 = '1' order by taa01"
                data_adapter2 = New SqlClient.SqlDataAdapter(strSQL2, CSUD)
                data_set2 = New DataSet
                data_adapter2.Fill(data_set2)

                kk2 = data_set2.Tables(0).Rows.Count - 1
                If kk2 >= 0 Then
                    data_row2 = data_set2.Tables(0).Rows(0)
                    lod_card(Val(data_row2.Item("taa01")))
                End If
            Else
                lod_card(C2)
            End If
        Catch ex As Exception
            MsgBox(ex.Message(), MsgBoxStyle.Exclamation, "DorroRio - A4022")
        End Try
    End Sub

    ''' <summary>
    ''' Moves forward one number but never past the highest. If the card shows 7 and the last card
    ''' is 7, C2 is 8, so card 7 is loaded again. A gap, such as a deleted card 4 after card 3,
    ''' gives the not-found state.
    ''' </summary>
    Private Sub ToolStripButton8_Click(sender As Object, e As EventArgs) Handles ToolStripButton8.Click
        Try
            Dim C2 As Integer
            Dim max As Integer
            C2 = Val(ToolStripTextBox1.Text.Trim)
            C2 += 1

            strSQL2 = "select * from drarador32 where taa18 = '1' order by taa01"
            data_adapter2 = New SqlClient.SqlDataAdapter(strSQL2, CSUD)
            data_set2 = New DataSet
            data_adapter2.Fill(data_set2)

            kk2 = data_set2.Tables(0).Rows.Count - 1
            If kk2 >= 0 Then
                data_row2 = data_set2.Tables(0).Rows(kk2)
                ' The highest number is taken from the last row of the ascending sort.
                max = data_row2.Item("taa01")
            Else
                ToolStripButton1_Click(sender, e)
                Exit Sub
            End If

            If C2 > max Then
                lod_card(max)
            Else
                lod_card(C2)
            End If
        Catch ex As Exception
            MsgBox(ex.Message(), MsgBoxStyle.Exclamation, "DorroRio - A4023")
        End Try
    End Sub

    ''' <summary>
    ''' Loads the card with the highest number, or opens a blank card when no visible card exists.
    ''' </summary>
    Private Sub ToolStripButton9_Click(sender As Object, e As EventArgs) Handles ToolStripButton9.Click
        Try
            Dim t1 As String
            strSQL2 = "select * from drarador32 where taa18 = '1' order by taa01"
            data_adapter2 = New SqlClient.SqlDataAdapter(strSQL2, CSUD)
            data_set2 = New DataSet
            data_adapter2.Fill(data_set2)

            kk2 = data_set2.Tables(0).Rows.Count - 1
            If kk2 >= 0 Then
                data_row2 = data_set2.Tables(0).Rows(kk2)

                t1 = Val(data_row2.Item("taa01"))
                lod_card(t1)
            Else
                ToolStripButton1_Click(sender, e)
            End If
        Catch ex As Exception
            MsgBox(ex.Message(), MsgBoxStyle.Exclamation, "DorroRio - A4024")
        End Try
    End Sub
#End Region
    ''' <summary>
    ''' Sets taa02 to taa50 from t2 to t50 on every row whose taa01 equals t1, using the same string
    ''' parameters as insert_record04. Errors are shown and thrown again, just as in
    ''' insert_record04, so the caller skips its success message.
    ''' </summary>
    Sub update_record1(table_name As String, t1 As String, t2 As String, t3 As String, t4 As String, t5 As String, t6 As String, t7 As String, t8 As String, t9 As String,
                        t10 As String, t11 As String, t12 As String, t13 As String, t14 As String, t15 As String, t16 As String, t17 As String, t18 As String, t19 As String,
                        t20 As String, t21 As String, t22 As String, t23 As String, t24 As String, t25 As String, t26 As String, t27 As String, t28 As String, t29 As String,
                        t30 As String, t31 As String, t32 As String, t33 As String, t34 As String, t35 As String, t36 As String, t37 As String, t38 As String, t39 As String,
                        t40 As String, t41 As String, t42 As String, t43 As String, t44 As String, t45 As String, t46 As String, t47 As String, t48 As String, t49 As String,
                        t50 As String)
        oCmd = New SqlClient.SqlCommand
        oCmd.Connection = New SqlClient.SqlConnection(CSUD)
        Dim strg As String
        strg = "update " & table_name & " set taa02 = @t2" &
            ", taa03 = @t3, taa04 = @t4, taa05 = @t5, taa06 = @t6" &
            ", taa07 = @t7, taa08 = @t8, taa09 = @t9, taa10 = @t10" &
            ", taa11 = @t11,taa12 = @t12, taa13 = @t13, taa14 = @t14" &
            ", taa15 = @t15, taa16 = @t16, taa17 = @t17, taa18 = @t18" &
            ", taa19 = @t19, taa20 = @t20, taa21 = @t21,taa22 = @t22" &
            ", taa23 = @t23, taa24 = @t24, taa25 = @t25, taa26 = @t26" &
            ", taa27 = @t27, taa28 = @t28, taa29 = @t29, taa30 = @t30" &
            ", taa31 = @t31,taa32 = @t32, taa33 = @t33, taa34 = @t34" &
            ", taa35 = @t35, taa36 = @t36, taa37 = @t37, taa38 = @t38" &
            ", taa39 = @t39, taa40 = @t40,taa41 = @t41,taa42 = @t42" &
            ", taa43 = @t43, taa44 = @t44, taa45 = @t45, taa46 = @t46" &
            ", taa47 = @t47, taa48 = @t48, taa49 = @t49, taa50 = @t50" &
            "  where taa01 = @t1"

        Dim ocmd1 As SqlClient.SqlCommand
        ocmd1 = New SqlClient.SqlCommand(strg, oCmd.Connection)
        Dim values() As String = {t1, t2, t3, t4, t5, t6, t7, t8, t9, t10, t11, t12, t13, t14, t15, t16, t17, t18, t19, t20,
                                  t21, t22, t23, t24, t25, t26, t27, t28, t29, t30, t31, t32, t33, t34, t35, t36, t37, t38, t39, t40,
                                  t41, t42, t43, t44, t45, t46, t47, t48, t49, t50}
        For i As Integer = 0 To values.Length - 1
            ocmd1.Parameters.AddWithValue("@t" & (i + 1), If(values(i), ""))
        Next
        Try
            oCmd.Connection.Open()
            ocmd1.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message(), MsgBoxStyle.Exclamation, "DorroRio - A4025")
            Throw
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Finds the property by its taa05 value and fills the form as the ComboBox1 path does. Here
    ''' the contract search runs only inside the single-match branch, so no contract lookup happens
    ''' when there is no match or several.
    ''' </summary>
    Private Sub ComboBox2_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox2.SelectedIndexChanged
        Try


            nnr = ComboBox2.Text.Trim()
            strSQL4 = "select * from qq1 where taa05 = @taa05 "
            data_adapter4 = New SqlClient.SqlDataAdapter(strSQL4, CSUD)
            data_adapter4.SelectCommand.Parameters.AddWithValue("@taa05", nnr)
            data_set4 = New DataSet
            data_adapter4.Fill(data_set4)

            kk4 = data_set4.Tables(0).Rows.Count - 1
            If kk4 = 0 Then
                data_row4 = data_set4.Tables(0).Rows(kk4)
                ComboBox1.Text = Val(data_row4.Item("taa01"))
                Label28.Text = ComboBox1.Text

                ComboBox2.Text = data_row4.Item("taa05")
                ComboBox5.Text = data_row4.Item("taa02")
                Label20.Text = data_row4.Item("taa02")

                ComboBox7.Text = data_row4.Item("taa03")
                Label24.Text = data_row4.Item("taa03")

                ComboBox8.Text = data_row4.Item("taa04")
                Label30.Text = data_row4.Item("taa04")

                ComboBox9.Text = data_row4.Item("taa138")
                Label26.Text = data_row4.Item("taa138")

                ComboBox10.Text = data_row4.Item("taa139")
                Label34.Text = data_row4.Item("taa139")

                ComboBox3.Text = data_row4.Item("taa192")
                Label32.Text = data_row4.Item("taa192")
                Label10.Text = data_row4.Item("taa06")

                Dim cont As String = "رأس"

                strSQL3 = "select * from drarador012 where taa09 = '" & Val(data_row4.Item("taa01")) & "' and taa28 = '" & cont & " 'and taa88 ='0' order by taa15"
                data_adapter3 = New SqlClient.SqlDataAdapter(strSQL3, CSUD)
                data_set3 = New DataSet
                data_adapter3.Fill(data_set3)

                kk3 = data_set3.Tables(0).Rows.Count - 1
                If kk3 >= 0 Then
                    data_row3 = data_set3.Tables(0).Rows(kk3)

                    Label12.Text = data_row3.Item("taa03")
                    Label13.Text = Val(data_row3.Item("taa01"))

                    Label18.Text = data_row3.Item("taa30")

                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message(), MsgBoxStyle.Exclamation, "DorroRio - A4026")
        End Try

    End Sub
    ''' <summary>
    ''' Rebuilds the second and third levels under the chosen first-level value. Rows with taa12 = 2
    ''' give their taa02 to ComboBox7. Rows with taa12 = 3 give their taa03 to ComboBox8, with
    ''' consecutive repeats dropped. This runs on leaving the box, so text typed by hand also takes
    ''' effect.
    ''' </summary>
    Private Sub ComboBox5_Leave(sender As Object, e As EventArgs) Handles ComboBox5.Leave
        Try
            ComboBox7.Items.Clear()
            strSQL1 = "select * from qq2 where taa01 = @taa01 and taa12 = 2 order by taa02"
            data_adapter1 = New SqlClient.SqlDataAdapter(strSQL1, CSUD)
            data_adapter1.SelectCommand.Parameters.AddWithValue("@taa01", ComboBox5.Text.Trim)
            data_set1 = New DataSet
            data_adapter1.Fill(data_set1)

            kk1 = data_set1.Tables(0).Rows.Count - 1
            For k As Integer = 0 To kk1
                If k = 0 Then ComboBox7.Items.Clear()
                data_row1 = data_set1.Tables(0).Rows(k)

                nnc = data_row1.Item("taa02")
                ComboBox7.Items.Add(nnc)
            Next
            ComboBox8.Items.Clear()
            strSQL1 = "select * from qq2 where taa01 = @taa01 and taa12 =3 order by taa03"
            data_adapter1 = New SqlClient.SqlDataAdapter(strSQL1, CSUD)
            data_adapter1.SelectCommand.Parameters.AddWithValue("@taa01", ComboBox5.Text.Trim)
            data_set1 = New DataSet
            data_adapter1.Fill(data_set1)

            kk1 = data_set1.Tables(0).Rows.Count - 1
            For k As Integer = 0 To kk1

                data_row1 = data_set1.Tables(0).Rows(k)
                ' The same repeat skip as in Form154_Load, which depends on the sort by taa03.
                If k = 0 Then
                    ComboBox8.Items.Clear()
                    nnc = data_row1.Item("taa03")
                    ComboBox8.Items.Add(nnc)
                    nnc1 = nnc
                Else
                    nnc = data_row1.Item("taa03")
                    If nnc1 <> nnc Then
                        ComboBox8.Items.Add(nnc)
                        nnc1 = nnc
                    End If
                End If
            Next
        Catch ex As Exception
            MsgBox(ex.Message(), MsgBoxStyle.Exclamation, "DorroRio - A4027")
        End Try
    End Sub

    ''' <summary>
    ''' Builds the fourth level (taa12 = 4, listing taa04) under ComboBox5 and ComboBox8. When
    ''' ComboBox7 is blank, the query requires taa02 to be an empty string. Otherwise taa02 must
    ''' equal ComboBox7.
    ''' </summary>
    Private Sub ComboBox8_Leave(sender As Object, e As EventArgs) Handles ComboBox8.Leave
        Try
            ComboBox9.Items.Clear()
            If ComboBox7.Text.Trim = "" Then
                strSQL1 = "select * from qq2 where taa01 = @taa01 and taa02 = '' and taa03 = " &
                      "@taa03 and taa12 =4 order by taa04"
                data_adapter1 = New SqlClient.SqlDataAdapter(strSQL1, CSUD)
                data_adapter1.SelectCommand.Parameters.AddWithValue("@taa01", ComboBox5.Text.Trim)
                data_adapter1.SelectCommand.Parameters.AddWithValue("@taa03", ComboBox8.Text.Trim)
                data_set1 = New DataSet
                data_adapter1.Fill(data_set1)

                kk1 = data_set1.Tables(0).Rows.Count - 1
                For k As Integer = 0 To kk1
                    data_row1 = data_set1.Tables(0).Rows(k)

                    nnc = data_row1.Item("taa04")
                    If k = 0 Then ComboBox9.Items.Clear()
                    ComboBox9.Items.Add(nnc)
                Next
            Else
                strSQL1 = "select * from qq2 where taa01 = @taa01 and taa02 = " &
                        "@taa02 and taa03 = @taa03 and taa12 =4 order by taa04"
                data_adapter1 = New SqlClient.SqlDataAdapter(strSQL1, CSUD)
                data_adapter1.SelectCommand.Parameters.AddWithValue("@taa01", ComboBox5.Text.Trim)
                data_adapter1.SelectCommand.Parameters.AddWithValue("@taa02", ComboBox7.Text.Trim)
                data_adapter1.SelectCommand.Parameters.AddWithValue("@taa03", ComboBox8.Text.Trim)
                data_set1 = New DataSet
                data_adapter1.Fill(data_set1)

                kk1 = data_set1.Tables(0).Rows.Count - 1
                For k As Integer = 0 To kk1
                    data_row1 = data_set1.Tables(0).Rows(k)

                    nnc = data_row1.Item("taa04")
                    If k = 0 Then ComboBox9.Items.Clear()
                    ComboBox9.Items.Add(nnc)
                Next
            End If
        Catch ex As Exception
            MsgBox(ex.Message(), MsgBoxStyle.Exclamation, "DorroRio - A4028")
        End Try
    End Sub

    ''' <summary>
    ''' Builds the fifth level (taa12 = 5, listing taa05) under ComboBox5, ComboBox8 and ComboBox9.
    ''' When ComboBox7 is blank, taa02 is not filtered at all here, unlike in ComboBox8_Leave.
    ''' </summary>
    Private Sub ComboBox9_Leave(sender As Object, e As EventArgs) Handles ComboBox9.Leave
        Try
            ComboBox10.Items.Clear()
            If ComboBox7.Text.Trim = "" Then
                strSQL1 = "select * from qq2 where taa01 = @taa01 and taa03 = " &
                    "@taa03 and taa04 = @taa04 and taa12 =5 order by taa05"
                data_adapter1 = New SqlClient.SqlDataAdapter(strSQL1, CSUD)
                data_adapter1.SelectCommand.Parameters.AddWithValue("@taa01", ComboBox5.Text.Trim)
                data_adapter1.SelectCommand.Parameters.AddWithValue("@taa03", ComboBox8.Text.Trim)
                data_adapter1.SelectCommand.Parameters.AddWithValue("@taa04", ComboBox9.Text.Trim)
                data_set1 = New DataSet
                data_adapter1.Fill(data_set1)

                kk1 = data_set1.Tables(0).Rows.Count - 1
                For k As Integer = 0 To kk1
                    data_row1 = data_set1.Tables(0).Rows(k)

                    If k = 0 Then ComboBox10.Items.Clear()
                    nnc = data_row1.Item("taa05")
                    ComboBox10.Items.Add(nnc)
                Next
            Else
                strSQL1 = "select * from qq2 where taa01 = @taa01 and taa02 = " &
                    "@taa02 and taa03 = @taa03 and taa04 = " &
                          "@taa04 and taa12 =5 order by taa05"
                data_adapter1 = New SqlClient.SqlDataAdapter(strSQL1, CSUD)
                data_adapter1.SelectCommand.Parameters.AddWithValue("@taa01", ComboBox5.Text.Trim)
                data_adapter1.SelectCommand.Parameters.AddWithValue("@taa02", ComboBox7.Text.Trim)
                data_adapter1.SelectCommand.Parameters.AddWithValue("@taa03", ComboBox8.Text.Trim)
                data_adapter1.SelectCommand.Parameters.AddWithValue("@taa04", ComboBox9.Text.Trim)
                data_set1 = New DataSet
                data_adapter1.Fill(data_set1)

                kk1 = data_set1.Tables(0).Rows.Count - 1
                For k As Integer = 0 To kk1
                    data_row1 = data_set1.Tables(0).Rows(k)

                    If k = 0 Then ComboBox10.Items.Clear()
                    nnc = data_row1.Item("taa05")
                    ComboBox10.Items.Add(nnc)
                Next
            End If
        Catch ex As Exception
            MsgBox(ex.Message(), MsgBoxStyle.Exclamation, "DorroRio - A4029")
        End Try
    End Sub

    ''' <summary>
    ''' Keeps Label2 in step with the picker through ching_date, using the same date text format as
    ''' save.
    ''' </summary>
    Private Sub DateTimePicker1_ValueChanged(sender As Object, e As EventArgs) Handles DateTimePicker1.ValueChanged
        Dim date_1 As String
        date_1 = Format(DateTimePicker1.Value, "yyyy/MM/dd")
        Label2.Text = ching_date(date_1)
    End Sub
    Private Sub DateTimePicker2_ValueChanged(sender As Object, e As EventArgs) Handles DateTimePicker2.ValueChanged
        Dim date_1 As String
        date_1 = Format(DateTimePicker2.Value, "yyyy/MM/dd")
        Label23.Text = ching_date(date_1)
    End Sub
    ''' <summary>
    ''' Converts "yyyy/MM/dd" text to display text according to d_type_last. Values 10, 1, 12 and 2
    ''' use the month walk over HDateSequence, and values 6, 0 and 23 use a Gregorian en-US format.
    ''' Any other value returns Nothing. On an error a message is shown and Nothing is returned, so
    ''' the label the caller sets becomes empty.
    ''' </summary>
    Function ching_date(t1 As String)
        Dim date_1 As String = Nothing
        Try
            ' A temporary picker turns the text into a Date through its Value property. Text that
            ' cannot be converted, or a date outside the picker's allowed range, throws and is
            ' caught below.
            Dim date_pik As New DateTimePicker
            date_pik.Value = t1

            If d_type_last = 10 Or d_type_last = 1 Or d_type_last = 12 Or d_type_last = 2 Then
                Dim StrCar As Integer = 0
                ' The day count is inclusive: StartDate itself gives 1 and the next day gives 2.
                Dim RemDays As Integer = CInt(DateDiff(DateInterval.Day, CDate(StartDate), date_pik.Value) + 1)
                ' Each pass removes one month of 29 plus its digit, and stops once the remainder
                ' fits the current month. A date before StartDate gives zero or less, so the loop
                ' does not run. A date past the end of the string makes the index throw, which is
                ' caught.
                While RemDays > (29 + Val(HDateSequence(StrCar)))
                    RemDays -= (29 + Val(HDateSequence(StrCar)))
                    StrCar += 1
                End While
                ' The year is 1301 plus whole runs of twelve, the month is the remainder plus one,
                ' and the day is what is left. For example, StrCar 14 and RemDays 5 give
                ' "1302/03/05".
                date_1 = CStr(1301 + StrCar \ 12) & "/" & Format(StrCar Mod 12 + 1, "00") & "/" & Format(RemDays, "00")
            ElseIf d_type_last = 6 Or d_type_last = 0 Or d_type_last = 23 Then
                date_1 = melady(date_pik.Value, "yyyy/MM/dd")
            End If

            ching_date = date_1

        Catch ex As Exception
            MsgBox(ex.Message(), MsgBoxStyle.Exclamation, "DorroRio - A4030")
        End Try
    End Function
    ''' <summary>
    ''' The en-US culture fixes the Gregorian calendar and renders the "/" in the pattern as a
    ''' slash, whatever the thread's current culture. With no format, the culture's general pattern
    ''' is used.
    ''' </summary>
    Function melady(gDate As Date, Optional format As String = Nothing) As String
        Return gDate.ToString(format, New System.Globalization.CultureInfo("en-US"))
    End Function

    Private Sub ComboBox7_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox7.SelectedIndexChanged

    End Sub

    ''' <summary>
    ''' Choosing a first-level value refills only ComboBox7 here. ComboBox8 is filled only by
    ''' ComboBox5_Leave.
    ''' </summary>
    Private Sub ComboBox5_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox5.SelectedIndexChanged
        Try
            ComboBox7.Items.Clear()
            strSQL1 = "select * from qq2 where taa01 = @taa01 and taa12 =2 order by taa03"
            data_adapter1 = New SqlClient.SqlDataAdapter(strSQL1, CSUD)
            data_adapter1.SelectCommand.Parameters.AddWithValue("@taa01", ComboBox5.Text.Trim)
            data_set1 = New DataSet
            data_adapter1.Fill(data_set1)

            kk1 = data_set1.Tables(0).Rows.Count - 1
            For k As Integer = 0 To kk1
                data_row1 = data_set1.Tables(0).Rows(k)

                nnc = data_row1.Item("taa02")
                ComboBox7.Items.Add(nnc)
            Next
        Catch ex As Exception
            MsgBox(ex.Message(), MsgBoxStyle.Exclamation, "DorroRio - A4062")
        End Try
    End Sub

    ''' <summary>
    ''' Lists taa192 from qq1 rows that match the four chosen levels, mapping ComboBox7, ComboBox8,
    ''' ComboBox9 and ComboBox10 to taa03, taa04, taa138 and taa139.
    ''' </summary>
    Private Sub ComboBox10_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox10.SelectedIndexChanged
        Try
            ComboBox3.Items.Clear()
            strSQL1 = "select * from qq1 where taa03 = @taa03 and taa04 = @taa04 and taa138 = @taa138 and taa139 = @taa139 order by taa192"
            data_adapter1 = New SqlClient.SqlDataAdapter(strSQL1, CSUD)
            data_adapter1.SelectCommand.Parameters.AddWithValue("@taa03", ComboBox7.Text.Trim)
            data_adapter1.SelectCommand.Parameters.AddWithValue("@taa04", ComboBox8.Text.Trim)
            data_adapter1.SelectCommand.Parameters.AddWithValue("@taa138", ComboBox9.Text.Trim)
            data_adapter1.SelectCommand.Parameters.AddWithValue("@taa139", ComboBox10.Text.Trim)
            data_set1 = New DataSet
            data_adapter1.Fill(data_set1)

            kk1 = data_set1.Tables(0).Rows.Count - 1
            For k As Integer = 0 To kk1
                data_row1 = data_set1.Tables(0).Rows(k)

                nnc = data_row1.Item("taa192")
                ComboBox3.Items.Add(nnc)
            Next
        Catch ex As Exception
            MsgBox(ex.Message(), MsgBoxStyle.Exclamation, "DorroRio - A4063")
        End Try
    End Sub

    ''' <summary>
    ''' Finds the qq1 row by taa04, taa138, taa139 and taa192; ComboBox7 is not part of this match.
    ''' The form is filled, and the contract search run, only when exactly one row matches.
    ''' </summary>
    Private Sub ComboBox3_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox3.SelectedIndexChanged
        Try


            nnr = ComboBox2.Text.Trim()
            strSQL4 = "select * from qq1 where taa04 = @taa04 and taa138 = @taa138 and taa139 = @taa139 and taa192 = @taa192 "
            data_adapter4 = New SqlClient.SqlDataAdapter(strSQL4, CSUD)
            data_adapter4.SelectCommand.Parameters.AddWithValue("@taa04", ComboBox8.Text.Trim)
            data_adapter4.SelectCommand.Parameters.AddWithValue("@taa138", ComboBox9.Text.Trim)
            data_adapter4.SelectCommand.Parameters.AddWithValue("@taa139", ComboBox10.Text.Trim)
            data_adapter4.SelectCommand.Parameters.AddWithValue("@taa192", ComboBox3.Text.Trim)
            data_set4 = New DataSet
            data_adapter4.Fill(data_set4)

            kk4 = data_set4.Tables(0).Rows.Count - 1
            If kk4 = 0 Then
                data_row4 = data_set4.Tables(0).Rows(kk4)
                ComboBox1.Text = Val(data_row4.Item("taa01"))
                Label28.Text = ComboBox1.Text

                ComboBox2.Text = data_row4.Item("taa05")
                ComboBox5.Text = data_row4.Item("taa02")
                Label20.Text = data_row4.Item("taa02")

                ComboBox7.Text = data_row4.Item("taa03")
                Label24.Text = data_row4.Item("taa03")

                ComboBox8.Text = data_row4.Item("taa04")
                Label30.Text = data_row4.Item("taa04")

                ComboBox9.Text = data_row4.Item("taa138")
                Label26.Text = data_row4.Item("taa138")

                ComboBox10.Text = data_row4.Item("taa139")
                Label34.Text = data_row4.Item("taa139")

                ComboBox3.Text = data_row4.Item("taa192")
                Label32.Text = data_row4.Item("taa192")
                Label10.Text = data_row4.Item("taa06")

                Dim cont As String = "رأس"

                strSQL3 = "select * from drarador012 where taa09 = '" & Val(data_row4.Item("taa01")) & "' and taa28 = '" & cont & "'and taa88 =0 order by taa15"
                data_adapter3 = New SqlClient.SqlDataAdapter(strSQL3, CSUD)
                data_set3 = New DataSet
                data_adapter3.Fill(data_set3)

                kk3 = data_set3.Tables(0).Rows.Count - 1
                If kk3 >= 0 Then
                    data_row3 = data_set3.Tables(0).Rows(kk3)

                    Label12.Text = data_row3.Item("taa03")
                    Label13.Text = Val(data_row3.Item("taa01"))

                    Label18.Text = data_row3.Item("taa30")

                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message(), MsgBoxStyle.Exclamation, "DorroRio - A4064")
        End Try

    End Sub

    ''' <summary>
    ''' Label13 holds the contract number from the last contract search or the loaded card's taa20,
    ''' and is empty on a blank card. It is stored in i_contract before Form110 is shown.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Try
            i_contract = Label13.Text

            Dim m As New Form110
            m.Show()

        Catch ex As Exception
            MsgBox(ex.Message(), MsgBoxStyle.Exclamation, "DorroRio - A4130")
        End Try
    End Sub
End Class
