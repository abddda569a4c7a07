' Part of Form130 that loads lookup lists from SQL Server into combo boxes, recalculates the item
' grid's areas, piece counts and totals, picks default prices, and prepares the down-payment
' panel. Every query goes through CSUD and keeps its adapter, dataset, row and last-row index in
' class-level fields. Methods that share those fields overwrite each other's results: lode_comb,
' lode_comb2 and lode_comb19 all use data_adapter2 and data_set2. refdata drives the pricing: for
' each grid row it calls get_price, whose outputs d_price and the hd_adna_* minimums are shared
' fields that must be read before the next call replaces them. deflt_price also writes d_price,
' using the mode held in smony.
Imports System.Data
Imports System.Data.SqlClient
Imports System.IO.Ports
Imports System.Math
Imports System.Management
Imports System.Security.Cryptography
Imports System.Drawing.Drawing2D
Imports System.Drawing.Imaging
Imports DevComponents.DotNetBar

Partial Public Class Form130
    Inherits System.Windows.Forms.Form

    Private Sub ToolStripButton5_Click(sender As Object, e As EventArgs) Handles ToolStripButton5.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' Fills ComboBox7 and ComboBox8 with the same acom list, from treetable rows with aend '3' and
    ''' cchek 0 in fraction order. An empty result gives kk1 = -1, so the loop runs zero times and
    ''' both lists stay empty. A query failure is shown in a message box and leaves the lists
    ''' cleared.
    ''' </summary>
    Public Sub lode_comb()
        Try
            ComboBox7.Items.Clear()
            ComboBox8.Items.Clear()
            strSQL1 = "select * from treetable where aend = '3' AND cchek = 0  order by fraction "
            data_adapter2 = New SqlDataAdapter(strSQL1, CSUD)
            data_set2 = New DataSet()
            data_adapter2.Fill(data_set2)
            kk1 = data_set2.Tables(0).Rows.Count - 1
            For i = 0 To kk1
                data_row = data_set2.Tables(0).Rows(i)
                ComboBox7.Items.Add(data_row("acom"))
                ComboBox8.Items.Add(data_row("acom"))
            Next
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2488")
        End Try
    End Sub
    ''' <summary>
    ''' Lists every currency name in ComboBox3, then sets the text to bas61 when it is non-empty and
    ''' falls back to bas42 otherwise.
    ''' </summary>
    Public Sub lode_comb3()
        Try
            ComboBox3.Items.Clear()
            strSQL = "select * from currency "
            data_adapter = New SqlDataAdapter(strSQL, CSUD)
            data_set = New DataSet()
            data_adapter.Fill(data_set)
            kk = data_set.Tables(0).Rows.Count - 1
            For i As Integer = 0 To kk
                data_row = data_set.Tables(0).Rows(i)
                ComboBox3.Items.Add(data_row("cname"))


            Next

            If bas61 = "" Then
                ComboBox3.Text = bas42
            Else
                ComboBox3.Text = bas61
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2489")
        End Try
    End Sub
    ''' <summary>
    ''' Loads store names in ascending sdef order and picks the store shown by default.
    ''' </summary>
    Public Sub lode_comb2()
        Try
            ComboBox2.Items.Clear()
            strSQL2 = "select * from stores1 order by sdef asc"
            data_adapter2 = New SqlDataAdapter(strSQL2, CSUD)
            data_set2 = New DataSet()
            data_adapter2.Fill(data_set2)
            kk2 = data_set2.Tables(0).Rows.Count - 1

            ' kk2 is -1 when no store exists. The form then closes itself, sets stor to 1, opens
            ' Form62 and returns before any list item or default is set.
            If kk2 < 0 Then
                MsgBox("عذراً يجب تعريف مستودعات ", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
                Dim F62 As Form62
                F62 = New Form62
                Me.Close()
                stor = 1
                F62.Show()
                Exit Sub
            End If

            For i = 0 To kk2
                data_row2 = data_set2.Tables(0).Rows(i)
                ComboBox2.Items.Add(data_row2("sname"))
            Next
            ' kk2 is the last index here, so selp1 is the name of the store that sorts last by
            ' sdef. It is shown only when selp is blank; otherwise selp's value is used.
            data_row2 = data_set2.Tables(0).Rows(kk2)
            selp1 = data_row2("sname")
            If selp.Trim = "" Then
                ComboBox2.Text = selp1
            Else
                ComboBox2.Text = selp
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2492")
        End Try
    End Sub
    ''' <summary>
    ''' Lists mklfa2 values for rows flagged mklfa8 = 1, in ascending mklfa2 order.
    ''' </summary>
    Public Sub lode_comb19()
        Try
            ComboBox19.Items.Clear()
            strSQL2 = "select * from mklfa where mklfa8 =1 order by mklfa2 asc"
            data_adapter2 = New SqlDataAdapter(strSQL2, CSUD)
            data_set2 = New DataSet()
            data_adapter2.Fill(data_set2)
            kk2 = data_set2.Tables(0).Rows.Count - 1
            For ii = 0 To kk2
                data_row2 = data_set2.Tables(0).Rows(ii)
                ' The blank first entry lets the user choose no value. It is added inside the
                ' loop, so when the query returns no rows the list stays fully empty, with no
                ' blank item.
                If ii = 0 Then
                    ComboBox19.Items.Add("")
                End If
                ComboBox19.Items.Add(data_row2("mklfa2"))
            Next
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2490")
        End Try
    End Sub
    ''' <summary>
    ''' Same pattern as lode_comb19, listing ename for employees with agent = 1 after a leading
    ''' blank entry when any such employee exists.
    ''' </summary>
    Public Sub lode_comb20()
        Try
            ComboBox20.Items.Clear()
            query4 = "select * from employee where agent = 1 "
            data_adapter4 = New SqlDataAdapter(query4, CSUD)
            data_set4 = New DataSet()
            data_adapter4.Fill(data_set4)
            kk4 = data_set4.Tables(0).Rows.Count - 1
            For ii = 0 To kk4
                data_row4 = data_set4.Tables(0).Rows(ii)
                If ii = 0 Then
                    ComboBox20.Items.Add("")
                End If
                ComboBox20.Items.Add(data_row4("ename"))
            Next
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2491")
        End Try
    End Sub

    ''' <summary>
    ''' Recalculates each grid row's billable area, piece count and line total, then the grand
    ''' total, net amount, row count and total area. basee is 1 while this runs, and the Finally
    ''' block resets it to 0 on every exit path, including the early exit and an exception. Nothing
    ''' is done unless first is 0.
    ''' </summary>
    Public Sub refdata()
        Try
            basee = 1
            If first = 0 Then
                ' lap_datagridveiw1 runs first, and cr11 is then treated as the last grid row
                ' index. A value below 0 means there are no rows, so the total label shows 0.
                lap_datagridveiw1()
                If cr11 < 0 Then
                    Label22.Text = 0
                    Exit Sub
                End If
                mjmer = 0
                mjme = 0
                mjmek = 0
                Dim sumer As Decimal = 0
                Dim sum_mtr As Decimal = 0
                For iii As Integer = 0 To cr11
                    ajmal = ((Val(DataGridView1.Rows(iii).Cells("Column13").Value) * Val(DataGridView1.Rows(iii).Cells("Column12").Value)))

                    ' get_price only reads d_price and the minimum width, height and area when
                    ' exactly one price row matches. Otherwise they are set to 0 for this row.
                    get_price(DataGridView1.Rows(iii).Cells("Column1").Value, ComboBox5.Text, ComboBox6.Text)

                    ' A positive unit price already in Column7 is kept; only a zero or negative
                    ' price is replaced by the looked-up d_price.
                    If DataGridView1.Rows(iii).Cells("Column7").Value <= 0 Then
                        DataGridView1.Rows(iii).Cells("Column7").Value = d_price
                    End If
                    ' Width and height are each raised to the minimums from get_price, then the
                    ' area is raised to the minimum area. Example: 0.8 by 1.5 with minimums 1, 1
                    ' and 2 gives 1 x 1.5 = 1.5, which is lifted to 2; with Column21 = 3, Column3
                    ' becomes 6.000.
                    If DataGridView1.Rows(iii).Cells("Column12").Value < hd_adna_w Then
                        wth1 = hd_adna_w
                    Else
                        wth1 = DataGridView1.Rows(iii).Cells("Column12").Value
                    End If
                    If DataGridView1.Rows(iii).Cells("Column13").Value < hd_adna_h Then
                        hth1 = hd_adna_h
                    Else
                        hth1 = DataGridView1.Rows(iii).Cells("Column13").Value
                    End If
                    Dim asas As Decimal
                    asas = wth1 * hth1
                    If asas < hd_adna_m Then
                        asas = hd_adna_m
                    End If
                    ' The "n3" format rounds to three decimals, and CDbl parses the formatted text
                    ' back into a number.
                    DataGridView1.Rows(iii).Cells("Column3").Value = CDbl(Format(Convert.ToDouble(asas) * Val(DataGridView1.Rows(iii).Cells("Column21").Value), "n3"))
                    strSQL18 = "select * from drarador025 where taa01 = @taa01 and taa440 ='1'"
                    data_adapter18 = New SqlDataAdapter(strSQL18, CSUD)
                    data_adapter18.SelectCommand.Parameters.AddWithValue("@taa01", Convert.ToString(DataGridView1.Rows(iii).Cells("Column1").Value))
                    data_set18 = New DataSet()
                    data_adapter18.Fill(data_set18)
                    kk18 = data_set18.Tables(0).Rows.Count - 1
                    ' The piece count is only set when exactly one matching row exists in
                    ' drarador025.
                    If kk18 = 0 Then
                        data_row18 = data_set18.Tables(0).Rows(kk18)
                        ' For the first three taa03 kinds, the piece count is the height
                        ' (Column13) divided by taa07, rounded to a whole number.
                        If data_row18("taa03") = "معدنية 2.5" Or data_row18("taa03") = "معدنية 5" Or data_row18("taa03") = "خشب 5" Then
                            DataGridView1.Rows(iii).Cells("Column22").Value = CDbl(Format(DataGridView1.Rows(iii).Cells("Column13").Value / data_row18("taa07"), "n0"))
                        ElseIf data_row18("taa03") = "عامودية" Or data_row18("taa03") = "ابواب" Then
                            Dim df_h1 As Decimal = data_row18("taa07")
                            ' For these two kinds, the count comes from the width (Column12)
                            ' instead.
                            DataGridView1.Rows(iii).Cells("Column22").Value = CDbl(Format(DataGridView1.Rows(iii).Cells("Column12").Value / data_row18("taa07"), "n0"))
                            ' For the Column14 opening type matched here, an odd count is raised
                            ' by one so the pieces split evenly. Example: width 2.4 and taa07 0.5
                            ' give 4.8, which rounds to 5 and is then raised to 6.
                            If DataGridView1.Rows(iii).Cells("Column14").Value = "فتحتين" Then
                                If (DataGridView1.Rows(iii).Cells("Column22").Value Mod 2 <> 0) Then
                                    DataGridView1.Rows(iii).Cells("Column22").Value = Val(DataGridView1.Rows(iii).Cells("Column22").Value) + 1
                                End If
                            End If
                        Else
                            DataGridView1.Rows(iii).Cells("Column10").Value = Format(Val(DataGridView1.Rows(iii).Cells("Column7").Value) * Val(DataGridView1.Rows(iii).Cells("Column21").Value), "n0")
                        End If
                    End If
                    ' Column3 is 0 when the area works out to zero, for example zero width or
                    ' height with no minimums. The line is then priced per unit, as price times
                    ' Column21, instead of price times area.
                    If Val(DataGridView1.Rows(iii).Cells("Column3").Value) = 0 Then
                        mjmer = Val(DataGridView1.Rows(iii).Cells("Column7").Value) * Val(DataGridView1.Rows(iii).Cells("Column21").Value)
                    Else
                        mjmer = Val(DataGridView1.Rows(iii).Cells("Column7").Value) * Val(DataGridView1.Rows(iii).Cells("Column3").Value)
                    End If
                    DataGridView1.Rows(iii).Cells("Column10").Value = CDbl(mjmer.ToString("n0"))
                    ' sumer adds the unrounded line totals, so the grand total is rounded once and
                    ' can differ from the sum of the rounded Column10 values.
                    sumer = sumer + mjmer
                    sum_mtr = sum_mtr + DataGridView1.Rows(iii).Cells("Column3").Value
                Next
                Label22.Text = CDbl(sumer.ToString("n0"))
                ' The net amount is the grand total less TextBox6, which Val reads as 0 when it is
                ' blank or not numeric.
                TextBox17.Text = CDbl(Label22.Text) - Val(TextBox6.Text)
                ' cr11 is the last index, so the row count is cr11 + 1.
                Label48.Text = cr11 + 1
                Label216.Text = sum_mtr
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2496")
        Finally
            basee = 0

        End Try

    End Sub
    ''' <summary>
    ''' Looks up the price row for item t1 (taa03) and t2 (taa12) in drarador023. Null arguments are
    ''' sent as empty strings.
    ''' </summary>
    Public Sub get_price(t1 As String, t2 As String, t3 As String)
        Try
            strsql12 = "select * from drarador023 where taa03 = @taa03 and taa12 = @taa12"
            data_adapter12 = New SqlDataAdapter(strsql12, CSUD)
            data_adapter12.SelectCommand.Parameters.AddWithValue("@taa03", If(t1, ""))
            data_adapter12.SelectCommand.Parameters.AddWithValue("@taa12", If(t2, ""))
            data_set12 = New DataSet()
            data_adapter12.Fill(data_set12)
            kk12 = data_set12.Tables(0).Rows.Count - 1
            If kk12 = 0 Then
                data_row12 = data_set12.Tables(0).Rows(kk12)
                ' t3 picks one of five price columns, taa10 down to taa06. Text that matches none
                ' of them leaves d_price at whatever the previous call set.
                If t3 = "مستهلك" Then
                    d_price = Val(data_row12("taa10"))
                ElseIf t3 = "تصدير" Then
                    d_price = Val(data_row12("taa09"))
                ElseIf t3 = "موزع" Then
                    d_price = Val(data_row12("taa08"))
                ElseIf t3 = "1/2جملة" Then
                    d_price = Val(data_row12("taa07"))
                ElseIf t3 = "جملة" Then
                    d_price = Val(data_row12("taa06"))
                End If
                ' When one row matches, Lowest_price comes from taa06 whatever the tier.
                Lowest_price = Val(data_row12("taa06"))
                hd_adna_w = Val(data_row12("taa11"))
                hd_adna_h = Val(data_row12("taa14"))
                hd_adna_m = Val(data_row12("taa15"))
            Else
                d_price = 0
                Lowest_price = 0
                hd_adna_w = 0
                hd_adna_h = 0
                hd_adna_m = 0
            End If
            ' A non-zero price is rounded with the countn format string and parsed back; zero
            ' skips the formatting.
            If Not d_price = 0 Then
                d_price = CDbl(d_price.ToString(countn))
            Else
                d_price = 0
            End If
            If Not Lowest_price = 0 Then
                Lowest_price = CDbl(Lowest_price.ToString(countn))
            Else
                Lowest_price = 0
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2657")
        End Try
    End Sub
    ''' <summary>
    ''' Sets d_price from a default price for item matnamex, with the source chosen by smony. Modes
    ''' 0–5 and 10 read one column of the item's treetable1 row; modes 6–9 read the latest row of a
    ''' per-item table whose name Modify_table derives from matnamex. There is no Try block, so
    ''' query and conversion errors reach the caller. For an smony value outside these modes, pmony2
    ''' keeps its previous value.
    ''' </summary>
    Sub deflt_price(matnamex As String, ac As String)
        If smony = 0 Or smony = 1 Or smony = 2 Or smony = 3 Or smony = 4 Or smony = 5 Or smony = 10 Then
            query34 = "select * from treetable1 where mcom = @mcom"
            data_adapter34 = New SqlDataAdapter(query34, CSUD)
            data_adapter34.SelectCommand.Parameters.AddWithValue("@mcom", If(matnamex, ""))
            data_set34 = New DataSet()
            data_adapter34.Fill(data_set34)
            kk34 = data_set34.Tables(0).Rows.Count - 1
            ' When several treetable1 rows share mcom, the last one returned is used. With none,
            ' pmony2 is left unchanged.
            If kk34 >= 0 Then
                data_row34 = data_set34.Tables(0).Rows(kk34)
                ' smony values 0 to 5 map to pro6 down to pro1, and 10 maps to trem6.
                If smony = 0 Then
                    pmony2 = data_row34("pro6")
                ElseIf smony = 1 Then
                    pmony2 = data_row34("pro5")
                ElseIf smony = 2 Then
                    pmony2 = data_row34("pro4")
                ElseIf smony = 3 Then
                    pmony2 = data_row34("pro3")
                ElseIf smony = 4 Then
                    pmony2 = data_row34("pro2")
                ElseIf smony = 5 Then
                    pmony2 = data_row34("pro1")
                ElseIf smony = 10 Then
                    pmony2 = data_row34("trem6")
                End If
            End If
        ElseIf smony = 6 Or smony = 7 Or smony = 8 Or smony = 9 Then
            name34 = Modify_table(matnamex)
            name34 = Modify_table(name34)
            name34 = Modify_table(name34)
            If smony = 6 Then
                ' Rows are sorted ascending by bdate then orderz, so the last index is the most
                ' recent sale, and its lpay is taken.
                query34 = "select * from " & name34 & " where bkind = 'مبيع آجل' or bkind ='مبيع نقدي' order by bdate,orderz asc"
                sql_connection34 = New SqlConnection(CSUD)
                data_adapter34 = New SqlDataAdapter(query34, CSUD)
                data_set34 = New DataSet()
                data_adapter34.Fill(data_set34)
                da34 = data_set34.Tables(0).Rows.Count - 1
                If da34 >= 0 Then
                    data_row34 = data_set34.Tables(0).Rows(da34)
                    pmony2 = data_row34("lpay")
                Else
                    ' When there is no sale yet, this falls back to the item's pro6 price.
                    query34 = "select * from treetable1 where mcom = @mcom"
                    data_adapter34 = New SqlDataAdapter(query34, CSUD)
                    data_adapter34.SelectCommand.Parameters.AddWithValue("@mcom", If(matnamex, ""))
                    data_set34 = New DataSet()
                    data_adapter34.Fill(data_set34)
                    kk34 = data_set34.Tables(0).Rows.Count - 1
                    If kk34 >= 0 Then
                        data_row34 = data_set34.Tables(0).Rows(kk34)
                        pmony2 = data_row34("pro6")
                    End If
                End If
                If pmony2 = "" Then
                    pmony2 = "0"
                End If
            ElseIf smony = 7 Then
                ' Mode 7 takes mmed from the most recent row of any kind, or 0 when the table is
                ' empty.
                query34 = "select * from " & name34 & " order by bdate, orderz asc"
                sql_connection34 = New SqlConnection(CSUD)
                data_adapter34 = New SqlDataAdapter(query34, CSUD)
                data_set34 = New DataSet()
                data_adapter34.Fill(data_set34)
                da34 = data_set34.Tables(0).Rows.Count - 1
                If da34 >= 0 Then
                    data_row34 = data_set34.Tables(0).Rows(da34)
                    pmony2 = data_row34("mmed")
                Else
                    pmony2 = 0
                End If
            ElseIf smony = 8 Then
                ' Mode 8 takes lsel from the most recent purchase row, or "0" when there is none.
                query34 = "select * from " & name34 & " where bkind = 'شراء نقدي' or bkind ='شراء آجل' order by bdate,orderz asc"
                sql_connection34 = New SqlConnection(CSUD)
                data_adapter34 = New SqlDataAdapter(query34, CSUD)
                data_set34 = New DataSet()
                data_adapter34.Fill(data_set34)
                da34 = data_set34.Tables(0).Rows.Count - 1
                If da34 >= 0 Then
                    data_row34 = data_set34.Tables(0).Rows(da34)
                    pmony2 = data_row34("lsel")
                Else
                    pmony2 = "0"
                End If
                If pmony2 = "" Then
                    pmony2 = "0"
                End If
            ElseIf smony = 9 Then
                ' AND binds tighter than OR, so both branches require the account ac. The result
                ' is the latest sale to that account, falling back to pro6 when the account has
                ' none.
                query34 = "select * from " & name34 & " where acount = @acount and bkind = 'مبيع آجل' or acount = @acount and bkind ='مبيع نقدي'order by bdate,orderz asc"
                sql_connection34 = New SqlConnection(CSUD)
                data_adapter34 = New SqlDataAdapter(query34, CSUD)
                data_adapter34.SelectCommand.Parameters.AddWithValue("@acount", If(ac, ""))
                data_set34 = New DataSet()
                data_adapter34.Fill(data_set34)
                da34 = data_set34.Tables(0).Rows.Count - 1
                If da34 >= 0 Then
                    data_row34 = data_set34.Tables(0).Rows(da34)
                    pmony2 = data_row34("lpay")
                Else
                    query34 = "select * from treetable1 where mcom = @mcom"
                    data_adapter34 = New SqlDataAdapter(query34, CSUD)
                    data_adapter34.SelectCommand.Parameters.AddWithValue("@mcom", If(matnamex, ""))
                    data_set34 = New DataSet()
                    data_adapter34.Fill(data_set34)
                    kk34 = data_set34.Tables(0).Rows.Count - 1
                    If kk34 >= 0 Then
                        data_row34 = data_set34.Tables(0).Rows(kk34)
                        pmony2 = data_row34("pro6")
                    End If
                End If
            End If
        End If
        ' An empty value becomes 0 so the CDec conversion below does not fail on blank text; the
        ' result is rounded with countn.
        If pmony2 = "" Then
            pmony2 = 0
        End If
        d_price = CDbl(CDec(pmony2).ToString(countn))
    End Sub

    ''' <summary>
    ''' Each of these handlers recomputes the grid totals through refdata.
    ''' </summary>
    Private Sub RadioButton3_CheckedChanged(sender As Object, e As EventArgs)
        refdata()
    End Sub

    Private Sub RadioButton1_CheckedChanged(sender As Object, e As EventArgs)
        refdata()
    End Sub

    Private Sub RadioButton4_CheckedChanged(sender As Object, e As EventArgs)
        refdata()
    End Sub
    ''' <summary>
    ''' Prepares the down-payment panel for document scu. It looks for rows with bnumber = scu and
    ''' price 'z' in the table whose name Modify_table derives from d_payment.
    ''' </summary>
    Private Sub downpayment(scu As String)
        Try
            Dim das11 As New DataSet()
            Dim strsql11 As String
            Dim pay11d As String
            pay11d = Modify_table(d_payment)
            pay11d = Modify_table(pay11d)
            pay11d = Modify_table(pay11d)
            Dim mm11 As String
            mm11 = "z"
            strsql11 = "select * from " & pay11d & " where bnumber =@bnumber and price ='" & mm11 & "'"
            Dim data_adapter11 As New SqlDataAdapter(strsql11, CSUD)
            data_adapter11.SelectCommand.Parameters.AddWithValue("@bnumber", If(scu, ""))
            das11 = New DataSet()
            data_adapter11.Fill(das11)
            first_update = 0
            ' Exactly one matching row means a down payment exists: the button switches to edit
            ' mode and TextBox16 is loaded from amo. Zero or several rows leave TextBox16 as it is
            ' and switch the button to add mode.
            If das11.Tables(0).Rows.Count - 1 = 0 Then
                Label98.Text = TextBox7.Text
                Label99.Text = TextBox17.Text
                Button6.Text = "تعديل"
                first_update = 2
                pay_push = 1
                data_row = das11.Tables(0).Rows(0)
                Label99.Text = TextBox17.Text
                TextBox16.Text = data_row("amo")
                ' The remaining amount is the net total minus the down payment. The text values
                ' are converted implicitly, so non-numeric text raises an exception, which the
                ' Catch block reports.
                Label102.Text = TextBox17.Text - TextBox16.Text
            Else
                Label98.Text = TextBox7.Text
                Label99.Text = TextBox17.Text
                Label102.Text = TextBox17.Text - TextBox16.Text
                Button6.Text = "إضافة"
                first_update = 2
                pay_push = 1


            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1404")
        End Try
    End Sub
End Class
