' Builds stock report data for this form: gathers per-item quantities and prices from per-item
' tables into the shared inven table, totals inven's sumprice values, and stages a photo into
' hamzaphp. gp picks item rows from treetable1 and calls gmat for each in mfraction order, then
' recomputes tot, tot_d and tot_c from the inven rows tagged with tarkhname. gmat1 nets a_in minus
' a_out for one item over strtdate..enddate, picks a price by price1 and appends one inven row
' numbered by drow_39. first_bill deletes every mat11 = "i11" row from each listed item's table,
' and closing the form clears the working tables.
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports System.Windows.Forms
Imports System.ComponentModel
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports System.IO

Partial Public Class Form39
    Inherits System.Windows.Forms.Form

    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox

    ''' <summary>
    ''' Form-level adapters, data sets and rows reused by gmat1 and first_bill; each call overwrites
    ''' them, so they only hold the latest query's results.
    ''' </summary>
    Dim data_adapter303, data_adapter30, data_adapter60, data_adapter61 As SqlDataAdapter
    Dim data_set303, data_set30, data_set60, data_set61 As DataSet
    Dim data_row303, data_row30, data_row60, data_row61 As DataRow
    Dim query303, query30, strSQL60, strSQL61 As String
    Dim kk303 As Integer
    Dim kk30 As Integer
    Dim kk60 As Integer
    Dim kk61 As Integer
    ''' <summary>
    ''' Running row number passed as the last value of each inven row written by gmat1; it starts at
    ''' 0 and nothing here resets it, so numbering continues across calls while the form lives.
    ''' </summary>
    Dim drow_39 As Integer
    ''' <summary>
    ''' Shows the hamzaph photo whose txt equals r_photo, or the default image file otherwise, then
    ''' re-encodes the displayed image and inserts it as a new hamzaphp row; any failure shows a
    ''' message tagged R1070.
    ''' </summary>
    Public Sub r_print_photo(r_photo As String)
        Try
            Dim dsph As New DataSet
            delet_hamzaphp("hamzaphp")
            Dim strSQL As String = "select * from hamzaph where txt = @txt "
            Dim dpada As New SqlDataAdapter(strSQL, CSUD)
            dpada.SelectCommand.Parameters.AddWithValue("@txt", If(r_photo, ""))
            dsph = New DataSet()
            dpada.Fill(dsph)
            ' v1 is the row count minus one, so v1 = 0 means exactly one match; no match (v1 = -1)
            ' or two or more matches fall back to wph.jpg under pp1.
            Dim v1 As Integer = dsph.Tables(0).Rows.Count - 1
            ' The current image is captured before being replaced and disposed only after the new
            ' one is assigned, so the PictureBox never holds a disposed image.
            Dim old_img As Image = Me.PictureBox1.Image
            If v1 = 0 Then
                Dim final_photo() As Byte = dsph.Tables(0).Rows(v1)("photo")
                ' The stream is left open because an image loaded with Image.FromStream needs its
                ' stream for the image's lifetime.
                Dim ms As MemoryStream = New MemoryStream(final_photo)
                Me.PictureBox1.Image = Image.FromStream(ms)
            Else
                Me.PictureBox1.Image = Image.FromFile(pp1 & "wph.jpg")
            End If
            If old_img IsNot Nothing Then old_img.Dispose()
            Dim ms5 As MemoryStream = New MemoryStream()
            ' Saving with RawFormat keeps the source encoding, so the stored bytes use the same
            ' format as the database photo or the default file.
            Me.PictureBox1.Image.Save(ms5, Me.PictureBox1.Image.RawFormat)
            Dim im() As Byte = ms5.ToArray()
            ms5.Close()
            Dim con As New SqlConnection(CSUD)
            Dim cmd As New SqlCommand
            Dim str As String
            str = "INSERT INTO hamzaphp(Photo)VALUES (@Photo)"
            cmd = New SqlCommand(str, con)
            ' The byte array is sent as an Image-typed parameter rather than embedded in the SQL
            ' text.
            cmd.Parameters.Add(New SqlParameter("@Photo", SqlDbType.Image)).Value = im
            Try
                con.Open()
                cmd.ExecuteNonQuery()
            Finally
                con.Close()
            End Try
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - R1070")
        End Try
    End Sub
    ''' <summary>
    ''' Inserts one row of exactly 70 string values into table_name with no column list, so the
    ''' table must take 70 values in column order; Nothing values are sent as empty strings.
    ''' </summary>
    Sub insert_record_h(table_name As String, t1 As String, t2 As String, t3 As String, t4 As String, t5 As String, t6 As String, t7 As String, t8 As String, t9 As String, t10 As String _
                      , t11 As String, t12 As String, t13 As String, t14 As String, t15 As String, t16 As String, t17 As String, t18 As String, t19 As String, t20 As String _
                      , t21 As String, t22 As String, t23 As String, t24 As String, t25 As String, t26 As String, t27 As String, t28 As String, t29 As String, t30 As String _
                      , t31 As String, t32 As String, t33 As String, t34 As String, t35 As String, t36 As String, t37 As String, t38 As String, t39 As String, t40 As String _
                      , t41 As String, t42 As String, t43 As String, t44 As String, t45 As String, t46 As String, t47 As String, t48 As String, t49 As String, t50 As String _
                      , t51 As String, t52 As String, t53 As String, t54 As String, t55 As String, t56 As String, t57 As String, t58 As String, t59 As String, t60 As String _
                      , t61 As String, t62 As String, t63 As String, t64 As String, t65 As String, t66 As String, t67 As String, t68 As String, t69 As String, t70 As String)
        oCmd = New SqlCommand
        ' This insert uses the CSQD connection string, while the photo, gmat1 and delete queries
        ' here use CSUD.
        oCmd.Connection = New SqlConnection(CSQD)
        Dim values() As String = {t1, t2, t3, t4, t5, t6, t7, t8, t9, t10, t11, t12, t13, t14, t15, t16, t17, t18, t19, t20,
                                  t21, t22, t23, t24, t25, t26, t27, t28, t29, t30, t31, t32, t33, t34, t35, t36, t37, t38, t39, t40,
                                  t41, t42, t43, t44, t45, t46, t47, t48, t49, t50, t51, t52, t53, t54, t55, t56, t57, t58, t59, t60,
                                  t61, t62, t63, t64, t65, t66, t67, t68, t69, t70}
        ' Builds the parameter names, e.g. n = 0 gives "@t1" and n = 69 gives "@t70", which join
        ' into "values (@t1,@t2,...,@t70)".
        Dim names(values.Length - 1) As String
        For n As Integer = 0 To values.Length - 1
            names(n) = "@t" & (n + 1)
        Next
        Dim sql_com As String = "insert into " & table_name & " values (" & String.Join(",", names) & ")"
        Dim sc As New SqlCommand(sql_com, oCmd.Connection)
        For n As Integer = 0 To values.Length - 1
            sc.Parameters.AddWithValue(names(n), If(values(n), ""))
        Next
        Try
            oCmd.Connection.Open()
            sc.ExecuteNonQuery()
        Catch exp As Exception
            MsgBox(exp.Message, MsgBoxStyle.Exclamation, "DorroRio - A1056")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Label19 first gets the plain bold font through Label20's handler, then bold underline;
    ''' moving over Label20 restores plain bold, so the underline works as a hover highlight.
    ''' </summary>
    Private Sub Label19_MouseMove(sender As Object, e As MouseEventArgs) Handles Label19.MouseMove
        Label20_MouseMove(sender, e)
        Label19.Font = New System.Drawing.Font("Arial", 14, System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline)
    End Sub
    Private Sub Label20_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Label20.MouseMove
        Label19.Font = New System.Drawing.Font("Arial", 14, System.Drawing.FontStyle.Bold)
    End Sub

    ''' <summary>
    ''' Clears the working tables when the form closes; inven is passed to both delet_record2 and
    ''' delet_record1, the other tables only to delet_record2.
    ''' </summary>
    Private Sub Form39_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        delet_record2("inven")
        delet_record1("inven")

        delet_record2("tdebt")
        delet_record2("sthade")
        delet_record2("tbalance")

    End Sub
    ''' <summary>
    ''' GroupBox2 can be used only while RadioButton2 is checked.
    ''' </summary>
    Private Sub RadioButton2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton2.CheckedChanged
        If RadioButton2.Checked = True Then
            GroupBox2.Enabled = True
        Else
            GroupBox2.Enabled = False
        End If

    End Sub
    ''' <summary>
    ''' Shared by Label21 and Label23: empties and hides both lists.
    ''' </summary>
    Private Sub Label1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label21.Click, Label23.Click
        ListBox9.Items.Clear() : ListBox11.Items.Clear()

        ListBox9.Visible = False : ListBox11.Visible = False

    End Sub
    ''' <summary>
    ''' Switches to the second installed input language when more than one is present, then applies
    ''' a pending mt_n value once.
    ''' </summary>
    Private Sub Form39_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        If InputLanguage.InstalledInputLanguages.Count > 1 Then
            InputLanguage.CurrentInputLanguage = InputLanguage.InstalledInputLanguages(1)
        End If

        ' mt_fa = 1 marks a pending value; nfz is 1 only while TextBox1 is assigned and mt_fa is
        ' cleared so it is applied once. TextBox3 and Label22 stay enabled only when the trimmed
        ' text is empty.
        If mt_fa = 1 Then
            nfz = 1
            TextBox1.Text = mt_n
            mt_fa = 0
            nfz = 0
            If TextBox1.Text.Trim = "" Then

                TextBox3.Enabled = True
                Label22.Enabled = True
            Else
                TextBox3.Enabled = False
                Label22.Enabled = False
            End If
        End If

    End Sub
    ''' <summary>
    ''' Chooses items by filter: both ggg and mmm empty takes every mchek = 1 row, ggg alone filters
    ''' on mprime, mmm alone on mcom.
    ''' </summary>
    Sub gp(ByVal mot As Integer, ByVal price1 As Integer, ByVal ggg As String, ByVal mmm As String)
        Try
            Dim ds301 As New DataSet
            Dim dr30 As DataRow
            Dim strSql30 As String
            Dim v As Integer
            Dim i50 As Integer
            Dim i51 As Integer

            If ggg = "" And mmm = "" Then
                strSql30 = "select * from treetable1 where mchek = 1 order by mfraction "
            ElseIf ggg <> "" And mmm = "" Then
                strSql30 = "select * from treetable1 where mprime = @ggg and mchek = 1 order by mfraction "
            ElseIf ggg = "" And mmm <> "" Then
                strSql30 = "select * from treetable1 where mcom = @mmm and mchek = 1 order by mfraction "
            End If

            Dim dpada As New SqlDataAdapter(strSql30, CSUD)
            ' Both parameters are added on every branch; the query text simply leaves the unused
            ' one unreferenced.
            dpada.SelectCommand.Parameters.AddWithValue("@ggg", If(ggg, ""))
            dpada.SelectCommand.Parameters.AddWithValue("@mmm", If(mmm, ""))
            Dim ds As New DataSet
            dpada.Fill(ds)
            v = ds.Tables(0).Rows.Count - 1
            If v >= 0 Then

                For i50 = 0 To v

                    dr30 = ds.Tables(0).Rows(i50)
                    gmat(dr30("mcom"), dr30("unite1"), dr30("pro1"), dr30("pro2"), dr30("pro3"), dr30("pro4"), dr30("pro5"), dr30("pro6"), mot, price1, dr30("mnumber"), dr30("mname"))

                Next

            End If

            ' Totals are rebuilt from the inven rows whose place24 matches tarkhname, read through
            ' CSQD. Example: sumprice values 100, -30 and 0 give tot_d 100, tot_c -30 and tot 70,
            ' since zero counts on the debit side.
            tot = 0
            tot_d = 0
            tot_c = 0
            Dim strSql101 As String = "select * from inven where place24 = @place24 "
            Dim jalronor_adapter1010 As New SqlDataAdapter(strSql101, Module1.CSQD)
            jalronor_adapter1010.SelectCommand.Parameters.AddWithValue("@place24", If(tarkhname, ""))
            ds301 = New DataSet
            jalronor_adapter1010.Fill(ds301)
            Dim ss7 As Integer = ds301.Tables(0).Rows.Count - 1
            If ss7 >= 0 Then

                For i51 = 0 To ss7

                    dr30 = ds301.Tables(0).Rows(i51)

                    If Val(dr30("sumprice")) >= 0 Then
                        tot_d = tot_d + Val(dr30("sumprice"))
                    Else
                        tot_c = tot_c + Val(dr30("sumprice"))
                    End If
                    tot = tot + Val(dr30("sumprice"))

                Next

            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2218")
        End Try
    End Sub
    ''' <summary>
    ''' Computes one item's quantity and price and appends an inven row: t1 yields the item table
    ''' name, p1 to p6 are candidate prices, sss is the place, and t3, t4 and t2 are copied into the
    ''' row.
    ''' </summary>
    Sub gmat1(ByVal t1 As String, ByVal t2 As String, _
       ByVal p1 As Decimal, ByVal p2 As Decimal, ByVal p3 As Decimal, ByVal p4 As Decimal, ByVal p5 As Decimal, ByVal p6 As Decimal, ByVal mot As Integer, ByVal price1 As Integer _
       , ByVal sss As String, ByVal t3 As String, ByVal t4 As String)
        Dim table10 As String
        Dim som1, som2, meghdar, last_prc, prc, Kol_price As Decimal
        som1 = 0
        som2 = 0
        meghdar = 0
        Try
            ' The table name is Modify_table applied three times in a row to t1, the same
            ' derivation first_bill uses.
            table10 = Modify_table(t1)
            table10 = Modify_table(table10)
            table10 = Modify_table(table10)
            ' Last price is the mmed value of the newest row on or before enddate (ties broken by
            ' orderz), or 0 when there is none.
            query303 = "select top 1 * from " & table10 & " where bdate <= @enddate order by bdate DESC,orderz DESC"
            data_adapter303 = New SqlDataAdapter(query303, Module1.CSUD)
            data_adapter303.SelectCommand.Parameters.AddWithValue("@enddate", If(enddate, ""))
            data_set303 = New DataSet
            data_adapter303.Fill(data_set303)
            kk303 = data_set303.Tables(0).Rows.Count - 1
            If kk303 >= 0 Then
                data_row303 = data_set303.Tables(0).Rows(kk303)

                Dim mma As Decimal = Val(data_row303("mmed"))
                last_prc = mma
            Else
                last_prc = 0
            End If

            ' Movements for place sss with bdate from strtdate to enddate inclusive, in date
            ' order.
            query30 = "Select * from " & table10 & " where place = @sss and bdate >= @strtdate and bdate <= @enddate order by bdate ,orderz"

            data_adapter30 = New SqlDataAdapter(query30, Module1.CSUD)
            data_adapter30.SelectCommand.Parameters.AddWithValue("@sss", If(sss, ""))
            data_adapter30.SelectCommand.Parameters.AddWithValue("@strtdate", If(strtdate, ""))
            data_adapter30.SelectCommand.Parameters.AddWithValue("@enddate", If(enddate, ""))

            data_set30 = New DataSet
            data_adapter30.Fill(data_set30)
            kk30 = data_set30.Tables(0).Rows.Count - 1
            For i = 0 To kk30
                data_row30 = data_set30.Tables(0).Rows(i)

                ' som2 nets every row's a_in minus a_out; som1 adds a_in only for mat11 codes i11,
                ' i5, i6, i13 and i15. Example: (in 10, out 0, i11) and (in 0, out 4, other code)
                ' give som2 6 and som1 10.
                som2 = som2 + data_row30("a_in") - data_row30("a_out")
                If data_row30("mat11") = "i11" Or data_row30("mat11") = "i5" Or data_row30("mat11") = "i6" Or data_row30("mat11") = "i13" Or data_row30("mat11") = "i15" Then
                    som1 = som1 + Val(data_row30("a_in"))
                End If
            Next
            meghdar = som2
            ' Formatting with countn and parsing back limits the quantities to that format's
            ' precision.
            meghdar = CDbl(meghdar.ToString(countn))
            som1 = CDbl(som1.ToString(countn))
            ' price1 1 takes last_prc, 2 to 7 take p1 to p6; any other value leaves prc and
            ' Kol_price at 0. Example: quantity 6 with price1 = 3 and p2 = 2.5 gives Kol_price 15.
            If price1 = 1 Then
                prc = last_prc
                Kol_price = meghdar * prc

            ElseIf price1 = 2 Then
                prc = p1
                Kol_price = meghdar * prc

            ElseIf price1 = 3 Then
                prc = p2
                Kol_price = meghdar * prc

            ElseIf price1 = 4 Then
                prc = p3
                Kol_price = meghdar * prc

            ElseIf price1 = 5 Then
                prc = p4
                Kol_price = meghdar * prc

            ElseIf price1 = 6 Then
                prc = p5
                Kol_price = meghdar * prc

            ElseIf price1 = 7 Then
                prc = p6
                Kol_price = meghdar * prc

            End If

            ' mot = 1 writes only items with a nonzero quantity, rounding prices with countn; mot
            ' = 0 writes every item, formatting nonzero prices with count; any other mot writes
            ' nothing.
            If mot = 1 Then
                If meghdar <> 0 Then
                    prc = CDbl(prc.ToString(countn))
                    Kol_price = CDbl(Kol_price.ToString(countn))
                    ' The counter is raised before the insert, so the first row written is
                    ' numbered 1.
                    drow_39 = drow_39 + 1
                    ' meghdar is passed twice and som1 after the blank values; tarkhname is the
                    ' same value gp uses to select inven rows for its totals.
                    insert_record2("inven", t3, t4, t1, meghdar, t2, meghdar, prc, Kol_price, "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", som1, 0, 0, 0, 0, 0, 0, 0, tarkhname, drow_39)
                End If

            ElseIf mot = 0 Then
                ' Zero values skip Format and stay 0.
                If prc = 0 Then
                    prc = 0
                Else
                    prc = Format(prc, count)
                End If
                If Kol_price = 0 Then
                    Kol_price = 0
                Else
                    Kol_price = Format(Kol_price, count)
                End If

                drow_39 = drow_39 + 1
                insert_record2("inven", t3, t4, t1, meghdar, t2, meghdar, prc, Kol_price, "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", som1, 0, 0, 0, 0, 0, 0, 0, tarkhname, drow_39)
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1132")
        End Try

    End Sub

    ''' <summary>
    ''' Deletes the rows of table_name whose column t1 equals t2; only the value is a parameter, the
    ''' table and column names go into the SQL text as given. Failures show a message tagged A4571.
    ''' </summary>
    Sub delet_record101(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String)
        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSUD)
        Dim sql_com As String = "delete from " & table_name & " where " & t1 & " = @t2 "
        Dim sc As New SqlCommand(sql_com, oCmd.Connection)
        sc.Parameters.AddWithValue("@t2", If(t2, ""))
        Try
            oCmd.Connection.Open()
            sc.ExecuteNonQuery()
        Catch exp As Exception
            MsgBox(exp.Message, MsgBoxStyle.Exclamation, "DorroRio - A4571")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' For each treetable1 item with mchek 1, 4 or 5, deletes every mat11 = "i11" row from the
    ''' item's table, one delete and connection per row.
    ''' </summary>
    Sub first_bill()
        Dim lasts_date As String
        Dim aa1 As String
        Dim phase As Integer

        Try
            strSQL60 = "select * from treetable1 where mchek = 1 or mchek = 4 or mchek = 5 order by mfraction"
            data_adapter60 = New SqlDataAdapter(strSQL60, Module1.CSUD)
            data_set60 = New DataSet
            data_adapter60.Fill(data_set60)
            kk60 = data_set60.Tables(0).Rows.Count - 1


            For d As Integer = 0 To kk60

                data_row60 = data_set60.Tables(0).Rows(d)
                lasts_date = data_row60("mnumber")
                ' Same triple Modify_table derivation as gmat1, so both read and write the same
                ' item table.
                aa1 = Modify_table(data_row60("mcom"))
                aa1 = Modify_table(aa1)
                aa1 = Modify_table(aa1)
                strSQL61 = "select * from " & aa1 & " where mat11= '" & "i11" & "' "
                data_adapter61 = New SqlDataAdapter(strSQL61, CSUD)
                data_set61 = New DataSet
                ' The rows are loaded into a data set first, so deleting them one by one does not
                ' disturb the loop.
                data_adapter61.Fill(data_set61)
                kk61 = data_set61.Tables(0).Rows.Count - 1
                For gg As Integer = 0 To kk61
                    data_row61 = data_set61.Tables(0).Rows(gg)
                    ' The integer serial is passed to delet_record101's string parameter, so it is
                    ' converted to text there.
                    phase = data_row61("serial")
                    lasts_date = Modify_num(CInt(data_row61("bnumber")))
                    delet_record101(aa1, "serial", phase)
8080:           Next
            Next
        Catch exp As Exception
            ' Any failure stops the remaining items and shows a message tagged A4570.
            MsgBox(exp.Message, MsgBoxStyle.Exclamation, "DorroRio - A4570")
        End Try

    End Sub


End Class
