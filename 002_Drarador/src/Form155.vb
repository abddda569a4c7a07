''' <summary>
''' Lists rental records from table qq1 for a chosen city and area, joined row by row with their
''' latest status from drarador32. Load fills ComboBox7 with distinct taa02 values from qq2, and
''' setting its text fills ComboBox8 with that city's taa03 values. ToolStripButton1 builds one of
''' four queries from ComboBox7, ComboBox8 and ComboBox4, then runs one drarador32 lookup for each
''' qq1 row and filters the results by ComboBox1. Rows that pass go into DataGridView2, which is
''' then colored and numbered. Load and the search share the form-level adapters, datasets and
''' counters, while the ComboBox7 handler uses its own locals.
''' </summary>
Public Class Form155
    Dim mnuColoring As New MenuColoring
    Dim data_adapter5, data_adapter4, data_adapter3, data_adapter2, data_adapter1 As SqlClient.SqlDataAdapter
    Dim data_set5, data_set4, data_set3, data_set2, data_set1 As New DataSet
    Dim data_row5, data_row4, data_row3, data_row2, data_row1 As DataRow
    Dim strSQL5, strSQL4, strSQL3, strSQL2, strSQL1 As String
    Dim kk5, kk4, kk3, kk2, kk1 As Integer
    Dim nnc, nnc1 As String

    Private Sub Form155_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            ToolStrip1.Renderer = New ToolStripProfessionalRenderer(mnuColoring)

            ToolStripLabel1.Text = comp_name

            ComboBox7.Items.Clear()

            ' The ordering by taa02 is what lets the loop drop duplicates, because each value is
            ' compared only with the previous row's value; for example, A, A, B yields A, B.
            strSQL1 = "select * from qq2 where taa12 ='2' order by taa02"
            data_adapter1 = New SqlClient.SqlDataAdapter(strSQL1, CSUD)
            data_set1 = New DataSet
            data_adapter1.Fill(data_set1)
            ' With no rows kk1 is -1, so the loop never runs and ComboBox7 stays empty with no
            ' text.
            kk1 = data_set1.Tables(0).Rows.Count - 1
            For i As Integer = 0 To kk1
                data_row1 = data_set1.Tables(0).Rows(i)
                If i = 0 Then
                    nnc = data_row1("taa02")
                    ComboBox7.Items.Add(nnc)
                    ComboBox7.Text = nnc
                    nnc1 = nnc
                Else
                    nnc = data_row1("taa02")
                    ' A value is added only when it differs from the one before it, so repeats
                    ' that are not next to each other would appear twice.
                    If nnc1 <> nnc Then
                        ComboBox7.Items.Add(nnc)
                        nnc1 = nnc
                    End If
                End If
            Next
            ' These defaults are the values the search reads as "no taa06 filter" and "no
            ' ComboBox1 filter".
            ComboBox4.Text = "بحث بالكل"
            ComboBox1.Text = "كلاهما"
        Catch ex As Exception
            MsgBox(ex.Message, vbExclamation, "DorroRio - A4059")
        End Try
    End Sub

    Private Sub ComboBox7_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox7.SelectedIndexChanged
        Try
            ' Its own query data: under Mono the Load's ComboBox7.Text raises this handler while
            ' Load is still walking the city rows of the form's data_set1.
            Dim strSQL1 As String, data_adapter1 As SqlClient.SqlDataAdapter, data_set1 As DataSet, kk1 As Integer, data_row1 As DataRow, nnc As String
            ' Clearing first means the list holds only the areas of the city now selected.
            ComboBox8.Items.Clear()
            strSQL1 = "select * from qq2 where taa02 = @taa02 and taa12 =3 order by taa03"
            data_adapter1 = New SqlClient.SqlDataAdapter(strSQL1, CSUD)
            data_adapter1.SelectCommand.Parameters.AddWithValue("@taa02", ComboBox7.Text.Trim)
            data_set1 = New DataSet
            data_adapter1.Fill(data_set1)
            kk1 = data_set1.Tables(0).Rows.Count - 1
            For i As Integer = 0 To kk1
                data_row1 = data_set1.Tables(0).Rows(i)
                ' The blank first item lets the user pick an empty area, which the search reads as
                ' "no taa04 filter".
                If i = 0 Then ComboBox8.Items.Add("")
                nnc = data_row1("taa03")
                ComboBox8.Items.Add(nnc)
            Next
        Catch ex As Exception
            MsgBox(ex.Message, vbExclamation, "DorroRio - A4060")
        End Try
    End Sub

    Private Sub ToolStripButton3_Click(sender As Object, e As EventArgs) Handles ToolStripButton3.Click
        Me.Close()
    End Sub

    Private Sub ToolStripButton1_Click(sender As Object, e As EventArgs) Handles ToolStripButton1.Click
        Try
            Me.Cursor = Cursors.WaitCursor
            ' Results are replaced rather than appended on each search.
            DataGridView2.Rows.Clear()
            Dim usc1 As String = "آجار"
            ' An empty ComboBox8 drops the taa04 condition, and ComboBox4 at its default text
            ' drops the taa06 condition, which gives four query shapes.
            If ComboBox8.Text = "" Then
                If ComboBox4.Text = "بحث بالكل" Then
                    strSQL4 = "select * from qq1 where taa03 = @taa03 and taa140 like '%" & usc1 & "%' order by taa01 "
                Else
                    strSQL4 = "select * from qq1 where taa03 = @taa03 and taa06 = @taa06 and taa140 like '%" & usc1 & "%' order by taa01 "
                End If
            Else
                If ComboBox4.Text = "بحث بالكل" Then
                    strSQL4 = "select * from qq1 where taa03 = @taa03 and taa04 = @taa04 and taa140 like '%" & usc1 & "%' order by taa01 "
                Else
                    strSQL4 = "select * from qq1 where taa03 = @taa03 and taa04 = @taa04 and taa06 = @taa06 and taa140 like '%" & usc1 & "%' order by taa01 "
                End If
            End If
            data_adapter4 = New SqlClient.SqlDataAdapter(strSQL4, CSUD)
            ' All three parameters are added every time; a query text that doesn't name one simply
            ' leaves it unused.
            data_adapter4.SelectCommand.Parameters.AddWithValue("@taa03", ComboBox7.Text)
            data_adapter4.SelectCommand.Parameters.AddWithValue("@taa04", ComboBox8.Text)
            data_adapter4.SelectCommand.Parameters.AddWithValue("@taa06", ComboBox4.Text)
            data_set4 = New DataSet
            data_adapter4.Fill(data_set4)
            kk4 = data_set4.Tables(0).Rows.Count - 1
            ' jjj counts grid rows apart from i, because skipped records add no grid row.
            Dim jjj As Integer = -1
            For i As Integer = 0 To kk4
                data_row4 = data_set4.Tables(0).Rows(i)
                ' One extra query runs per qq1 row, matching drarador32.taa02 to the numeric value
                ' of taa01 written as text; Val turns "12" into 12.
                strSQL5 = "select * from drarador32 where taa02 = '" & Val(data_row4("taa01")) & "' "
                data_adapter5 = New SqlClient.SqlDataAdapter(strSQL5, CSUD)
                data_set5 = New DataSet
                data_adapter5.Fill(data_set5)
                kk5 = data_set5.Tables(0).Rows.Count - 1

                Dim usc2, usc3, usc4 As String
                ' The last row of the lookup supplies taa14, taa12 and taa13; with no match, all
                ' three are empty strings.
                If kk5 >= 0 Then
                    data_row5 = data_set5.Tables(0).Rows(kk5)
                    usc2 = data_row5("taa14")
                    usc3 = data_row5("taa12")
                    usc4 = data_row5("taa13")
                Else
                    usc2 = ""
                    usc3 = ""
                    usc4 = ""
                End If

                ' Records whose status equals this literal are always skipped. For two specific
                ' ComboBox1 values, only records with that exact status are kept. Any other
                ' ComboBox1 text keeps every remaining record, including those without a status.
                If usc2 = "اشغال" Then GoTo aa1
                If ComboBox1.Text = "اخلاء نهائي" And usc2 <> ComboBox1.Text Then GoTo aa1
                If ComboBox1.Text = "اخلاء متوقع" And usc2 <> ComboBox1.Text Then GoTo aa1

                jjj = jjj + 1

                ' The grid was cleared and rows are only appended, so jjj addresses the row just
                ' added.
                DataGridView2.Rows.Add()
                DataGridView2(0, jjj).Value = Val(data_row4("taa01"))
                DataGridView2(1, jjj).Value = data_row4("taa05")
                DataGridView2(2, jjj).Value = data_row4("taa138")
                DataGridView2(3, jjj).Value = data_row4("taa139")
                DataGridView2(4, jjj).Value = data_row4("taa192")
                DataGridView2(5, jjj).Value = usc2
                DataGridView2(6, jjj).Value = usc3
                DataGridView2(7, jjj).Value = usc4
                '
                Dim wdc As String = "", dfn2 As String = ""
                ' taa152 selects both the period label and the source column of the amount: 0 uses
                ' taa151, 1 uses taa150, 2 uses taa149, and 3 uses taa148. Any other value leaves
                ' both cells empty. For example, taa152 = 1 with taa150 = "250" shows 250.
                If Val(data_row4("taa152")) = 0 Then
                    wdc = "سنوي"
                    dfn2 = Val(data_row4("taa151"))
                ElseIf Val(data_row4("taa152")) = 1 Then
                    wdc = "شهري"
                    dfn2 = Val(data_row4("taa150"))
                ElseIf Val(data_row4("taa152")) = 2 Then
                    wdc = "اسبوعي"
                    dfn2 = Val(data_row4("taa149"))
                ElseIf Val(data_row4("taa152")) = 3 Then
                    wdc = "يومي"
                    dfn2 = Val(data_row4("taa148"))
                End If
                DataGridView2(8, jjj).Value = wdc
                DataGridView2(9, jjj).Value = dfn2
                '
aa1:
            Next
            ' Coloring and numbering run once, after all rows exist.
            coloring_rows_DataGridView(DataGridView2)
            AutoNumberDataGridRows(DataGridView2)
        Catch ex As Exception
            MsgBox(ex.Message, vbExclamation, "DorroRio - A4065")
        Finally
            Cursor = Cursors.Default
        End Try
    End Sub

    Sub AutoNumberDataGridRows(ByVal dgv As DataGridView)
        Try
            ' The header width is set on DataGridView2 itself, whatever grid is passed in.
            DataGridView2.RowHeadersWidth = 62
            Dim i As Integer = 1
            For Each row As DataGridViewRow In dgv.Rows
                ' The placeholder new row is skipped, so three data rows are numbered 1, 2, 3.
                If Not row.IsNewRow Then
                    row.HeaderCell.Value = i.ToString
                    i = i + 1
                End If
            Next
        Catch ex As Exception
            MsgBox(ex.Message, vbExclamation, "DorroRio - A2137")
        End Try
    End Sub

    Sub coloring_rows_DataGridView(ByVal dgv As DataGridView)
        Dim aa As Integer
        Try
            ' aa alternates the colors, so rows 0, 1 and 2 become Lavender, Ivory and Lavender; a
            ' placeholder new row is colored too.
            For i As Integer = 0 To dgv.Rows.Count - 1 Step 1
                If i = 0 Then
                    dgv.Rows(i).DefaultCellStyle.BackColor = Color.Lavender
                    aa = 1
                Else
                    If aa = 1 Then
                        dgv.Rows(i).DefaultCellStyle.BackColor = Color.Ivory
                        aa = 0
                    Else
                        dgv.Rows(i).DefaultCellStyle.BackColor = Color.Lavender
                        aa = 1
                    End If
                End If
            Next
        Catch ex As Exception
            MsgBox(ex.Message, vbExclamation, "DorroRio - A2135")
        End Try
    End Sub

End Class
