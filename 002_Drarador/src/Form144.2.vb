' Prepares Form144 for entering a new drarador012 record and writes such records to the database.
' The reset handler first computes the next record number. It then refills the pick lists with
' distinct values from existing drarador012 rows and clears or defaults every input. Last, it
' loads two grids with drarador013 text rows for the current mt_abd. The two lap_ helpers count
' the filled grid rows into cr11 and cr12, and the insert method writes one 140-value row, joining
' the shared sqlTrans transaction when one is open. All queries reuse the same form-level adapter,
' data set, row and counter fields.
Imports System.Data.SqlClient
Partial Public Class Form144
    Inherits System.Windows.Forms.Form

    Friend WithEvents ToolStripLabel5 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents ComboBox2 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox1 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox3 As System.Windows.Forms.ComboBox
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox4 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox5 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox6 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox7 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox8 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox9 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox10 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox11 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox12 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox13 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox14 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox15 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox16 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox17 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox18 As System.Windows.Forms.TextBox
    Friend WithEvents ComboBox6 As System.Windows.Forms.ComboBox
    Friend WithEvents DateTimePicker1 As System.Windows.Forms.DateTimePicker

    ''' <summary>
    ''' Scratch objects shared by every query in the reset. Each query builds a fresh adapter and
    ''' data set into these fields, so a value here only means something until the next query
    ''' replaces it.
    ''' </summary>
    Dim data_adapter3 As SqlDataAdapter
    Dim data_adapter2 As SqlDataAdapter

    Dim data_set3 As DataSet
    Dim data_set2 As DataSet

    Dim data_row3 As DataRow
    Dim data_row2 As DataRow

    ''' <summary>
    ''' Each holds the last row index of the latest result, Rows.Count - 1. An empty result gives
    ''' -1, so the For loops that use it run zero times.
    ''' </summary>
    Dim kk3 As Integer
    Dim kk2 As Integer

    Dim strSQL3 As String
    Dim strSQL2 As String

    ''' <summary>
    ''' Declared as String, yet the reset adds 1 to it. Visual Basic converts the text to a number
    ''' for the addition and back to text on assignment.
    ''' </summary>
    Dim nnb As String

    ''' <summary>
    ''' r1_n1 holds the value just read and r1_n2 the last value added to a list. Comparing the two
    ''' drops repeats in the lists filled from sorted queries.
    ''' </summary>
    Dim r1_n1 As String
    Dim r1_n2 As String

    Dim mat_name1 As String
    Dim mat_name2 As String


    ''' <summary>
    ''' Resets the form for a new record. A failure in the outer part shows A3195, and each grid
    ''' load shows its own message. Any failure ends the handler early, so the later steps do not
    ''' run.
    ''' </summary>
    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        Try
            strSQL2 = "select * from drarador012 order by taa01"
            data_adapter2 = New SqlDataAdapter(strSQL2, CSUD)
            data_set2 = New DataSet
            data_adapter2.Fill(data_set2)
            ' The last row of a result sorted by taa01 carries the highest taa01 by that sort. Its
            ' value plus 1 becomes the new number: "41" gives 42, shown as "42". An empty table
            ' starts the numbering at 1.
            kk2 = data_set2.Tables(0).Rows.Count - 1
            If kk2 >= 0 Then
                data_row2 = data_set2.Tables(0).Rows(kk2)
                nnb = data_row2.Item("taa01")
                nnb = nnb + 1
            Else
                nnb = 1
            End If
            ToolStripTextBox1.Text = nnb
            ComboBox1.Items.Clear()
            strSQL2 = "select * from drarador012 where taa28 = 'رأس' order by taa02"
            data_adapter2 = New SqlDataAdapter(strSQL2, CSUD)
            data_set2 = New DataSet
            data_adapter2.Fill(data_set2)
            kk2 = data_set2.Tables(0).Rows.Count - 1
            ' Duplicates are dropped only by comparing with the previous value, so this depends on
            ' the query sorting by the same column that is read. A null in that column cannot be
            ' converted to String, and the exception jumps to the outer handler with message
            ' A3195.
            For i = 0 To kk2
                data_row2 = data_set2.Tables(0).Rows(i)
                If i = 0 Then
                    r1_n1 = data_row2.Item("taa02")
                    ComboBox1.Items.Add(r1_n1)
                    r1_n2 = r1_n1
                Else
                    r1_n1 = data_row2.Item("taa02")
                    If r1_n1 <> r1_n2 Then
                        ComboBox1.Items.Add(r1_n1)
                        r1_n2 = r1_n1
                    End If
                End If
            Next
            ComboBox1.Text = ""
            ComboBox2.Items.Clear()
            strSQL3 = "select * from drarador012 where taa28 = 'رأس' order by taa03"
            data_adapter3 = New SqlDataAdapter(strSQL3, CSUD)
            data_set3 = New DataSet
            data_adapter3.Fill(data_set3)
            kk3 = data_set3.Tables(0).Rows.Count - 1
            For i = 0 To kk3
                data_row3 = data_set3.Tables(0).Rows(i)
                If i = 0 Then
                    r1_n1 = data_row3.Item("taa03")
                    ComboBox2.Items.Add(r1_n1)
                    r1_n2 = r1_n1
                Else
                    r1_n1 = data_row3.Item("taa03")
                    If r1_n1 <> r1_n2 Then
                        ComboBox2.Items.Add(r1_n1)
                        r1_n2 = r1_n1
                    End If
                End If
            Next
            ComboBox2.Text = ""
            ComboBox3.Items.Clear()
            strSQL3 = "select * from drarador012 where taa28 = 'رأس' order by taa04"
            data_adapter3 = New SqlDataAdapter(strSQL3, CSUD)
            data_set3 = New DataSet
            data_adapter3.Fill(data_set3)
            kk3 = data_set3.Tables(0).Rows.Count - 1
            For i = 0 To kk3
                data_row3 = data_set3.Tables(0).Rows(i)
                If i = 0 Then
                    r1_n1 = data_row3.Item("taa04")
                    ComboBox3.Items.Add(r1_n1)
                    r1_n2 = r1_n1
                Else
                    r1_n1 = data_row3.Item("taa04")
                    If r1_n1 <> r1_n2 Then
                        ComboBox3.Items.Add(r1_n1)
                        r1_n2 = r1_n1
                    End If
                End If
            Next
            ComboBox3.Text = ""
            TextBox2.Text = ""
            TextBox1.Text = ""
            ' This list, and the ComboBox5 and ComboBox7 lists, read a different column than the
            ' taa04 the query sorts by. Equal values need not be neighbours, so membership is
            ' checked with Items.Contains rather than against r1_n2.
            ComboBox8.Items.Clear()
            strSQL3 = "select * from drarador012 where taa28 = 'رأس' order by taa04"
            data_adapter3 = New SqlDataAdapter(strSQL3, CSUD)
            data_set3 = New DataSet
            data_adapter3.Fill(data_set3)
            kk3 = data_set3.Tables(0).Rows.Count - 1
            For i = 0 To kk3
                data_row3 = data_set3.Tables(0).Rows(i)
                If i = 0 Then
                    r1_n1 = data_row3.Item("taa73")
                    ComboBox8.Items.Add(r1_n1)
                    r1_n2 = r1_n1
                Else
                    r1_n1 = data_row3.Item("taa73")
                    If Not ComboBox8.Items.Contains(r1_n1) Then
                        ComboBox8.Items.Add(r1_n1)
                        r1_n2 = r1_n1
                    End If
                End If
            Next
            ComboBox8.Text = ""
            ComboBox9.Items.Clear()
            strSQL3 = "select * from qq1 order by taa01"
            data_adapter3 = New SqlDataAdapter(strSQL3, CSUD)
            data_set3 = New DataSet
            data_adapter3.Fill(data_set3)
            kk3 = data_set3.Tables(0).Rows.Count - 1
            For i = 0 To kk3
                data_row3 = data_set3.Tables(0).Rows(i)
                If i = 0 Then
                    ' Val keeps only the leading number of the value, so "12" and "12.0" both
                    ' become "12" and merge when they are adjacent in the sort.
                    r1_n1 = Val(data_row3.Item("taa01"))
                    ComboBox9.Items.Add(r1_n1)
                    r1_n2 = r1_n1
                Else
                    r1_n1 = Val(data_row3.Item("taa01"))
                    If r1_n1 <> r1_n2 Then
                        ComboBox9.Items.Add(r1_n1)
                        r1_n2 = r1_n1
                    End If
                End If
            Next
            ComboBox9.Text = ""

            TextBox4.Text = "" : TextBox5.Text = "" : TextBox8.Text = "" : TextBox9.Text = ""
            TextBox12.Text = "" : TextBox15.Text = ""

            TextBox6.Text = "" : TextBox11.Text = ""
            TextBox14.Text = "" : TextBox17.Text = ""

            TextBox7.Text = "" : TextBox10.Text = ""
            TextBox13.Text = "" : TextBox16.Text = ""

            ' Fixed starting texts for the type and period boxes. The ComboBox6 default is set
            ' further down.
            ComboBox4.Text = "شقة سكنية"

            ComboBox5.Items.Clear()
            strSQL3 = "select * from drarador012 where taa28 = 'رأس' order by taa04"
            data_adapter3 = New SqlDataAdapter(strSQL3, CSUD)
            data_set3 = New DataSet
            data_adapter3.Fill(data_set3)
            kk3 = data_set3.Tables(0).Rows.Count - 1
            For i = 0 To kk3
                data_row3 = data_set3.Tables(0).Rows(i)
                If i = 0 Then
                    r1_n1 = data_row3.Item("taa57")
                    ComboBox5.Items.Add(r1_n1)
                    r1_n2 = r1_n1
                Else
                    r1_n1 = data_row3.Item("taa57")
                    If Not ComboBox5.Items.Contains(r1_n1) Then
                        ComboBox5.Items.Add(r1_n1)
                        r1_n2 = r1_n1
                    End If
                End If
            Next
            ComboBox5.Text = ""

            ComboBox7.Items.Clear()
            strSQL3 = "select * from drarador012 where taa28 = 'رأس' order by taa04"
            data_adapter3 = New SqlDataAdapter(strSQL3, CSUD)
            data_set3 = New DataSet
            data_adapter3.Fill(data_set3)
            kk3 = data_set3.Tables(0).Rows.Count - 1
            For i = 0 To kk3
                data_row3 = data_set3.Tables(0).Rows(i)
                If i = 0 Then
                    r1_n1 = data_row3.Item("taa75")
                    ComboBox7.Items.Add(r1_n1)
                    r1_n2 = r1_n1
                Else
                    r1_n1 = data_row3.Item("taa75")
                    If Not ComboBox7.Items.Contains(r1_n1) Then
                        ComboBox7.Items.Add(r1_n1)
                        r1_n2 = r1_n1
                    End If
                End If
            Next
            ComboBox7.Text = ""

            TextBox24.Text = "" : TextBox18.Text = ""
            ComboBox6.Text = "سنة"

            ' All three dates start at the current time. TextBox20 is preset to "6", and CheckBox1
            ' stays disabled until other code enables it.
            DateTimePicker1.Value = Now : DateTimePicker2.Value = Now : DateTimePicker3.Value = Now
            TextBox19.Text = "" : TextBox23.Text = ""
            TextBox20.Text = "6"

            CheckBox2.Checked = False : CheckBox1.Enabled = False

            Try
                ' oig is 0 while the grids are being filled and is set back to 1 only at the very
                ' end. If either grid load fails, the Exit Sub leaves oig at 0.
                oig = 0
                DataGridView1.Rows.Clear()
                mat_name1 = "شروط"
                strSQL3 = "select * from drarador013 where taa09 = '" + mat_name1 + "' and taa03 = @taa03 "
                data_adapter3 = New SqlDataAdapter(strSQL3, CSUD)
                ' A missing mt_abd is sent as an empty string instead of no value, so the query
                ' still runs and simply matches rows whose taa03 is empty.
                data_adapter3.SelectCommand.Parameters.AddWithValue("@taa03", If(CStr(mt_abd), ""))
                data_set3 = New DataSet
                data_adapter3.Fill(data_set3)
                kk3 = data_set3.Tables(0).Rows.Count - 1
                For i = 0 To kk3
                    data_row3 = data_set3.Tables(0).Rows(i)
                    ' The grid was just cleared, so the row added on pass i is row i. Its cells 0
                    ' and 1 receive taa01 and taa02.
                    DataGridView1.Rows.Add()
                    DataGridView1.Item(0, i).Value = data_row3.Item("taa01")
                    DataGridView1.Item(1, i).Value = data_row3.Item("taa02")
                Next
                now_count = "n"
                ComboBox1.Select()
                ComboBox1.Focus()
            Catch ex As Exception
                MsgBox(ex.Message, 48, "DorroRio - R1022")
                Exit Sub
            End Try

            Try
                DataGridView2.Rows.Clear()
                mat_name2 = "ملاحظات"
                strSQL3 = "select * from drarador013 where taa09 = '" + mat_name2 + "' and taa03 = @taa03"
                data_adapter3 = New SqlDataAdapter(strSQL3, CSUD)
                data_adapter3.SelectCommand.Parameters.AddWithValue("@taa03", If(CStr(mt_abd), ""))
                data_set3 = New DataSet
                data_adapter3.Fill(data_set3)
                kk3 = data_set3.Tables(0).Rows.Count - 1
                For i = 0 To kk3
                    data_row3 = data_set3.Tables(0).Rows(i)
                    DataGridView2.Rows.Add()
                    DataGridView2.Item(0, i).Value = data_row3.Item("taa01")
                    DataGridView2.Item(1, i).Value = data_row3.Item("taa02")
                Next
            Catch ex As Exception
                MsgBox(ex.Message, 48, "DorroRio - R1023")
                Exit Sub
            End Try
            ' Reached only when both grids loaded. This hides ToolStripLabel5, calls cler_datagrid
            ' and only then marks the form ready by setting oig to 1.
            ToolStripLabel5.Visible = False
            cler_datagrid()
            oig = 1
        Catch ex As Exception
            MsgBox(ex.Message, 48, "DorroRio - A3195")
            Exit Sub
        Finally
            ' Runs on every exit path, including the Exit Sub calls in the Catch blocks.
            Me.Cursor = Cursors.Default
        End Try
    End Sub
    ''' <summary>
    ''' Sets cr11 to the index of the last row in the unbroken run of rows with a non-empty cell 1,
    ''' stopping at the first empty one. For cells "a", "b", then an empty row, cr11 is 1. An empty
    ''' grid leaves cr11 at -1.
    ''' </summary>
    Sub lap_datagridveiw1()
        Try
            Dim i As Integer
            cr11 = -1
            ' The upper bound only keeps the loop finite. When no empty row is met, reading
            ' Rows(Rows.Count) throws and the empty Catch ends the count, so cr11 is Rows.Count -
            ' 1. A cell holding a null value also throws and stops the count at that row.
            For i = 0 To 10000000
                If CStr(DataGridView1.Rows(i).Cells(1).Value) = "" Then Exit For
                cr11 = cr11 + 1
            Next i
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Same count as lap_datagridveiw1, done over DataGridView2 into cr12.
    ''' </summary>
    Sub lap_datagridveiw2()
        Try
            Dim i As Integer
            cr12 = -1
            For i = 0 To 10000000
                If CStr(DataGridView2.Rows(i).Cells(1).Value) = "" Then Exit For
                cr12 = cr12 + 1
            Next i
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Set to "n" by the reset once DataGridView1 has loaded.
    ''' </summary>
    Public now_count As String
    ''' <summary>
    ''' Inserts one row into table_name, passing each of the 140 arguments as a parameter in order.
    ''' With no column list in the statement, t1 goes to the table's first column, t2 to the second,
    ''' and so on. The values are sent as text and the server converts them to each column's type.
    ''' </summary>
    Public Sub insert_record_drarador012(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String, ByVal t5 As String, ByVal t6 As String, ByVal t7 As String, ByVal t8 As String, ByVal t9 As String, ByVal t10 As String, ByVal t11 As String, ByVal t12 As String, ByVal t13 As String, ByVal t14 As String, ByVal t15 As String, ByVal t16 As String, ByVal t17 As String, ByVal t18 As String, ByVal t19 As String, ByVal t20 As String, ByVal t21 As String, ByVal t22 As String, ByVal t23 As String, ByVal t24 As String, ByVal t25 As String, ByVal t26 As String, ByVal t27 As String, ByVal t28 As String, ByVal t29 As String, ByVal t30 As String, ByVal t31 As String, ByVal t32 As String, ByVal t33 As String, ByVal t34 As String, ByVal t35 As String, ByVal t36 As String, ByVal t37 As String, ByVal t38 As String, ByVal t39 As String, ByVal t40 As String, ByVal t41 As String, ByVal t42 As String, ByVal t43 As String, ByVal t44 As String, ByVal t45 As String, ByVal t46 As String, ByVal t47 As String, ByVal t48 As String, ByVal t49 As String, ByVal t50 As String, ByVal t51 As String, ByVal t52 As String, ByVal t53 As String, ByVal t54 As String, ByVal t55 As String, ByVal t56 As String, ByVal t57 As String, ByVal t58 As String, ByVal t59 As String, ByVal t60 As String, ByVal t61 As String, ByVal t62 As String, ByVal t63 As String, ByVal t64 As String, ByVal t65 As String, ByVal t66 As String, ByVal t67 As String, ByVal t68 As String, ByVal t69 As String, ByVal t70 As String, ByVal t71 As String, ByVal t72 As String, ByVal t73 As String, ByVal t74 As String, ByVal t75 As String, ByVal t76 As String, ByVal t77 As String, ByVal t78 As String, ByVal t79 As String, ByVal t80 As String, ByVal t81 As String, ByVal t82 As String, ByVal t83 As String, ByVal t84 As String, ByVal t85 As String, ByVal t86 As String, ByVal t87 As String, ByVal t88 As String, ByVal t89 As String, ByVal t90 As String, ByVal t91 As String, ByVal t92 As String, ByVal t93 As String, ByVal t94 As String, ByVal t95 As String, ByVal t96 As String, ByVal t97 As String, ByVal t98 As String, ByVal t99 As String, ByVal t100 As String, ByVal t101 As String, ByVal t102 As String, ByVal t103 As String, ByVal t104 As String, ByVal t105 As String, ByVal t106 As String, ByVal t107 As String, ByVal t108 As String, ByVal t109 As String, ByVal t110 As String, ByVal t111 As String, ByVal t112 As String, ByVal t113 As String, ByVal t114 As String, ByVal t115 As String, ByVal t116 As String, ByVal t117 As String, ByVal t118 As String, ByVal t119 As String, ByVal t120 As String, ByVal t121 As String, ByVal t122 As String, ByVal t123 As String, ByVal t124 As String, ByVal t125 As String, ByVal t126 As String, ByVal t127 As String, ByVal t128 As String, ByVal t129 As String, ByVal t130 As String, ByVal t131 As String, ByVal t132 As String, ByVal t133 As String, ByVal t134 As String, ByVal t135 As String, ByVal t136 As String, ByVal t137 As String, ByVal t138 As String, ByVal t139 As String, ByVal t140 As String)
        oCmd = New SqlCommand
        ' Each call opens its own connection, unless it runs in the save's transaction. The
        ' Finally closes it whether the insert succeeds or fails.
        oCmd.Connection = New SqlClient.SqlConnection(CSUD)
        Dim values() As String = {t1, t2, t3, t4, t5, t6, t7, t8, t9, t10, t11, t12, t13, t14, t15, t16, t17, t18, t19, t20, t21, t22, t23, t24, t25, t26, t27, t28, t29, t30, t31, t32, t33, t34, t35, t36, t37, t38, t39, t40, t41, t42, t43, t44, t45, t46, t47, t48, t49, t50, t51, t52, t53, t54, t55, t56, t57, t58, t59, t60, t61, t62, t63, t64, t65, t66, t67, t68, t69, t70, t71, t72, t73, t74, t75, t76, t77, t78, t79, t80, t81, t82, t83, t84, t85, t86, t87, t88, t89, t90, t91, t92, t93, t94, t95, t96, t97, t98, t99, t100, t101, t102, t103, t104, t105, t106, t107, t108, t109, t110, t111, t112, t113, t114, t115, t116, t117, t118, t119, t120, t121, t122, t123, t124, t125, t126, t127, t128, t129, t130, t131, t132, t133, t134, t135, t136, t137, t138, t139, t140}
        ' Builds "insert into <table> values ( @p1,@p2,...,@p140)". The comma is written before
        ' every parameter except the first.
        Dim strSQL As String = "insert into " + table_name + " values ( "
        For p = 0 To values.Length - 1
            If p > 0 Then strSQL = strSQL + ","
            strSQL = strSQL + "@p" + CStr(p + 1)
        Next
        strSQL = strSQL + ")"
        Dim cmd As New SqlClient.SqlCommand(strSQL, oCmd.Connection)
        For p = 0 To values.Length - 1
            ' Arguments passed as Nothing are stored as empty strings instead of being left unset.
            cmd.Parameters.AddWithValue("@p" + CStr(p + 1), If(values(p), ""))
        Next
        Try
            If sqlTrans IsNot Nothing Then
                cmd.Connection = sqlTrans.Connection
                cmd.Transaction = sqlTrans
            Else
                oCmd.Connection.Open()
            End If
            cmd.ExecuteNonQuery()
        Catch ex As Exception
            ' Inside the save's transaction the error goes to the save, which rolls back.
            ' Otherwise, after the message the method returns, and the caller gets no sign that
            ' the insert failed.
            If sqlTrans IsNot Nothing Then Throw
            MsgBox(ex.Message, 48, "DorroRio - A3196")
            Exit Sub
        Finally
            ' Inside a transaction this closes only the connection created at the top, which was
            ' never opened. The transaction's own connection stays open for the save's later
            ' inserts.
            oCmd.Connection.Close()
        End Try
    End Sub
End Class
