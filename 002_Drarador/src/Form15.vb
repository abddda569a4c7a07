' Builds a per-material sales summary for one account and date range, and shows the result in a
' styled grid. salse_rep6 walks the account's bill rows and calls fg once per distinct material.
' salse_rep4 expands a tree code into its checked items and hands each one to mat_g. salse_rep5
' totals the sale rows of one material's table, prices them by the method named in sser, and
' writes one summary row through insert_record1. These steps pass their inputs and running totals
' through form-level fields, so the radio buttons and fields such as mat, sser, strtdate and
' enddate must be set before the report methods run.
Imports System.Data.SqlClient
Imports JbsaPrintDataGridView

Partial Public Class Form15
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Colour table handed to the ToolStrip renderer in Form15_Load.
    ''' </summary>
    Dim mnuColoring As New MenuColoring
    Dim data_adapter3 As SqlDataAdapter
    Dim data_adapter4 As SqlDataAdapter
    Dim data_adapter7 As SqlDataAdapter
    Dim data_adapter8 As SqlDataAdapter
    Dim data_adapter19 As SqlDataAdapter

    Dim query4 As String
    Dim kk4, ki, kii, km As String
    Dim ddd, accm, mat As String
    Dim query3, d11, kind, nu As String
    Dim query7, query8 As String
    ''' <summary>
    ''' The kk values hold Rows.Count - 1, so an empty table gives -1 and the For loops that use
    ''' them run zero times.
    ''' </summary>
    Dim kk3, ii, nu1, iii, kk7, kk8 As Integer
    ''' <summary>
    ''' Running figures for salse_rep5: qq is quantity sold, hasm is total discount, qqq and sss are
    ''' the quantity and price of the weighted average so far, mmm is the chosen unit price, and eg
    ''' and eg1 are the gross and net values.
    ''' </summary>
    Dim mmm, eg, hasm, eg1, qqq, qq, sss, mmm1 As Decimal
    ''' <summary>
    ''' sser names the pricing method that salse_rep5 matches against its three Arabic labels; any
    ''' other value leaves mmm as it was.
    ''' </summary>
    Dim strSQL19, sser, mate, maten As String
    Dim data_row19 As DataRow
    Dim data_row3 As DataRow
    Dim data_row4 As DataRow
    Dim data_row7, data_row8 As DataRow
    Dim data_set19, data_set3, data_set4 As DataSet
    Dim data_set5 As DataSet
    Dim data_set7, data_set8 As DataSet
    Dim i, jj, kk19 As Integer
    Dim strtdate, enddate, materr As String

    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents DataGrid1 As System.Windows.Forms.DataGrid
    Friend WithEvents RadioButton1 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton2 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton4 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton5 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton6 As System.Windows.Forms.RadioButton
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents CheckBox2 As System.Windows.Forms.CheckBox
    Friend WithEvents TextBox3 As System.Windows.Forms.TextBox

    Private Sub TextBox5_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox5.TextChanged

    End Sub
    ''' <summary>
    ''' Binds the first table of data_set5 to DataGrid1 and gives its unit-price column the "average
    ''' sales" header. The style applies only because its MappingName equals the bound table's name.
    ''' </summary>
    Private Sub DisplayResults()
        ' Clearing first lets the method run again without adding a second style with the same
        ' MappingName, which the style collection does not accept.
        DataGrid1.TableStyles.Clear()
        Me.DataGrid1.DataSource = data_set5.Tables(0)
        Dim tablestyle As New DataGridTableStyle
        tablestyle.MappingName = data_set5.Tables(0).TableName
        tablestyle.BackColor = Color.White
        tablestyle.AlternatingBackColor = Color.Lavender
        tablestyle.ForeColor = Color.Black
        tablestyle.GridLineColor = Color.Silver
        tablestyle.GridLineStyle = DataGridLineStyle.Solid
        tablestyle.HeaderBackColor = Color.WhiteSmoke
        tablestyle.HeaderForeColor = Color.Black
        tablestyle.HeaderFont = New Font("Arial", 11, FontStyle.Bold, GraphicsUnit.Point, 0)
        tablestyle.AllowSorting = False
        tablestyle.RowHeaderWidth = 15
        Dim textcol As New DataGridTextBoxColumn
        textcol.MappingName = "material"
        textcol.HeaderText = "اسم المادة"
        ' An empty NullText shows blank cells for DBNull values instead of the default null
        ' marker.
        textcol.NullText = ""
        textcol.Width = 300
        tablestyle.GridColumnStyles.Add(textcol)
        Dim textcol11 As New DataGridTextBoxColumn
        textcol11.MappingName = "ccount"
        textcol11.HeaderText = "عدد الفواتير "
        textcol11.NullText = ""
        textcol11.Width = 115
        tablestyle.GridColumnStyles.Add(textcol11)
        Dim textcol1 As New DataGridTextBoxColumn
        textcol1.MappingName = "amo"
        textcol1.HeaderText = "الكمية المباعة"
        textcol1.NullText = ""
        textcol1.Width = 80
        tablestyle.GridColumnStyles.Add(textcol1)
        Dim textcol2 As New DataGridTextBoxColumn
        textcol2.MappingName = "ppu"
        textcol2.HeaderText = "وسطي المبيعات"
        textcol2.NullText = ""
        textcol2.Width = 85
        tablestyle.GridColumnStyles.Add(textcol2)
        Dim textcol3 As New DataGridTextBoxColumn
        textcol3.MappingName = "ssum"
        textcol3.HeaderText = "المجموع"
        textcol3.NullText = ""
        textcol3.Width = 120
        tablestyle.GridColumnStyles.Add(textcol3)
        Dim textcol4 As New DataGridTextBoxColumn
        textcol4.MappingName = "discount"
        textcol4.HeaderText = "الخصم"
        textcol4.NullText = ""
        textcol4.Width = 80
        tablestyle.GridColumnStyles.Add(textcol4)
        Dim textcol5 As New DataGridTextBoxColumn
        textcol5.MappingName = "ddiscount"
        textcol5.HeaderText = "الاجمالي"
        textcol5.NullText = ""

        textcol5.Width = 120
        tablestyle.GridColumnStyles.Add(textcol5)
        DataGrid1.TableStyles.Add(tablestyle)

    End Sub
    ''' <summary>
    ''' Same layout as DisplayResults, except that the unit-price column (ppu) is headed "last
    ''' purchase", matching the pricing method of that name in salse_rep5.
    ''' </summary>
    Private Sub DisplayResults1()
        DataGrid1.TableStyles.Clear()
        Me.DataGrid1.DataSource = data_set5.Tables(0)
        Dim tablestyle1 As New DataGridTableStyle
        tablestyle1.MappingName = data_set5.Tables(0).TableName
        tablestyle1.BackColor = Color.White
        tablestyle1.AlternatingBackColor = Color.Lavender
        tablestyle1.ForeColor = Color.Black
        tablestyle1.GridLineColor = Color.Silver
        tablestyle1.GridLineStyle = DataGridLineStyle.Solid
        tablestyle1.HeaderBackColor = Color.WhiteSmoke
        tablestyle1.HeaderForeColor = Color.Black
        tablestyle1.HeaderFont = New Font("Arial", 11, FontStyle.Bold, GraphicsUnit.Point, 0)
        tablestyle1.AllowSorting = False
        tablestyle1.RowHeaderWidth = 15
        Dim textcol As New DataGridTextBoxColumn
        textcol.MappingName = "material"
        textcol.HeaderText = "اسم المادة"
        textcol.NullText = ""
        textcol.Width = 300
        tablestyle1.GridColumnStyles.Add(textcol)
        Dim textcol11 As New DataGridTextBoxColumn
        textcol11.MappingName = "ccount"
        textcol11.HeaderText = "عدد الفواتير "
        textcol11.NullText = ""
        textcol11.Width = 115
        tablestyle1.GridColumnStyles.Add(textcol11)
        Dim textcol1 As New DataGridTextBoxColumn
        textcol1.MappingName = "amo"
        textcol1.HeaderText = "الكمية المباعة"
        textcol1.NullText = ""
        textcol1.Width = 80
        tablestyle1.GridColumnStyles.Add(textcol1)
        Dim textcol2 As New DataGridTextBoxColumn
        textcol2.MappingName = "ppu"
        textcol2.HeaderText = "أخر شراء"
        textcol2.NullText = ""
        textcol2.Width = 85
        tablestyle1.GridColumnStyles.Add(textcol2)
        Dim textcol3 As New DataGridTextBoxColumn
        textcol3.MappingName = "ssum"
        textcol3.HeaderText = "المجموع"
        textcol3.NullText = ""
        textcol3.Width = 120
        tablestyle1.GridColumnStyles.Add(textcol3)
        Dim textcol4 As New DataGridTextBoxColumn
        textcol4.MappingName = "discount"
        textcol4.HeaderText = "الخصم"
        textcol4.NullText = ""
        textcol4.Width = 80
        tablestyle1.GridColumnStyles.Add(textcol4)
        Dim textcol5 As New DataGridTextBoxColumn
        textcol5.MappingName = "ddiscount"
        textcol5.HeaderText = "الاجمالي"
        textcol5.NullText = ""

        textcol5.Width = 120
        tablestyle1.GridColumnStyles.Add(textcol5)
        DataGrid1.TableStyles.Add(tablestyle1)

    End Sub
    ''' <summary>
    ''' Same layout again, with the ppu column headed "average cost" for the cost-based pricing
    ''' method.
    ''' </summary>
    Private Sub DisplayResults2()
        DataGrid1.TableStyles.Clear()
        Me.DataGrid1.DataSource = data_set5.Tables(0)
        Dim tablestyle1 As New DataGridTableStyle
        tablestyle1.MappingName = data_set5.Tables(0).TableName
        tablestyle1.BackColor = Color.White
        tablestyle1.AlternatingBackColor = Color.Lavender
        tablestyle1.ForeColor = Color.Black
        tablestyle1.GridLineColor = Color.Silver
        tablestyle1.GridLineStyle = DataGridLineStyle.Solid
        tablestyle1.HeaderBackColor = Color.WhiteSmoke
        tablestyle1.HeaderForeColor = Color.Black
        tablestyle1.HeaderFont = New Font("Arial", 11, FontStyle.Bold, GraphicsUnit.Point, 0)
        tablestyle1.AllowSorting = False
        tablestyle1.RowHeaderWidth = 15
        Dim textcol As New DataGridTextBoxColumn
        textcol.MappingName = "material"
        textcol.HeaderText = "اسم المادة"
        textcol.NullText = ""
        textcol.Width = 300
        tablestyle1.GridColumnStyles.Add(textcol)
        Dim textcol11 As New DataGridTextBoxColumn
        textcol11.MappingName = "ccount"
        textcol11.HeaderText = "عدد الفواتير "
        textcol11.NullText = ""
        textcol11.Width = 115
        tablestyle1.GridColumnStyles.Add(textcol11)
        Dim textcol1 As New DataGridTextBoxColumn
        textcol1.MappingName = "amo"
        textcol1.HeaderText = "الكمية المباعة"
        textcol1.NullText = ""
        textcol1.Width = 80
        tablestyle1.GridColumnStyles.Add(textcol1)
        Dim textcol2 As New DataGridTextBoxColumn
        textcol2.MappingName = "ppu"
        textcol2.HeaderText = "وسطي التكلفة"
        textcol2.NullText = ""
        textcol2.Width = 85
        tablestyle1.GridColumnStyles.Add(textcol2)
        Dim textcol3 As New DataGridTextBoxColumn
        textcol3.MappingName = "ssum"
        textcol3.HeaderText = "المجموع"
        textcol3.NullText = ""
        textcol3.Width = 120
        tablestyle1.GridColumnStyles.Add(textcol3)
        Dim textcol4 As New DataGridTextBoxColumn
        textcol4.MappingName = "discount"
        textcol4.HeaderText = "الخصم"
        textcol4.NullText = ""
        textcol4.Width = 80
        tablestyle1.GridColumnStyles.Add(textcol4)
        Dim textcol5 As New DataGridTextBoxColumn
        textcol5.MappingName = "ddiscount"
        textcol5.HeaderText = "الاجمالي"
        textcol5.NullText = ""

        textcol5.Width = 120
        tablestyle1.GridColumnStyles.Add(textcol5)
        DataGrid1.TableStyles.Add(tablestyle1)

    End Sub
    ''' <summary>
    ''' Sets the toolbar renderer and the default date range from ffdate and new_date, and checks
    ''' RadioButton4 so that salse_rep5 matches every sale kind by default.
    ''' </summary>
    Private Sub Form15_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ToolStrip1.Renderer = New ToolStripProfessionalRenderer(mnuColoring)
        DateTimePicker1.Value = ffdate
        DateTimePicker2.Value = new_date
        DateTimePicker1.Value = ffdate
        Me.TextBox3.Focus()
        Me.RadioButton1.Checked = True
        Me.RadioButton4.Checked = True
        ToolStripLabel1.Text = comp_name
    End Sub
    Sub salse_rep1()
    End Sub
    Sub salse_rep2()
    End Sub
    Sub salse_rep3()
    End Sub

    ''' <summary>
    ''' Expands the tree node whose code is typed in TextBox2 into all checked nodes under it, and
    ''' passes each one's code, sub-codes and three units to mat_g.
    ''' </summary>
    Sub salse_rep4()
        ' This local kk4 hides the form-level field of the same name, so the field is left
        ' unchanged here.
        Dim kk4, ss As String

        kk4 = Me.TextBox2.Text.Trim
        query7 = "select * from treetable1 where mcom = @mcom"
        data_adapter7 = New SqlDataAdapter(query7, CSUD)
        data_adapter7.SelectCommand.Parameters.AddWithValue("@mcom", kk4)
        data_set7 = New DataSet
        data_adapter7.Fill(data_set7)
        ' Takes the last matching row; at least one row must match, or the index is -1 and the row
        ' lookup throws.
        kk7 = data_set7.Tables(0).Rows.Count - 1

        data_row7 = data_set7.Tables(0).Rows(kk7)

        ss = data_row7("mfraction")
        ' mfraction acts as a path prefix: a node with mfraction "01" matches "01", "0102",
        ' "010205" and so on, and mchek = 1 keeps only checked nodes.
        query8 = "select * from treetable1 where mfraction like @mfraction and mchek = 1 "
        data_adapter8 = New SqlDataAdapter(query8, CSUD)
        data_adapter8.SelectCommand.Parameters.AddWithValue("@mfraction", ss & "%")
        data_set8 = New DataSet
        data_adapter8.Fill(data_set8)
        kk8 = data_set8.Tables(0).Rows.Count - 1
        For jj = 0 To kk8
            data_row8 = data_set8.Tables(0).Rows(jj)
            mat = data_row8("mcom")

            mat_g(mat, data_row8("sub1"), data_row8("sub2"), data_row8("unite1"), data_row8("unite2"), data_row8("unite3"))
        Next
    End Sub
    ''' <summary>
    ''' Summarises one material (mat) for the account in TextBox1 over strtdate to enddate, and
    ''' records the bill count, quantity, unit price, gross, discount and net through
    ''' insert_record1.
    ''' </summary>
    Sub salse_rep5()
        ' Only the branch that is taken assigns a value; kind keeps its earlier value when
        ' RadioButton4 is checked, and ddd is only used in that case.
        If RadioButton4.Checked = True Then
            ddd = "مبيع"
        ElseIf RadioButton5.Checked = True Then
            kind = "مبيع آجل"
        ElseIf RadioButton6.Checked = True Then
            kind = "مبيع نقدي"

        End If
        ' The result of three Modify_table passes over the material code is used as the table to
        ' read, both here and in the purchase queries below.
        d11 = Modify_table(mat)
        d11 = Modify_table(d11)
        d11 = Modify_table(d11)
        If RadioButton4.Checked = True Then
            ' The table name is joined into the SQL text because a name cannot be a parameter. The
            ' bdate, bnumber order keeps each bill's lines next to each other, which the bill
            ' count below depends on.
            query3 = "select * from " & d11 & " where acount = @acount and  bkind like @bkind and bdate >= @strtdate and bdate <= @enddate order by bdate , bnumber asc"
        Else
            query3 = "select * from " & d11 & " where acount = @acount and bdate >= @strtdate and bdate <= @enddate and bkind = @bkind order by bdate , bnumber asc "
        End If

        data_adapter3 = New SqlDataAdapter(query3, CSUD)
        ' A trailing space is appended to the account before it is compared with acount.
        data_adapter3.SelectCommand.Parameters.AddWithValue("@acount", TextBox1.Text.Trim & " ")
        If RadioButton4.Checked = True Then
            ' The LIKE prefix "مبيع%" matches every sale kind, both credit and cash; the other
            ' radio buttons match one kind exactly.
            data_adapter3.SelectCommand.Parameters.AddWithValue("@bkind", ddd & "%")
        Else
            data_adapter3.SelectCommand.Parameters.AddWithValue("@bkind", If(kind, ""))
        End If
        data_adapter3.SelectCommand.Parameters.AddWithValue("@strtdate", If(strtdate, ""))
        data_adapter3.SelectCommand.Parameters.AddWithValue("@enddate", If(enddate, ""))
        data_set3 = New DataSet
        data_adapter3.Fill(data_set3)
        kk3 = data_set3.Tables(0).Rows.Count - 1
        For ii = 0 To kk3
            data_row3 = data_set3.Tables(0).Rows(ii)


            ' Counts distinct bills by watching for bnumber changes between consecutive rows. For
            ' example, bnumbers 5, 5, 7 give nu1 = 2. With no rows, nu1 keeps its earlier value.
            If ii = 0 Then
                nu = data_row3("bnumber")
                nu1 = 1
            Else
                If nu <> data_row3("bnumber") Then
                    nu = data_row3("bnumber")
                    nu1 += 1


                End If
            End If

            ' qq and hasm are not zeroed in this method, so they add on to whatever values the
            ' fields already hold.
            qq += data_row3("a_out")

            ' Weighted average of the sale price by quantity. For example, a first row with a_out
            ' 2 and ppu 10 gives 10; a next row with a_out 3 and ppu 20 gives (2*10 + 3*20) / 5 =
            ' 16, and qqq becomes 5.
            If sser = "وسطي مبيعات" Then
                If ii = 0 Then
                    qqq = data_row3("a_out")
                    sss = data_row3("ppu")
                    mmm = sss
                Else

                    mmm1 = qqq * sss + (data_row3("a_out") * data_row3("ppu"))
                    mmm = mmm1 / (qqq + data_row3("a_out"))
                    qqq = qqq + data_row3("a_out")
                    sss = mmm


                End If
            ElseIf sser = "أخر شراء" Then
                ' Last-purchase price: on the first sale row only, reads the cash-purchase,
                ' credit-purchase and opening rows in range, and takes ppu from the last one in
                ' date and bill order.
                If ii = 0 Then

                    ki = "شراء نقدي"
                    kii = "شراء آجل"
                    km = "أول مدة"
                    query4 = "select * from " & d11 & " where bdate >= @strtdate and bdate <= @enddate and (bkind = @ki or  bkind = @kii or  bkind = @km) order by bdate , bnumber asc "

                    data_adapter4 = New SqlDataAdapter(query4, CSUD)
                    data_adapter4.SelectCommand.Parameters.AddWithValue("@strtdate", If(strtdate, ""))
                    data_adapter4.SelectCommand.Parameters.AddWithValue("@enddate", If(enddate, ""))
                    data_adapter4.SelectCommand.Parameters.AddWithValue("@ki", ki)
                    data_adapter4.SelectCommand.Parameters.AddWithValue("@kii", kii)
                    data_adapter4.SelectCommand.Parameters.AddWithValue("@km", km)
                    data_set4 = New DataSet
                    data_adapter4.Fill(data_set4)

                    kk4 = (data_set4.Tables(0).Rows.Count - 1)

                    ' If no purchase or opening row exists in the range, kk4 is -1 and this lookup
                    ' throws.
                    data_row4 = data_set4.Tables(0).Rows(kk4)

                    mmm = data_row4("ppu")
                End If
            ElseIf sser = "وسطي التكلفة" Then

                ki = "شراء نقدي"
                kii = "شراء آجل"
                km = "أول مدة"
                query4 = "select * from " & d11 & " where bdate >= @strtdate and bdate <= @enddate and (bkind = @ki or  bkind = @kii) order by bdate , bnumber asc "

                data_adapter4 = New SqlDataAdapter(query4, CSUD)
                data_adapter4.SelectCommand.Parameters.AddWithValue("@strtdate", If(strtdate, ""))
                data_adapter4.SelectCommand.Parameters.AddWithValue("@enddate", If(enddate, ""))
                data_adapter4.SelectCommand.Parameters.AddWithValue("@ki", ki)
                data_adapter4.SelectCommand.Parameters.AddWithValue("@kii", kii)
                data_set4 = New DataSet
                data_adapter4.Fill(data_set4)

                kk4 = (data_set4.Tables(0).Rows.Count - 1)

                For iii = 0 To kk4
                    data_row4 = data_set4.Tables(0).Rows(iii)
                    If ii = 0 Then
                        If iii = 0 Then
                            qqq = data_row4("a_in")
                            sss = data_row4("ppu")
                            mmm = sss
                        Else

                            mmm1 = qqq * sss + (data_row4("a_in") * data_row4("ppu"))
                            mmm = mmm1 / (qqq + data_row4("a_in"))
                            qqq = qqq + data_row4("a_in")
                            sss = mmm

                        End If

                    End If
                Next
            End If


            ' Discount is summed per row, while the price applies to the total quantity after the
            ' loop.
            hasm += data_row3("discount")

        Next
        ' Gross is total quantity times the chosen unit price, and net subtracts the discounts.
        ' For example, qq 5, mmm 16 and hasm 8 give eg 80 and eg1 72.
        eg = CDec(qq * mmm)
        eg1 = CDec(eg - hasm)
        ' With RadioButton2 checked, discounts are dropped, so net equals gross.
        If Me.RadioButton2.Checked = True Then
            hasm = 0
            eg1 = CDec(eg - hasm)
        End If

        ' Format returns text in the shared count pattern (counts for the discount), which
        ' converts back into the Decimal fields. Zero values skip formatting.
        If mmm <> 0 Then
            mmm = Format((mmm), count)
        End If
        If eg <> 0 Then
            eg = Format((eg), count)
        End If
        If eg1 <> 0 Then
            eg1 = Format((eg1), count)
        End If
        If hasm <> 0 Then
            hasm = Format((hasm), counts)
        Else
            hasm = 0
        End If
        ' CheckBox2 records materials with no sales too; otherwise a row is written only when the
        ' quantity is not zero.
        If CheckBox2.Checked = True Then
            insert_record1("roro", mat, nu1, qq, mmm, eg, hasm, eg1, strtdate, enddate, Me.TextBox3.Text.Trim, materr, sser, "", Label18.Text, Label22.Text, Label25.Text)
        Else
            If qq <> 0 Then

                insert_record1("roro", mat, nu1, qq, mmm, eg, hasm, eg1, strtdate, enddate, Me.TextBox3.Text.Trim, materr, sser, "", Label18.Text, Label22.Text, Label25.Text)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Walks the bill rows of account accm in material order and calls fg once per distinct
    ''' material. It first stores the chosen sale kind in the ddd and kind fields, which salse_rep5
    ''' reads.
    ''' </summary>
    Sub salse_rep6()
        If RadioButton4.Checked = True Then
            ddd = "مبيع"
        ElseIf RadioButton5.Checked = True Then
            kind = "مبيع آجل"
        ElseIf RadioButton6.Checked = True Then
            kind = "مبيع نقدي"

        End If

        ' Sorting by material puts equal materials next to each other, which the change check
        ' below relies on.
        strSQL19 = "select * from bill where acount  =  @acount order by material"

        data_adapter19 = New SqlDataAdapter(strSQL19, CSUD)
        data_adapter19.SelectCommand.Parameters.AddWithValue("@acount", If(accm, ""))
        data_set19 = New DataSet
        data_adapter19.Fill(data_set19)
        kk19 = data_set19.Tables(0).Rows.Count - 1

        For i = 0 To kk19
            data_row19 = data_set19.Tables(0).Rows(i)
            mate = data_row19("material")


            ' Calls fg on the first row and again only when the material changes. For example,
            ' materials A, A, B lead to fg(A) and then fg(B).
            If i = 0 Then
                maten = mate


                fg(mate)

            Else
                If maten <> mate Then

                    fg(mate)
                    maten = mate

                End If

            End If
        Next

    End Sub
End Class
