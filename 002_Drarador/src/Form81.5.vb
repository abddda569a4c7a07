' Part of Form81 that loads record data from SQL Server into the form's text boxes and combo
' boxes, and offers general helpers that insert, update or delete rows in a table named by the
' caller. Reads go through a SqlDataAdapter into a fresh DataSet, and the last row of the result
' is the one shown. Each write helper opens a new SqlConnection from one of the connection strings
' CSLSD, CSAD or CSSSD, binds the values as parameters and closes the connection in Finally. Event
' handlers keep the towak1 code and its labels in step with the checked radio button. They also
' show a hint label whenever one of three inputs is two characters or shorter, then call chrty1.
Imports System.Data.SqlClient

Partial Public Class Form81
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Adapter, row and SQL text used only by ld5201; they are form fields, so each call replaces
    ''' the objects from the previous call.
    ''' </summary>
    Dim data_adapter301 As SqlDataAdapter
    Dim data_row301 As DataRow
    Dim strSQL301 As String
    ''' <summary>
    ''' Index of the last row in ld5201's result, or -1 when the query returned no rows.
    ''' </summary>
    Dim kk301 As Integer
    ''' <summary>
    ''' towak1 holds the two-letter code chosen by the radio-button handlers; fgh11 fills dttt20 to
    ''' dttt25 from columns taa02 to taa07.
    ''' </summary>
    Public towak1, dttt20, dttt21, dttt22, dttt23, dttt24, dttt25 As String

    ''' <summary>
    ''' Fills the form from the dra002 row whose taa12 equals t1, or resets the inputs to defaults
    ''' when no row matches; an empty t1 returns without touching the form. Any error, including a
    ''' database null that cannot become text, is shown in a message box.
    ''' </summary>
    Private Sub fghtyh10(t1 As String)
        Try
            If t1 = "" Then
                Exit Sub
            End If
            ' Rows come back with taa01 descending and the code then takes the last one, so the
            ' row shown has the smallest taa01; for taa01 values 9, 5 and 2, the row with 2 is
            ' used.
            strSQL1 = "select * from " & dra002 & " where taa12 = @taa12 order by taa01 DESC"
            data_adapter1 = New SqlDataAdapter(strSQL1, CSAD)
            data_adapter1.SelectCommand.Parameters.AddWithValue("@taa12", t1)
            data_set1 = New DataSet
            data_adapter1.Fill(data_set1)
            ' Count minus one gives the last row's index; an empty result gives -1 and selects the
            ' reset branch.
            kk1 = data_set1.Tables(0).Rows.Count - 1
            If kk1 >= 0 Then
                data_row1 = data_set1.Tables(0).Rows(kk1)
                ' Setting these Text properties raises TextChanged, so the ComboBox7, ComboBox6
                ' and TextBox6 assignments below also run their handlers and chrty1 while the form
                ' is being filled.
                TextBox4.Text = data_row1("taa02")
                TextBox5.Text = data_row1("taa03")
                ComboBox7.Text = data_row1("taa25")
                ComboBox2.Text = data_row1("taa04")
                ComboBox3.Text = data_row1("taa05")

                ComboBox6.Text = data_row1("taa23")
                TextBox6.Text = data_row1("taa24")

                TextBox9.Text = data_row1("taa06")
                TextBox8.Text = data_row1("taa07")

                TextBox10.Text = data_row1("taa09")

                ' taa21 codes 11 to 16 pick ComboBox5 items 1 to 6, so "13" selects Items(3). Any
                ' other value leaves ComboBox5 as it was, and a list with too few items throws
                ' into the Catch.
                If data_row1("taa21") = "11" Then

                    ComboBox5.Text = ComboBox5.Items(1)

                ElseIf data_row1("taa21") = "12" Then

                    ComboBox5.Text = ComboBox5.Items(2)

                ElseIf data_row1("taa21") = "13" Then

                    ComboBox5.Text = ComboBox5.Items(3)

                ElseIf data_row1("taa21") = "14" Then

                    ComboBox5.Text = ComboBox5.Items(4)

                ElseIf data_row1("taa21") = "15" Then

                    ComboBox5.Text = ComboBox5.Items(5)

                ElseIf data_row1("taa21") = "16" Then

                    ComboBox5.Text = ComboBox5.Items(6)

                End If

                ' The three known taa11 texts map to ComboBox4 items 1 to 3, so item 0 is never
                ' chosen here; any other text leaves the box unchanged.
                If data_row1("taa11") = "Online" Then

                    ComboBox4.Text = ComboBox4.Items(1)

                ElseIf data_row1("taa11") = "Fixed" Then

                    ComboBox4.Text = ComboBox4.Items(2)

                ElseIf data_row1("taa11") = "USB" Then

                    ComboBox4.Text = ComboBox4.Items(3)

                End If

                ' Disabled when a record was found; the no-record branch below disables it as
                ' well.
                ButtonX6.Enabled = False

            Else

                TextBox4.Text = ""
                TextBox5.Text = ""
                ComboBox7.Text = ""
                ' Throws if ComboBox2 has no items; that exception goes to the outer Catch and
                ' stops the reset part way through.
                ComboBox2.Text = ComboBox2.Items(0)

                ' TextBox9 gets the fixed string for whichever ComboBox2 text matches. With no
                ' match it keeps its prior value, because the reset does not clear it.
                If ComboBox2.Text = "السعودية" Then

                    TextBox9.Text = "966"

                ElseIf ComboBox2.Text = "الإمارات" Then

                    TextBox9.Text = "971"

                ElseIf ComboBox2.Text = "البحرين" Then

                    TextBox9.Text = "973"

                ElseIf ComboBox2.Text = "قطر" Then

                    TextBox9.Text = "974"

                ElseIf ComboBox2.Text = "الكويت" Then

                    TextBox9.Text = "965"

                ElseIf ComboBox2.Text = "سلطنة عمان" Then

                    TextBox9.Text = "968"

                ElseIf ComboBox2.Text = "مصر" Then

                    TextBox9.Text = "20"
                ElseIf ComboBox2.Text = "سورية" Then

                    TextBox9.Text = "963"
                End If

                ' Wrapped on its own so that an empty ComboBox3 list does not abort the remaining
                ' resets.
                Try

                    ComboBox3.Text = ComboBox3.Items(0)

                Catch ex As Exception

                End Try

                ComboBox6.Text = ""
                TextBox6.Text = ""

                TextBox8.Text = ""
                TextBox10.Text = ""

                ' ComboBox4 item 1 is the same item the "Online" mapping above selects, and
                ' ComboBox5 item 3 is the one taa21 code 13 selects.
                ComboBox4.Text = ComboBox4.Items(1)
                ComboBox5.Text = ComboBox5.Items(3)

                ButtonX6.Enabled = False
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A5649")

        End Try
    End Sub

    ''' <summary>
    ''' Reads every row of drf001, copies taa02 to taa07 of the last row into dttt20 to dttt25, and
    ''' returns dttt20. With no rows, the fields keep their earlier values and the earlier dttt20 is
    ''' returned. After an error, a message is shown and the function returns Nothing, because no
    ''' result was assigned.
    ''' </summary>
    Public Function fgh11()
        Try
            strSQL1 = "select * from " & drf001 & " "
            data_adapter1 = New SqlDataAdapter(strSQL1, CSAD)
            data_set1 = New DataSet
            data_adapter1.Fill(data_set1)
            kk1 = data_set1.Tables(0).Rows.Count - 1
            If kk1 >= 0 Then
                data_row1 = data_set1.Tables(0).Rows(kk1)

                dttt20 = data_row1("taa02")

                dttt21 = data_row1("taa03")

                dttt22 = data_row1("taa04")

                dttt23 = data_row1("taa05")

                dttt24 = data_row1("taa06")

                dttt25 = data_row1("taa07")

            End If
            fgh11 = dttt20
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A5661")
        End Try
    End Function


    ''' <summary>
    ''' Updates the row of table_name whose serial equals seer, setting 60 columns at once.
    ''' Odd-numbered arguments are column names pasted into the SQL text, and each even-numbered
    ''' argument is the value for the column name just before it. Errors are caught and dropped, so
    ''' the caller cannot tell whether the row changed.
    ''' </summary>
    Public Sub update_record25(table_name As String, seer As Integer, t1 As String, t2 As String, t3 As String, t4 As String, t5 As String, t6 As String, t7 As String, t8 As String, t9 As String, t10 As String, t11 As String, t12 As String, t13 As String, t14 As String, t15 As String, t16 As String, t17 As String, t18 As String, t19 As String, t20 As String, t21 As String, t22 As String, t23 As String, t24 As String, t25 As String, t26 As String, t27 As String, t28 As String, t29 As String, t30 As String, t31 As String, t32 As String, t33 As String, t34 As String, t35 As String, t36 As String, t37 As String, t38 As String, t39 As String, t40 As String, t41 As String, t42 As String, t43 As String, t44 As String, t45 As String, t46 As String, t47 As String, t48 As String, t49 As String, t50 As String, t51 As String, t52 As String, t53 As String, t54 As String, t55 As String, t56 As String, t57 As String, t58 As String, t59 As String, t60 As String, t61 As String, t62 As String, t63 As String, t64 As String, t65 As String, t66 As String, t67 As String, t68 As String, t69 As String, t70 As String, t71 As String, t72 As String, t73 As String, t74 As String, t75 As String, t76 As String, t77 As String, t78 As String, t79 As String, t80 As String, t81 As String, t82 As String, t83 As String, t84 As String, t85 As String, t86 As String, t87 As String, t88 As String, t89 As String, t90 As String, t91 As String, t92 As String, t93 As String, t94 As String, t95 As String, t96 As String, t97 As String, t98 As String, t99 As String, t100 As String, t101 As String, t102 As String, t103 As String, t104 As String, t105 As String, t106 As String, t107 As String, t108 As String, t109 As String, t110 As String, t111 As String, t112 As String, t113 As String, t114 As String, t115 As String, t116 As String, t117 As String, t118 As String, t119 As String, t120 As String)

        ' A new command and connection are made on each call and stored in the shared oCmd_CSLSD
        ' field; only its Connection is used, and the SQL runs through the local oCmd_1.
        oCmd_CSLSD = New SqlCommand
        oCmd_CSLSD.Connection = New SqlConnection(CSLSD)
        ' Column names are concatenated as given, so each odd argument must be a valid column of
        ' table_name; all 60 pairs appear in the text, so none can be left out.
        Dim cms_1 As String = "update " & table_name & " set " & t1 & " = @t2, " & t3 & " = @t4 ," & t5 & " = @t6," & t7 & " = @t8," & t9 & " = @t10," & t11 & " = @t12," & t13 & " = @t14," & t15 & " = @t16," & t17 & " = @t18," & t19 & " = @t20," & t21 & " = @t22," & t23 & " = @t24," & t25 & " = @t26," & t27 & " = @t28," & t29 & " = @t30," & t31 & " = @t32," & t33 & " = @t34," & t35 & " = @t36," & t37 & " = @t38," & t39 & " = @t40," & t41 & " = @t42," & t43 & " = @t44," & t45 & " = @t46," & t47 & " = @t48," & t49 & " = @t50," & t51 & " = @t52," & t53 & " = @t54," & t55 & " = @t56," & t57 & " = @t58," & t59 & " = @t60," & t61 & " = @t62," & t63 & " = @t64," & t65 & " = @t66," & t67 & " = @t68," & t69 & " = @t70," & t71 & " = @t72," & t73 & " = @t74," & t75 & " = @t76," & t77 & " = @t78," & t79 & " = @t80," & t81 & " = @t82," & t83 & " = @t84," & t85 & " = @t86," & t87 & " = @t88," & t89 & " = @t90," & t91 & " = @t92," & t93 & " = @t94," & t95 & " = @t96," & t97 & " = @t98," & t99 & " = @t100," & t101 & " = @t102," & t103 & " = @t104," & t105 & " = @t106," & t107 & " = @t108," & t109 & " = @t110," & t111 & " = @t112," & t113 & " = @t114," & t115 & " = @t116," & t117 & " = @t118," & t119 & " = @t120 where serial = @seer "
        Dim oCmd_1 As SqlCommand = New SqlCommand(cms_1, oCmd_CSLSD.Connection)
        ' Only the values go into this array, because the column names are already part of cms_1.
        Dim vals() As String = {t2, t4, t6, t8, t10, t12, t14, t16, t18, t20, t22, t24, t26, t28, t30, t32, t34, t36, t38, t40, t42, t44, t46, t48, t50, t52, t54, t56, t58, t60, t62, t64, t66, t68, t70, t72, t74, t76, t78, t80, t82, t84, t86, t88, t90, t92, t94, t96, t98, t100, t102, t104, t106, t108, t110, t112, t114, t116, t118, t120}
        For n As Integer = 0 To vals.Length - 1
            ' Index n binds the even parameter 2n+2: n=0 binds @t2, n=1 binds @t4 and n=59 binds
            ' @t120. A Nothing value is sent as an empty string.
            oCmd_1.Parameters.AddWithValue("@t" & (2 * n + 2), If(vals(n), ""))
        Next
        oCmd_1.Parameters.AddWithValue("@seer", CStr(seer))
        Try
            oCmd_CSLSD.Connection.Open()
            oCmd_1.ExecuteNonQuery()
        Catch ex As System.Exception
        Finally
            oCmd_CSLSD.Connection.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Inserts one row of 60 values into table_name on the CSLSD connection. The INSERT names no
    ''' columns, so the values must match the table's column order and count. Failures are dropped
    ''' without a message.
    ''' </summary>
    Public Sub insert_record25(table_name As String, t1 As String, t2 As String, t3 As String, t4 As String, t5 As String, t6 As String, t7 As String, t8 As String, t9 As String, t10 As String, t11 As String, t12 As String, t13 As String, t14 As String, t15 As String, t16 As String, t17 As String, t18 As String, t19 As String, t20 As String, t21 As String, t22 As String, t23 As String, t24 As String, t25 As String, t26 As String, t27 As String, t28 As String, t29 As String, t30 As String, t31 As String, t32 As String, t33 As String, t34 As String, t35 As String, t36 As String, t37 As String, t38 As String, t39 As String, t40 As String, t41 As String, t42 As String, t43 As String, t44 As String, t45 As String, t46 As String, t47 As String, t48 As String, t49 As String, t50 As String, t51 As String, t52 As String, t53 As String, t54 As String, t55 As String, t56 As String, t57 As String, t58 As String, t59 As String, t60 As String)
        oCmd_CSLSD = New SqlCommand
        oCmd_CSLSD.Connection = New SqlConnection(CSLSD)
        Dim oCmd_1 As SqlCommand = New SqlCommand("", oCmd_CSLSD.Connection)
        Try
            oCmd_CSLSD.Connection.Open()
            oCmd_1.CommandText = "insert into " & table_name & " values ( @t1,@t2,@t3,@t4,@t5,@t6,@t7,@t8,@t9,@t10,@t11,@t12,@t13,@t14,@t15,@t16,@t17,@t18,@t19,@t20,@t21,@t22,@t23,@t24,@t25,@t26,@t27,@t28,@t29,@t30,@t31,@t32,@t33,@t34,@t35,@t36,@t37,@t38,@t39,@t40,@t41,@t42,@t43,@t44,@t45,@t46,@t47,@t48,@t49,@t50,@t51,@t52,@t53,@t54,@t55,@t56,@t57,@t58,@t59,@t60 )"
            Dim vals() As String = {t1, t2, t3, t4, t5, t6, t7, t8, t9, t10, t11, t12, t13, t14, t15, t16, t17, t18, t19, t20, t21, t22, t23, t24, t25, t26, t27, t28, t29, t30, t31, t32, t33, t34, t35, t36, t37, t38, t39, t40, t41, t42, t43, t44, t45, t46, t47, t48, t49, t50, t51, t52, t53, t54, t55, t56, t57, t58, t59, t60}
            For n As Integer = 0 To vals.Length - 1
                ' n=0 binds @t1 to t1 and n=59 binds @t60 to t60; Nothing becomes an empty string.
                oCmd_1.Parameters.AddWithValue("@t" & (n + 1), If(vals(n), ""))
            Next
            oCmd_1.ExecuteNonQuery()
        Catch ex As System.Exception
        Finally
            oCmd_CSLSD.Connection.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Same positional insert with 50 values, but it uses the CSAD connection and reports failures
    ''' in a message box.
    ''' </summary>
    Public Sub insert_record26(table_name As String, t1 As String, t2 As String, t3 As String, t4 As String, t5 As String, t6 As String, t7 As String, t8 As String, t9 As String, t10 As String, t11 As String, t12 As String, t13 As String, t14 As String, t15 As String, t16 As String, t17 As String, t18 As String, t19 As String, t20 As String, t21 As String, t22 As String, t23 As String, t24 As String, t25 As String, t26 As String, t27 As String, t28 As String, t29 As String, t30 As String, t31 As String, t32 As String, t33 As String, t34 As String, t35 As String, t36 As String, t37 As String, t38 As String, t39 As String, t40 As String, t41 As String, t42 As String, t43 As String, t44 As String, t45 As String, t46 As String, t47 As String, t48 As String, t49 As String, t50 As String)
        oCmd_CSAD = New SqlCommand
        oCmd_CSAD.Connection = New SqlConnection(CSAD)
        Dim oCmd_1 As SqlCommand = New SqlCommand("", oCmd_CSAD.Connection)
        Try
            oCmd_CSAD.Connection.Open()
            oCmd_1.CommandText = "insert into " & table_name & " values ( @t1,@t2,@t3,@t4,@t5,@t6,@t7,@t8,@t9,@t10,@t11,@t12,@t13,@t14,@t15,@t16,@t17,@t18,@t19,@t20,@t21,@t22,@t23,@t24,@t25,@t26,@t27,@t28,@t29,@t30,@t31,@t32,@t33,@t34,@t35,@t36,@t37,@t38,@t39,@t40,@t41,@t42,@t43,@t44,@t45,@t46,@t47,@t48,@t49,@t50)"
            Dim vals() As String = {t1, t2, t3, t4, t5, t6, t7, t8, t9, t10, t11, t12, t13, t14, t15, t16, t17, t18, t19, t20, t21, t22, t23, t24, t25, t26, t27, t28, t29, t30, t31, t32, t33, t34, t35, t36, t37, t38, t39, t40, t41, t42, t43, t44, t45, t46, t47, t48, t49, t50}
            For n As Integer = 0 To vals.Length - 1
                oCmd_1.Parameters.AddWithValue("@t" & (n + 1), If(vals(n), ""))
            Next
            oCmd_1.ExecuteNonQuery()
        Catch ex As System.Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A5702")
        Finally
            oCmd_CSAD.Connection.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Deletes every row of table_name whose column t1 equals t2, on the CSLSD connection. t1 is
    ''' pasted into the SQL text while t2 is bound as a parameter, and errors are dropped.
    ''' </summary>
    Public Sub delet_record25(table_name As String, t1 As String, t2 As String)
        oCmd_CSLSD = New SqlCommand
        oCmd_CSLSD.Connection = New SqlConnection(CSLSD)
        Try
            oCmd_CSLSD.Connection.Open()
            Dim cms_1 As String = "delete from " & table_name & " where " & t1 & " = @t2 "
            Dim oCmd_1 As SqlCommand = New SqlCommand(cms_1, oCmd_CSLSD.Connection)
            oCmd_1.Parameters.AddWithValue("@t2", If(t2, ""))
            oCmd_1.ExecuteNonQuery()
        Catch ex As System.Exception
        Finally
            oCmd_CSLSD.Connection.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Positional 60-value insert like insert_record25, except that its connection comes from
    ''' CSSSD; errors are dropped.
    ''' </summary>
    Public Sub insert_record251(table_name As String, t1 As String, t2 As String, t3 As String, t4 As String, t5 As String, t6 As String, t7 As String, t8 As String, t9 As String, t10 As String, t11 As String, t12 As String, t13 As String, t14 As String, t15 As String, t16 As String, t17 As String, t18 As String, t19 As String, t20 As String, t21 As String, t22 As String, t23 As String, t24 As String, t25 As String, t26 As String, t27 As String, t28 As String, t29 As String, t30 As String, t31 As String, t32 As String, t33 As String, t34 As String, t35 As String, t36 As String, t37 As String, t38 As String, t39 As String, t40 As String, t41 As String, t42 As String, t43 As String, t44 As String, t45 As String, t46 As String, t47 As String, t48 As String, t49 As String, t50 As String, t51 As String, t52 As String, t53 As String, t54 As String, t55 As String, t56 As String, t57 As String, t58 As String, t59 As String, t60 As String)
        oCmd_CSLSSSD = New SqlCommand
        oCmd_CSLSSSD.Connection = New SqlConnection(CSSSD)
        Dim oCmd_1 As SqlCommand = New SqlCommand("", oCmd_CSLSSSD.Connection)
        Try
            oCmd_CSLSSSD.Connection.Open()
            oCmd_1.CommandText = "insert into " & table_name & " values ( @t1,@t2,@t3,@t4,@t5,@t6,@t7,@t8,@t9,@t10,@t11,@t12,@t13,@t14,@t15,@t16,@t17,@t18,@t19,@t20,@t21,@t22,@t23,@t24,@t25,@t26,@t27,@t28,@t29,@t30,@t31,@t32,@t33,@t34,@t35,@t36,@t37,@t38,@t39,@t40,@t41,@t42,@t43,@t44,@t45,@t46,@t47,@t48,@t49,@t50,@t51,@t52,@t53,@t54,@t55,@t56,@t57,@t58,@t59,@t60)"
            Dim vals() As String = {t1, t2, t3, t4, t5, t6, t7, t8, t9, t10, t11, t12, t13, t14, t15, t16, t17, t18, t19, t20, t21, t22, t23, t24, t25, t26, t27, t28, t29, t30, t31, t32, t33, t34, t35, t36, t37, t38, t39, t40, t41, t42, t43, t44, t45, t46, t47, t48, t49, t50, t51, t52, t53, t54, t55, t56, t57, t58, t59, t60}
            For n As Integer = 0 To vals.Length - 1
                oCmd_1.Parameters.AddWithValue("@t" & (n + 1), If(vals(n), ""))
            Next
            oCmd_1.ExecuteNonQuery()
        Catch ex As System.Exception
        Finally
            oCmd_CSLSSSD.Connection.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Runs when RadioButton15 is checked and again when it is unchecked. Each run tests the radio
    ''' buttons in a fixed order, so the first checked one decides towak1 and the labels.
    ''' </summary>
    Private Sub RadioButton15_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButton15.CheckedChanged
        Try

            If RadioButton15.Checked = True Then

                towak1 = "ZA"

                ' Takes the last seven characters of t_da51; for "X00001234567" the code becomes
                ' "DP1234567". A t_da51 shorter than seven characters makes Substring throw, and
                ' the Catch shows the message.
                Dim s77 As String = t_da51.Substring(t_da51.Length - 7, 7)

                acc_code1 = "DP" & s77
                Label9.Text = acc_code1

            ElseIf RadioButton11.Checked = True Then
                towak1 = "YS"


                ' Label6 shows what fgh returns for the trimmed TextBox3 text.
                Label6.Text = fgh(TextBox3.Text.Trim)


            ElseIf RadioButton12.Checked = True Then
                towak1 = "NA"

                ' Enables both text boxes for entry; neither radio handler here disables them
                ' again.
                TextBox1.Enabled = True
                TextBox2.Enabled = True

            ElseIf RadioButton13.Checked = True Then
                towak1 = "AZ"
                Label8.Text = tarkhname
                Label10.Text = acc_code


            ElseIf RadioButton14.Checked = True Then
                towak1 = "WS"
                Label11.Text = acc_code
                Label44.Text = tarkhname

            End If


        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A5638")
        End Try
    End Sub

    ''' <summary>
    ''' Loads the dra002 row whose taa12 equals f_disk into the form through the 301 fields; a
    ''' Nothing f_disk is sent as an empty string. With several matches the last row of the
    ''' unordered result is used, so the choice depends on the order the server returns. A match
    ''' disables ButtonX6, while no match clears the inputs and enables it.
    ''' </summary>
    Private Sub ld5201(t1 As String, t2 As String)
        Try

            strSQL301 = "select * from " & dra002 & " where taa12= @taa12 "
            data_adapter301 = New SqlDataAdapter(strSQL301, CSAD)
            data_adapter301.SelectCommand.Parameters.AddWithValue("@taa12", If(f_disk, ""))
            data_set301 = New DataSet
            data_adapter301.Fill(data_set301)
            kk301 = data_set301.Tables(0).Rows.Count - 1
            If kk301 >= 0 Then
                data_row301 = data_set301.Tables(0).Rows(kk301)
                TextBox4.Text = data_row301("taa02")
                TextBox5.Text = data_row301("taa03")
                ComboBox2.Text = data_row301("taa04")
                ComboBox3.Text = data_row301("taa05")
                TextBox9.Text = data_row301("taa06")
                TextBox8.Text = data_row301("taa07")
                TextBox10.Text = data_row301("taa09")
                ButtonX6.Enabled = False

            Else

                TextBox4.Text = ""
                TextBox5.Text = ""
                ComboBox2.Text = ""
                ComboBox3.Text = ""
                TextBox9.Text = ""
                TextBox8.Text = ""
                TextBox10.Text = ""
                ButtonX6.Enabled = True
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A5692")
        End Try

    End Sub
    ''' <summary>
    ''' Shows Label49 while the trimmed text has two or fewer characters, so "  ab " shows it and
    ''' "abc" hides it. Calls chrty1 after every change.
    ''' </summary>
    Private Sub ComboBox7_TextChanged(sender As Object, e As EventArgs) Handles ComboBox7.TextChanged
        Try
            If ComboBox7.Text.Trim.Length <= 2 Then
                Label49.Visible = True
            Else
                Label49.Visible = False
            End If

            chrty1()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A5709")
        End Try

    End Sub

    ''' <summary>
    ''' Same two-character rule for Label50, then chrty1.
    ''' </summary>
    Private Sub ComboBox6_TextChanged(sender As Object, e As EventArgs) Handles ComboBox6.TextChanged
        Try
            If ComboBox6.Text.Trim.Length <= 2 Then
                Label50.Visible = True
            Else
                Label50.Visible = False
            End If

            chrty1()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A5710")
        End Try

    End Sub

    ''' <summary>
    ''' Same two-character rule for Label51, then chrty1.
    ''' </summary>
    Private Sub TextBox6_TextChanged(sender As Object, e As EventArgs) Handles TextBox6.TextChanged
        Try
            If TextBox6.Text.Trim.Length <= 2 Then
                Label51.Visible = True
            Else
                Label51.Visible = False
            End If

            chrty1()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A5711")
        End Try

    End Sub

    ''' <summary>
    ''' Runs the same chain of radio checks on each change of RadioButton11. Here the RadioButton11
    ''' branch sets "WD" and enables TextBox1 and TextBox2 before refreshing Label6.
    ''' </summary>
    Private Sub RadioButton11_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButton11.CheckedChanged
        Try

            If RadioButton15.Checked = True Then

                towak1 = "ZA"

                ' Same seven-character rule as above: a t_da51 shorter than seven characters
                ' throws into the Catch.
                Dim s77 As String = t_da51.Substring(t_da51.Length - 7, 7)

                acc_code1 = "DP" & s77
                Label9.Text = acc_code1

            ElseIf RadioButton11.Checked = True Then
                towak1 = "WD"

                TextBox1.Enabled = True
                TextBox2.Enabled = True


                Label6.Text = fgh(TextBox3.Text.Trim)


            ElseIf RadioButton12.Checked = True Then
                towak1 = "NA"

                TextBox1.Enabled = True
                TextBox2.Enabled = True

            ElseIf RadioButton13.Checked = True Then
                towak1 = "AZ"
                Label8.Text = tarkhname
                Label10.Text = acc_code


            ElseIf RadioButton14.Checked = True Then
                towak1 = "WS"
                Label11.Text = acc_code
                Label44.Text = tarkhname

            End If


        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A5644")
        End Try
    End Sub

End Class
