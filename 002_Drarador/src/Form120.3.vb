' Handles the end of a cell edit in the form's entry grid. Each edit is routed by the edited
' column index to fill, copy or compute values in the same row. Amount columns accept "=" to total
' the opposite side of the rows above, and a percent to back a net figure out of the previous row,
' and the rate in TextBox6 then sets Column4. Code and name columns are looked up in the treetable
' and mklfa tables: a single match fills the row, and anything else opens GroupBox3 with the grid
' disabled and leaves the handler early. Paths that complete end at label 11, where refdata runs.
Imports System.Data.SqlClient
Imports System.Drawing.Printing
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports Microsoft.Reporting.WinForms

Partial Public Class Form120
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Takes its row and column from CurrentCell and CurrentRow rather than from e. It stores them
    ''' in the shared fields zx and uu, which every later step uses as indexes.
    ''' </summary>
    Private Sub DataGridView1_CellEndEdit(sender As Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellEndEdit
        Try
            ' When dooff120 is 2, the handler returns before touching the grid or calling refdata.
            If (dooff120 = 2) Then
                Exit Sub
            End If

            Try
                zx = DataGridView1.CurrentCell.ColumnIndex
            Catch ex As Exception
                ' If CurrentCell cannot be read, column 4 is assumed, which routes the edit to the
                ' trea11 lookup further down. A failed row read likewise falls back to row 0.
                zx = 4
            End Try

            Try
                uu = DataGridView1.CurrentRow.Index
            Catch ex As Exception
                uu = 0
            End Try
            Call lap_datagridveiw1()
            Dim adr3 As String
            Dim adr6 As String
            Dim adr2 As String
            Dim adr5 As String
            Dim treemain As Decimal
            Dim carray As Decimal
            Dim carry4 As Decimal
            ' Empty amount cells in this row become 0, so the "=" scans, the Val tests and the
            ' Column4 rate step below find a value to read.
            If DataGridView1.Rows(uu).Cells("Column1").Value = Nothing Then
                DataGridView1.Rows(uu).Cells("Column1").Value = 0
            End If
            If DataGridView1.Rows(uu).Cells("Column2").Value = Nothing Then
                DataGridView1.Rows(uu).Cells("Column2").Value = 0
            End If
            'لاضافة مواد بشكل فارغ
            Dim cell As System.Windows.Forms.DataGridViewComboBoxCell = DataGridView1.Rows(uu).Cells("Column10")
            ' A blank Column10 combo cell takes the text currently shown in ToolStripComboBox2,
            ' and the check that follows repeats this through the row's Column10 cell.
            If CStr(cell.Value) = "" Then
                cell.Dispose()
                cell.Value = ToolStripComboBox2.Text
            End If
            If DataGridView1.Rows(uu).Cells("Column10").Value.ToString = "" Then
                DataGridView1.Rows(uu).Cells("Column10").Value = ToolStripComboBox2.Text
            End If
            adr3 = DataGridView1.Rows(uu).Cells("Column1").Value
            adr6 = DataGridView1.Rows(uu).Cells("Column2").Value
            ' Column index 6 edits pass the Column12 value to chk120 with "d". A result of 1 shows
            ' GroupPanel1 on top, and any other result hides it.
            If zx = 6 Then
                used_1 = chk120(DataGridView1.Rows(uu).Cells("Column12").Value, "d")
                If used_1 = 1 Then
                    GroupPanel1.Visible = True
                    GroupPanel1.BringToFront()
                Else
                    GroupPanel1.Visible = False
                End If
            End If
            If zx = 0 Then 'دائن
                ' A non-zero amount in Column1 clears Column2, so a row keeps a value on one side
                ' only.
                If Val(DataGridView1.Rows(uu).Cells("Column1").Value) <> 0 Then
                    DataGridView1.Rows(uu).Cells("Column2").Value = 0

                End If

                ' An "=" walks up through at most 101 rows above, adding each row's Column2 while
                ' that row's Column1 is 0. It writes the total into this row's Column1 at the
                ' first row with a Column1 amount or at the top of the grid. Example: row 0 has
                ' Column1 500, and rows 1 and 2 have Column2 200 and 300; "=" in row 3 sums 300 +
                ' 200, stops at row 0 and stores 500.
                If DataGridView1.Rows(uu).Cells("Column1").Value.ToString = "=" And uu > 0 Then

                    For i = 0 To 100
                        Dim BGG = uu - (i + 1)
                        If BGG < 0 Then
                            DataGridView1.Rows(uu).Cells("Column1").Value = carray
                            carray = Nothing
                            Exit For
                        Else

                            If DataGridView1.Rows(uu - (i + 1)).Cells("Column1").Value = 0 Then

                                carray = carray + DataGridView1.Rows(uu - (i + 1)).Cells("Column2").Value
                            Else
                                DataGridView1.Rows(uu).Cells("Column1").Value = carray
                                carray = Nothing
                                Exit For
                            End If
                        End If
                    Next
952:
                ElseIf DataGridView1.Rows(uu).Cells("Column1").Value.ToString = "=" And uu = 0 And cr11 = 0 Then
                    ' On the first row an "=" has no rows above to total, so it becomes 0 when
                    ' cr11 is 0.
                    DataGridView1.Rows(uu).Cells("Column1").Value = 0
                End If
                ' When cr11 is above 0, the first row's "=" takes the numeric sum of Label11 and
                ' Label12 instead.
                If uu = 0 And DataGridView1.Rows(uu).Cells("Column1").Value.ToString = "=" And cr11 > 0 Then
                    DataGridView1.Rows(uu).Cells("Column1").Value = Val(Label11.Text) + Val(Label12.Text)
                End If

            ElseIf zx = 1 Then 'مدين
                ' Mirrors the Column1 rule: a non-zero Column2 clears Column1.
                If Val(DataGridView1.Rows(uu).Cells("Column2").Value) <> 0 Then
                    DataGridView1.Rows(uu).Cells("Column1").Value = 0

                End If
                ' An "=" in Column2 totals the Column1 amounts of the rows directly above whose
                ' Column2 is 0. It stops at the first row with a Column2 amount or at the top, the
                ' same way as the Column1 scan.
                If DataGridView1.Rows(uu).Cells("Column2").Value.ToString = "=" And uu > 0 Then
                    For ii = 0 To 100
                        Dim BGG = uu - (ii + 1)
                        If BGG < 0 Then
                            DataGridView1.Rows(uu).Cells("Column2").Value = carray
                            carray = Nothing
                            Exit For
                        Else
                            If DataGridView1.Rows(uu - (ii + 1)).Cells("Column2").Value = 0 Then
                                carray = carray + DataGridView1.Rows(uu - (ii + 1)).Cells("Column1").Value
                            Else
                                DataGridView1.Rows(uu).Cells("Column2").Value = carray
                                carray = Nothing
                                Exit For
                            End If
                        End If
                    Next
951:
                ElseIf DataGridView1.Rows(uu).Cells("Column2").Value.ToString.Contains("%") And uu > 0 Then
                    ' A percent entry backs a net amount out of the previous row's credit. "15%"
                    ' gives Val 15, then the divisor 1.15, so a credit of 230 becomes 230 / 1.15
                    ' = 200.
                    treemain = DataGridView1.Rows(uu - 1).Cells("Column1").Value.ToString
                    carry4 = Val(DataGridView1.Rows(uu).Cells("Column2").Value.ToString)
                    carry4 = 1 + carry4 / 100
                    carray = treemain / carry4
                    ' Format with countn rounds the quotient to the form's number format before it
                    ' goes back into the Decimal and the cell.
                    carray = Format(carray, countn)
                    DataGridView1.Rows(uu).Cells("Column2").Value = carray
                ElseIf DataGridView1.Rows(uu).Cells("Column2").Value.ToString = "=" And uu = 0 Then
                    ' Unlike Column1, an "=" in the first row's Column2 becomes 0 with no cr11
                    ' case.
                    DataGridView1.Rows(uu).Cells("Column2").Value = 0
                End If
            End If

            ' Typing "=" into Column8 or Column7 on any row but the first copies Column8, Column7,
            ' Column5 and Column13 together from the row above, so those four stay consistent.
            If zx = 2 And uu > 0 Or zx = 3 And uu > 0 Then
                If DataGridView1.Rows(uu).Cells("Column8").Value = "=" Or DataGridView1.Rows(uu).Cells("Column7").Value = "=" Then
                    DataGridView1.Rows(uu).Cells("Column8").Value = DataGridView1.Rows(uu - 1).Cells("Column8").Value
                    DataGridView1.Rows(uu).Cells("Column7").Value = DataGridView1.Rows(uu - 1).Cells("Column7").Value
                    DataGridView1.Rows(uu).Cells("Column5").Value = DataGridView1.Rows(uu - 1).Cells("Column5").Value
                    DataGridView1.Rows(uu).Cells("Column13").Value = DataGridView1.Rows(uu - 1).Cells("Column13").Value
                End If
            End If
            ' The same "=" copy-down applies singly to Column12, Column9, Column3 and Column14,
            ' when the edited column index is 6, 8, 11 or 12 respectively.
            If zx = 6 And uu > 0 Then
                If DataGridView1.Rows(uu).Cells("Column12").Value = "=" Then
                    DataGridView1.Rows(uu).Cells("Column12").Value = DataGridView1.Rows(uu - 1).Cells("Column12").Value
                End If
            End If
            If zx = 8 And uu > 0 Then
                If DataGridView1.Rows(uu).Cells("Column9").Value = "=" Then
                    DataGridView1.Rows(uu).Cells("Column9").Value = DataGridView1.Rows(uu - 1).Cells("Column9").Value
                End If
            End If
            If zx = 11 And uu > 0 Then
                If DataGridView1.Rows(uu).Cells("Column3").Value = "=" Then
                    DataGridView1.Rows(uu).Cells("Column3").Value = DataGridView1.Rows(uu - 1).Cells("Column3").Value
                End If
            End If
            If zx = 12 And uu > 0 Then
                If DataGridView1.Rows(uu).Cells("Column14").Value = "=" Then
                    DataGridView1.Rows(uu).Cells("Column14").Value = DataGridView1.Rows(uu - 1).Cells("Column14").Value
                End If

            End If
            Dim adr23 As String
            Dim adrp As String
            Dim adrk As String
            Dim adrm2 As String


            ' These four reads fall back to an empty string when the cell holds Nothing, because
            ' ToString on Nothing throws. An empty value later keeps the index 7, 12 and 13
            ' lookups from running.
            Try
                Dim DGVCellVALUE = DataGridView1.Rows(uu).Cells("Column13").Value.ToString
                adr23 = DGVCellVALUE
            Catch ex As Exception
                adr23 = ""
            End Try
            Try
                Dim DGVCellVALUE = DataGridView1.Rows(uu).Cells("Column16").Value.ToString
                adrp = DGVCellVALUE
            Catch ex As Exception

                adrp = ""
            End Try
            Try
                Dim DGVCellVALUE = DataGridView1.Rows(uu).Cells("Column14").Value.ToString
                adrk = DGVCellVALUE
            Catch ex As Exception

                adrk = ""
            End Try
            Try
                Dim DGVCellVALUE = DataGridView1.Rows(uu).Cells("Column6").Value.ToString
                adrm2 = DGVCellVALUE
            Catch ex As Exception

                adrm2 = ""
            End Try
            If zx = 0 Or zx = 1 Then
                If Val(DataGridView1(0, uu).Value) <> 0 Then
                    treemain = (Val(DataGridView1(0, uu).Value) * (TextBox6.Text.Trim))
                    treemain = Format(treemain, countn)
                    DataGridView1.Rows(uu).Cells("Column4").Value = treemain
                ElseIf Val(DataGridView1(1, uu).Value) <> 0 Then
                    treemain = (Val(DataGridView1(1, uu).Value) * (TextBox6.Text.Trim))
                    treemain = Format(treemain, countn)
                    DataGridView1.Rows(uu).Cells("Column4").Value = treemain
                End If
            End If
            ' Column4 is the amount times the rate in TextBox6, taken from grid column 0 if
            ' non-zero and otherwise from column 1, then rounded with countn. For example, 100 at
            ' a rate of 3.75 gives 375. When both are 0, Column4 keeps its old value. This step
            ' runs on every edit that gets this far, not only on amount edits.
            If Val(DataGridView1(0, uu).Value) <> 0 Then
                ' A TextBox6 text that is not a number makes this multiplication throw, and the
                ' outer Catch reports it in a message box.
                treemain = (Val(DataGridView1(0, uu).Value) * (TextBox6.Text.Trim))
                treemain = Format(treemain, countn)
                DataGridView1.Rows(uu).Cells("Column4").Value = treemain
            ElseIf Val(DataGridView1(1, uu).Value) <> 0 Then
                treemain = (Val(DataGridView1(1, uu).Value) * (TextBox6.Text.Trim))
                treemain = Format(treemain, countn)
                DataGridView1.Rows(uu).Cells("Column4").Value = treemain
            End If
            ' Column8 edits look up the typed code in treetable, ignoring rows whose cchek is 2.
            ' An empty code goes straight to refdata.
            If zx = 2 Then
                If DataGridView1.Rows(uu).Cells("Column8").Value = Nothing Or DataGridView1.Rows(uu).Cells("Column8").Value = "" Then
                    GoTo 11
                End If
                adr2 = DataGridView1.Rows(uu).Cells("Column8").Value
                If adr2 = "" Then
                    GoTo 11
                End If
                strSQL3 = "select * from treetable where anumber = @adr AND cchek <> 2 order by aname asc"
                data_adapter3 = New SqlClient.SqlDataAdapter(strSQL3, CSUD)
                data_adapter3.SelectCommand.Parameters.AddWithValue("@adr", If(adr2, ""))
                data_set3 = New DataSet()
                data_adapter3.Fill(data_set3)
                ' kk3 is the row count minus 1, so 0 means exactly one match. Zero matches give -1
                ' and several give a positive number, and both fall through to the substring
                ' search below.
                kk3 = data_set3.Tables(0).Rows.Count - 1
                If kk3 = 0 Then
                    ' A single match fills Column13, Column5, Column7 and Column8 from acom,
                    ' trea11, aname and anumber, then skips the remaining branches.
                    data_row3 = data_set3.Tables(0).Rows(kk3)
                    DataGridView1.Rows(uu).Cells("Column13").Value = data_row3("acom")
                    DataGridView1.Rows(uu).Cells("Column5").Value = data_row3("trea11")
                    DataGridView1.Rows(uu).Cells("Column7").Value = data_row3("aname")
                    DataGridView1.Rows(uu).Cells("Column8").Value = data_row3("anumber")
                    GoTo 11
                End If
                ' The second query matches the code anywhere inside anumber. The parameter keeps
                ' the typed text out of the SQL string, but a % or _ in it still acts as a LIKE
                ' wildcard.
                strSQL3 = "select * from treetable where anumber like '%' + @adr + '%' AND cchek <> 2 order by aname asc"
                data_adapter3 = New SqlClient.SqlDataAdapter(strSQL3, CSUD)
                data_adapter3.SelectCommand.Parameters.AddWithValue("@adr", If(adr2, ""))
                data_set3 = New DataSet()
                data_adapter3.Fill(data_set3)
                kk3 = data_set3.Tables(0).Rows.Count - 1
                If kk3 = 0 Then
                    data_row3 = data_set3.Tables(0).Rows(kk3)
                    DataGridView1.Rows(uu).Cells("Column13").Value = data_row3("acom")
                    DataGridView1.Rows(uu).Cells("Column5").Value = data_row3("trea11")
                    DataGridView1.Rows(uu).Cells("Column7").Value = data_row3("aname")
                    DataGridView1.Rows(uu).Cells("Column8").Value = data_row3("anumber")
                    GoTo 11
                ElseIf kk3 <> 0 Then
                    ' No match or several matches open GroupBox3 with the typed text in TextBox10
                    ' and the grid disabled. show_g is set to "A" and Button3 is shown, Column13
                    ' is cleared, and the handler exits without reaching refdata.
                    DataGridView1.Enabled = False
                    GroupBox3.Visible = True
                    GroupBox3.BringToFront()
                    GroupBox3.Select()
                    show_g = "A"
                    Button3.Visible = True
                    TextBox10.Text = adr2
                    TextBox10.Select()
                    DataGridView1.Rows(uu).Cells("Column13").Value = ""
                    Exit Sub
                End If
            ElseIf zx = 3 Then
                ' Column7 edits run the same two-step lookup on aname, exact first and then
                ' substring, with the same fills and the same GroupBox3 fallback.
                adr2 = DataGridView1.Rows(uu).Cells("Column7").Value
                If adr2 = "" Then
                    GoTo 11
                End If

                strSQL3 = "select * from treetable where aname = @adr AND cchek <> 2 order by aname asc"
                data_adapter3 = New SqlClient.SqlDataAdapter(strSQL3, CSUD)
                data_adapter3.SelectCommand.Parameters.AddWithValue("@adr", If(adr2, ""))
                data_set3 = New DataSet()

                data_adapter3.Fill(data_set3)
                kk3 = data_set3.Tables(0).Rows.Count - 1
                If kk3 = 0 Then
                    data_row3 = data_set3.Tables(0).Rows(kk3)
                    DataGridView1.Rows(uu).Cells("Column13").Value = data_row3("acom")
                    DataGridView1.Rows(uu).Cells("Column5").Value = data_row3("trea11")
                    DataGridView1.Rows(uu).Cells("Column7").Value = data_row3("aname")
                    DataGridView1.Rows(uu).Cells("Column8").Value = data_row3("anumber")
                    GoTo 11
                Else
                    strSQL3 = "select * from treetable where aname like '%' + @adr + '%' AND cchek <> 2 order by aname asc"
                    data_adapter3 = New SqlClient.SqlDataAdapter(strSQL3, CSUD)
                    data_adapter3.SelectCommand.Parameters.AddWithValue("@adr", If(adr2, ""))
                    data_set3 = New DataSet()
                    data_adapter3.Fill(data_set3)
                    kk3 = data_set3.Tables(0).Rows.Count - 1
                    If kk3 = 0 Then
                        data_row3 = data_set3.Tables(0).Rows(kk3)
                        DataGridView1.Rows(uu).Cells("Column13").Value = data_row3("acom")
                        DataGridView1.Rows(uu).Cells("Column5").Value = data_row3("trea11")
                        DataGridView1.Rows(uu).Cells("Column7").Value = data_row3("aname")
                        DataGridView1.Rows(uu).Cells("Column8").Value = data_row3("anumber")
                        GoTo 11
                    ElseIf kk3 <> 0 Then
                        DataGridView1.Enabled = False
                        GroupBox3.Visible = True
                        GroupBox3.BringToFront()
                        GroupBox3.Select()
                        show_g = "A"
                        Button3.Visible = True
                        TextBox10.Text = adr2
                        TextBox10.Select()

                        DataGridView1.Rows(uu).Cells("Column13").Value = ""
                        Exit Sub
                    End If
                End If
            ElseIf zx = 4 Then
                ' Column5 edits search on trea11. Unlike the code and name branches, an empty
                ' value is still searched, and its substring pass then matches every row whose
                ' trea11 is not null.
                adr2 = DataGridView1.Rows(uu).Cells("Column5").Value
                strSQL3 = "select * from treetable where trea11 = @adr AND cchek <> 2 order by aname asc"
                data_adapter3 = New SqlClient.SqlDataAdapter(strSQL3, CSUD)
                data_adapter3.SelectCommand.Parameters.AddWithValue("@adr", If(adr2, ""))
                data_set3 = New DataSet()
                data_adapter3.Fill(data_set3)
                kk3 = data_set3.Tables(0).Rows.Count - 1
                If kk3 = 0 Then
                    data_row3 = data_set3.Tables(0).Rows(kk3)
                    DataGridView1.Rows(uu).Cells("Column13").Value = data_row3("acom")
                    DataGridView1.Rows(uu).Cells("Column5").Value = data_row3("trea11")
                    DataGridView1.Rows(uu).Cells("Column7").Value = data_row3("aname")
                    DataGridView1.Rows(uu).Cells("Column8").Value = data_row3("anumber")
                    GoTo 11
                Else
                    strSQL3 = "select * from treetable where trea11 like '%' + @adr + '%' AND cchek <> 2 order by aname asc"
                    data_adapter3 = New SqlClient.SqlDataAdapter(strSQL3, CSUD)
                    data_adapter3.SelectCommand.Parameters.AddWithValue("@adr", If(adr2, ""))
                    data_set3 = New DataSet()
                    data_adapter3.Fill(data_set3)
                    kk3 = data_set3.Tables(0).Rows.Count - 1
                    If kk3 = 0 Then
                        data_row3 = data_set3.Tables(0).Rows(kk3)
                        DataGridView1.Rows(uu).Cells("Column13").Value = data_row3("acom")
                        DataGridView1.Rows(uu).Cells("Column5").Value = data_row3("trea11")
                        DataGridView1.Rows(uu).Cells("Column7").Value = data_row3("aname")
                        DataGridView1.Rows(uu).Cells("Column8").Value = data_row3("anumber")
                        GoTo 11
                    ElseIf kk3 <> 0 Then
                        DataGridView1.Enabled = False
                        GroupBox3.Visible = True
                        GroupBox3.BringToFront()
                        GroupBox3.Select()
                        show_g = "A"
                        Button3.Visible = True
                        TextBox10.Text = adr2
                        TextBox10.Select()
                        DataGridView1.Rows(uu).Cells("Column13").Value = ""
                        Exit Sub
                    End If
                End If

            ElseIf zx = 7 Then
                ' Column16 edits look up aname. On one match they fill Column16 and Column9 from
                ' aname and trea24, then continue to the bas679 step instead of jumping to label
                ' 11.
                If adrp <> "" Then
                    strSQL3 = "select * from treetable where aname = @adrp AND cchek <> 2 order by aname asc"
                    data_adapter3 = New SqlClient.SqlDataAdapter(strSQL3, CSUD)
                    data_adapter3.SelectCommand.Parameters.AddWithValue("@adrp", adrp)
                    data_set3 = New DataSet()
                    data_adapter3.Fill(data_set3)
                    kk3 = data_set3.Tables(0).Rows.Count - 1
                    If kk3 = 0 Then
                        data_row3 = data_set3.Tables(0).Rows(kk3)
                        DataGridView1.Rows(uu).Cells("Column16").Value = data_row3("aname")
                        DataGridView1.Rows(uu).Cells("Column9").Value = data_row3("trea24")
                    Else
                    strSQL3 = "select * from treetable where aname like '%' + @adrp + '%' AND cchek <> 2 order by aname asc"
                    data_adapter3 = New SqlClient.SqlDataAdapter(strSQL3, CSUD)
                    data_adapter3.SelectCommand.Parameters.AddWithValue("@adrp", adrp)
                    data_set3 = New DataSet()
                    data_adapter3.Fill(data_set3)
                    kk3 = data_set3.Tables(0).Rows.Count - 1
                    If kk3 = 0 Then
                        data_row3 = data_set3.Tables(0).Rows(kk3)
                        DataGridView1.Rows(uu).Cells("Column16").Value = data_row3("aname")
                        DataGridView1.Rows(uu).Cells("Column9").Value = data_row3("trea24")
                    ElseIf kk3 > 0 Then
                        DataGridView1.Enabled = False
                        GroupBox3.Visible = True
                        GroupBox3.BringToFront()
                        GroupBox3.Select()
                        show_g = "N"
                        Button3.Visible = True
                        TextBox10.Text = adrp
                        TextBox10.Select()
                        DataGridView1.Rows(uu).Cells("Column13").Value = ""
                        Exit Sub
                    End If
                    End If
                End If
            ElseIf zx = 9 Then
                ' Column15 is derived from the Column17 category: an empty category, or one of the
                ' three listed ones, gives 0.
                If DataGridView1.Rows(uu).Cells("Column17").Value = "" Then
                    DataGridView1.Rows(uu).Cells("Column15").Value = 0
                ElseIf DataGridView1.Rows(uu).Cells("Column17").Value = "استيرادات بحتساب عكسي" Or DataGridView1.Rows(uu).Cells("Column17").Value = "مشتريات بنسبة صفرية" Or DataGridView1.Rows(uu).Cells("Column17").Value = "مشتريات بنسبة معفاة" Then
                    DataGridView1.Rows(uu).Cells("Column15").Value = 0

                ElseIf DataGridView1.Rows(uu).Cells("Column17").Value = "مبيعات نسبة اساسية" Then
                    ' For this one sales category, the Column2 amount is treated as including 15
                    ' percent. For example, 115 gives 115 / 1.15 = 100, so Column15 holds 15.
                    Dim asas17, asas18 As Decimal
                    asas17 = DataGridView1.Rows(uu).Cells("Column2").Value.ToString
                    asas18 = "1.15"
                    treemain = asas17 / asas18
                    treemain = Format(treemain, countn)
                    DataGridView1.Rows(uu).Cells("Column15").Value = asas17 - treemain
                Else
                    ' Any other category takes 15 percent of Column1, so 200 gives 30. CDec throws
                    ' on a non-numeric Column1, and the outer Catch reports it.
                    treemain = (CDec(DataGridView1.Rows(uu).Cells("Column1").Value) * 15) / 100
                    treemain = Format(treemain, countn)
                    DataGridView1.Rows(uu).Cells("Column15").Value = treemain
                End If

            ElseIf zx = 12 And adrk <> "" Or zx = 13 And adrm2 <> "" Then
                ' Column index 12 and 13 edits search mklfa for the text in either mklfa2 or
                ' mklfa10, counting only rows whose mklfa8 is '1'. AND binds tighter than OR, so
                ' the flag applies to both alternatives. An index 13 edit searches with the
                ' Column6 text, and an index 12 edit with Column14.
                strSQL3 = "select * from mklfa where mklfa2 = @adrk and mklfa8 ='1' or mklfa10 = @adrk and mklfa8 ='1'"
                data_adapter3 = New SqlClient.SqlDataAdapter(strSQL3, CSUD)
                data_adapter3.SelectCommand.Parameters.AddWithValue("@adrk", If(zx = 13, adrm2, adrk))
                data_set3 = New DataSet()
                data_adapter3.Fill(data_set3)
                kk3 = data_set3.Tables(0).Rows.Count - 1
                If kk3 = 0 Then
                    data_row3 = data_set3.Tables(0).Rows(kk3)
                    ' One match writes mklfa2 back to Column14 and mklfa10 to Column6, so entering
                    ' either value completes the pair.
                    DataGridView1.Rows(uu).Cells("Column14").Value = data_row3("mklfa2")
                    DataGridView1.Rows(uu).Cells("Column6").Value = data_row3("mklfa10")
                    GoTo 11
                Else
                    strSQL3 = "select * from mklfa where mklfa2 like '%' + @adrk + '%' and mklfa8 ='1' or mklfa10 like '%' + @adrk + '%' and mklfa8 ='1'"
                    data_adapter3 = New SqlClient.SqlDataAdapter(strSQL3, CSUD)
                    data_adapter3.SelectCommand.Parameters.AddWithValue("@adrk", If(zx = 13, adrm2, adrk))
                    data_set3 = New DataSet()
                    data_adapter3.Fill(data_set3)
                    kk3 = data_set3.Tables(0).Rows.Count - 1
                    If kk3 = 0 Then
                        data_row3 = data_set3.Tables(0).Rows(kk3)
                        DataGridView1.Rows(uu).Cells("Column14").Value = data_row3("mklfa2")
                        DataGridView1.Rows(uu).Cells("Column6").Value = data_row3("mklfa10")
                        GoTo 11
                    ElseIf kk3 <> 0 Then

                        ' No match or several open GroupBox3 with show_g "M" and Button3 hidden.
                        ' TextBox10 is seeded from Column14 when close_lan is "1" or "3" and from
                        ' Column6 when it is "2". Both cells are cleared before the handler
                        ' leaves.
                        DataGridView1.Enabled = False
                        GroupBox3.Visible = True
                        GroupBox3.BringToFront()
                        GroupBox3.Select()
                        show_g = "M"
                        Button3.Visible = False
                        If close_lan = "1" Or close_lan = "3" Then
                            TextBox10.Text = adrk
                        ElseIf close_lan = "2" Then
                            TextBox10.Text = adrm2
                        End If
                        TextBox10.Select()
                        DataGridView1.Rows(uu).Cells("Column14").Value = ""
                        DataGridView1.Rows(uu).Cells("Column6").Value = ""
                        Exit Sub
                    End If

                End If
            End If
            ' With bas679 set to "1", Column15 is recomputed on every edit that reaches this
            ' point, whatever column changed. Successful lookups that jump to label 11 skip this
            ' step.
            If bas679 = "1" Then
                If DataGridView1.Rows(uu).Cells("Column17").Value = "" Then
                    DataGridView1.Rows(uu).Cells("Column15").Value = 0
                ElseIf DataGridView1.Rows(uu).Cells("Column17").Value = "استيرادات بحتساب عكسي" Or DataGridView1.Rows(uu).Cells("Column17").Value = "مشتريات بنسبة صفرية" Or DataGridView1.Rows(uu).Cells("Column17").Value = "مشتريات بنسبة معفاة" Then
                    DataGridView1.Rows(uu).Cells("Column15").Value = 0

                ElseIf DataGridView1.Rows(uu).Cells("Column17").Value = "مبيعات نسبة اساسية" Then
                    Dim asas17, asas18 As Decimal
                    asas17 = DataGridView1.Rows(uu).Cells("Column2").Value.ToString
                    asas18 = "1.15"
                    treemain = asas17 / asas18
                    treemain = Format(treemain, countn)
                    DataGridView1.Rows(uu).Cells("Column15").Value = asas17 - treemain
                ElseIf Val(DataGridView1.Rows(uu).Cells("Column1").Value) > 0 Then
                    treemain = (CDec(DataGridView1.Rows(uu).Cells("Column1").Value) * 15) / 100
                    treemain = Format(treemain, countn)
                    DataGridView1.Rows(uu).Cells("Column15").Value = treemain
                Else
                    treemain = (CDec(DataGridView1.Rows(uu).Cells("Column2").Value) * 15) / 100
                    treemain = Format(treemain, countn)
                    DataGridView1.Rows(uu).Cells("Column15").Value = treemain
                End If
            End If
11:
            ' refdata runs after every path that completes. The exits that open GroupBox3, or
            ' return on dooff120, skip it.
            Call refdata()

        Catch ex As Exception
            ' Any exception above, such as a failed query or a failed numeric conversion, is shown
            ' as a warning message. Changes already made to the row before the failure stay in the
            ' grid.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - R1210")
        End Try
    End Sub
End Class
