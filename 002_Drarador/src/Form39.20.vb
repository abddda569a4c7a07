' Walks a parent/child item table, treetable1, where a row's mprime holds its parent's mcom, and
' hands rows with mchek = 1 to mdraw. When sto_ex is 2, mdraw runs once for each ListBox10 entry
' with that entry's index; otherwise it runs once with ComboBoxEx1.Text and index 0. mdraw3 reads
' up to seven levels below a given parent, level by level, keeping levels one to six in
' ListBox3–ListBox8 as flat four-item records, and sends mchek 0, 2 and 3 rows through
' Modify_table and delet_record before drawing from the deepest level upward. gp1 runs gmat over
' the mchek 1 and 6 rows while advancing ProgressBar1, then totals inventory sumprice values.
' Button3 copies DataGrid1 columns into a new Form103 grid. collec1 and kkkkk are set back to zero
' after each drawn record.
Partial Public Class Form39
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' ListBox3 to ListBox8 are mdraw3's storage for levels one to six below its root. Each record
    ''' takes four consecutive items: mcom, mchek, mprime, mnumber.
    ''' </summary>
    Friend WithEvents ListBox3 As System.Windows.Forms.ListBox
    Friend WithEvents ListBox4 As System.Windows.Forms.ListBox
    Friend WithEvents ListBox5 As System.Windows.Forms.ListBox
    Friend WithEvents ListBox6 As System.Windows.Forms.ListBox
    Friend WithEvents ListBox7 As System.Windows.Forms.ListBox
    Friend WithEvents ListBox8 As System.Windows.Forms.ListBox
    ''' <summary>
    ''' Advanced by gp1 as it works through treetable1 rows, and set back to 0 in gp1's Finally
    ''' block.
    ''' </summary>
    Friend WithEvents ProgressBar1 As System.Windows.Forms.ProgressBar

    ''' <summary>
    ''' Replaced by mdraw1 and mdraw2 with the table from their latest query.
    ''' </summary>
    Dim data_table As DataTable
    ''' <summary>
    ''' Inside gp1 this field is hidden by the String parameter of the same name.
    ''' </summary>
    Private price1 As Integer
    ''' <summary>
    ''' Chooses the mdraw fan-out: 2 means one call per ListBox10 item; any other value means a
    ''' single call with ComboBoxEx1.Text.
    ''' </summary>
    Private sto_ex As Integer
    ''' <summary>
    ''' collec1 and kkkkk are set to 0 after every record handed to mdraw, so each record starts
    ''' with both at zero.
    ''' </summary>
    Private collec1 As Integer
    Private kkkkk As Integer
    ''' <summary>
    ''' Filled by gp1 from inven.sumprice: tot is the sum of all rows, tot_d the sum of non-negative
    ''' values, tot_c the sum of negative values.
    ''' </summary>
    Dim tot As Decimal
    Dim tot_d As Decimal
    Dim tot_c As Decimal
    ''' <summary>
    ''' Holds the mcom of the row gp1 is processing, so gp1's error message can name the row that
    ''' failed.
    ''' </summary>
    Dim error_name As String

    Private Sub DataGrid1_Navigate(ByVal sender As Object, ByVal ne As System.Windows.Forms.NavigateEventArgs) Handles DataGrid1.Navigate

    End Sub
    ''' <summary>
    ''' Draws every treetable1 row whose mchek is 1, in the order the query returns them.
    ''' </summary>
    Sub mdraw1()

        Dim sqll As String
        Dim X, X1 As Integer
        Dim dset As New DataSet
        sqll = "select * from treetable1 where mchek = 1 "


        data_adapter = New SqlClient.SqlDataAdapter(sqll, CSUD)
        dset = New DataSet
        data_adapter.Fill(dset)
        data_table = dset.Tables(0)
        For X = 0 To dset.Tables(0).Rows.Count - 1
            data_row = dset.Tables(0).Rows(X)

            ' If sto_ex is 2 and ListBox10 is empty, nothing is drawn for this row.
            If sto_ex = 2 Then
                For X1 = 0 To ListBox10.Items.Count - 1

                    mdraw(data_row!mcom, ListBox10.Items(X1), X1)

                Next
            Else

                mdraw(data_row!mcom, ComboBoxEx1.Text, 0)

            End If
            collec1 = 0
            kkkkk = 0
        Next

    End Sub
    ''' <summary>
    ''' Same as mdraw1, but limited to the direct children of mparant, one level only.
    ''' </summary>
    Sub mdraw2(ByVal mparant As String)

        Dim sqll As String
        Dim X, X1 As Integer
        Dim dset As New DataSet
        sqll = "select * from treetable1 where mprime = @mprime and mchek = 1 "


        data_adapter = New SqlClient.SqlDataAdapter(sqll, CSUD)
        ' A Nothing parent is sent as an empty string, so the parameter never carries a null.
        data_adapter.SelectCommand.Parameters.AddWithValue("@mprime", If(mparant, String.Empty))
        dset = New DataSet
        data_adapter.Fill(dset)
        data_table = dset.Tables(0)
        For X = 0 To dset.Tables(0).Rows.Count - 1
            data_row = dset.Tables(0).Rows(X)

            If sto_ex = 2 Then
                For X1 = 0 To ListBox10.Items.Count - 1

                    mdraw(data_row!mcom, ListBox10.Items(X1), X1)

                Next
            Else

                mdraw(data_row!mcom, ComboBoxEx1.Text, 0)


            End If

            collec1 = 0
            kkkkk = 0

        Next

    End Sub

    ''' <summary>
    ''' Opens a Form103 and copies three columns from each DataGrid1 row into its grid.
    ''' </summary>
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        Try
            Dim tskd As String
            Dim zero As String
            Dim total2 As Decimal
            Dim fr2 As New Form103

            ' The form is shown before copying starts, so it stays open with partial rows if a
            ' cell fails to convert.
            fr2.Show()
            ' cr_h is read only after this call, and it sets the loop bound.
            Call lap_datagrid_h()


            ' The bound is inclusive: cr_h = 4 visits rows 0 to 4, which is five rows.
            For p As Integer = 0 To cr_h
                If p = 0 Then
                    fr2.DataGridView1.Rows.Clear()
                    ' This pre-sizes the target grid with ten spare rows. For cr_h = 4 it adds 14
                    ' rows, enough for Rows(p) on every p up to 4.
                    fr2.DataGridView1.Rows.Add(cr_h + 10)

                End If
                ' DataGrid.Item takes (row, column), so p is the row and columns 0, 2 and 4 are
                ' the ones copied.
                tskd = DataGrid1.Item(p, 0).ToString
                zero = DataGrid1.Item(p, 2).ToString
                ' CDec throws on text that is not a number. The Catch then reports it, and rows
                ' copied earlier stay in place.
                total2 = CDec(DataGrid1.Item(p, 4).ToString)

                DataGrid1.Item(p, 3).ToString()

                fr2.DataGridView1.Rows(p).Cells.Item("Column1").Value = tskd
                fr2.DataGridView1.RefreshEdit()
                fr2.DataGridView1.Rows(p).Cells.Item("Column3").Value = zero
                fr2.DataGridView1.Rows(p).Cells.Item("Column7").Value = total2
                fr2.DataGridView1.EndEdit()

            Next
            fr2.DataGridView1.EndEdit()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4757")
        End Try
    End Sub

    Private Sub عرضToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub
    ''' <summary>
    ''' Reads the tree under prii level by level, down to seven levels. On the way down it sends
    ''' rows with mchek 0, 2 or 3 to delet_record. It then draws the mchek = 1 rows, starting with
    ''' the seventh level and working back up to the first.
    ''' </summary>
    Sub mdraw3(ByVal prii As String)
        Dim dscom As New DataSet
        Dim drcom As DataRow
        Dim mysql As String
        Dim dtacom As SqlClient.SqlDataAdapter
        Dim X As Integer
        Dim mcom As String
        Dim X1, X2 As Integer
        ' Clearing all six lists first means records left over from an earlier call cannot leak
        ' into this walk.
        ListBox3.Items.Clear()
        ListBox4.Items.Clear()
        ListBox5.Items.Clear()
        ListBox6.Items.Clear()
        ListBox7.Items.Clear()
        ListBox8.Items.Clear()

        mysql = "select * from treetable1 where mprime = @mprime"
        dtacom = New SqlClient.SqlDataAdapter(mysql, CSUD)
        dtacom.SelectCommand.Parameters.AddWithValue("@mprime", If(prii, String.Empty))
        dscom = New DataSet
        dtacom.Fill(dscom)

        ' The root key is trimmed and passed through Modify_table three times, each call taking
        ' the previous output, before going to delet_record. This happens whatever the root's own
        ' mchek is.
        mcom = prii.Trim()
        mcom = Modify_table(mcom)
        mcom = Modify_table(mcom)
        mcom = Modify_table(mcom)
        delet_record(mcom)

        For X = 0 To dscom.Tables(0).Rows.Count - 1
            drcom = dscom.Tables(0).Rows(X)

            ' Rows with mchek 0, 2 or 3 get the same triple Modify_table and delet_record
            ' treatment. They are still recorded below, so their children are still read on the
            ' next level.
            If drcom!mchek = 0 Or drcom!mchek = 2 Or drcom!mchek = 3 Then
                mcom = drcom!mcom.ToString.Trim
                mcom = Modify_table(mcom)
                mcom = Modify_table(mcom)
                mcom = Modify_table(mcom)
                delet_record(mcom)
            End If

            ' Every child is stored, whatever its mchek, as four items. Record i therefore starts
            ' at index 4*i.
            ListBox3.Items.Add(drcom!mcom.ToString.Trim)
            ListBox3.Items.Add(drcom!mchek.ToString.Trim)
            ListBox3.Items.Add(drcom!mprime.ToString.Trim)
            ListBox3.Items.Add(drcom!mnumber.ToString.Trim)

        Next
        If ListBox3.Items.Count > 0 Then

            ' Count is always a multiple of four, so the division is exact. With 12 items (three
            ' records), X1 runs from 0 to 2.
            For X1 = 0 To ListBox3.Items.Count / 4 - 1
                mysql = "select * from treetable1 where mprime = @mprime"
                dtacom = New SqlClient.SqlDataAdapter(mysql, CSUD)
                ' Item 4*X1 is that record's mcom, which is used as the parent key for the next
                ' level.
                dtacom.SelectCommand.Parameters.AddWithValue("@mprime", ListBox3.Items(4 * X1).ToString.Trim)
                dscom = New DataSet
                dtacom.Fill(dscom)
                For X = 0 To dscom.Tables(0).Rows.Count - 1
                    drcom = dscom.Tables(0).Rows(X)

                    If drcom!mchek = 0 Or drcom!mchek = 2 Or drcom!mchek = 3 Then
                        mcom = drcom!mcom.ToString.Trim
                        mcom = Modify_table(mcom)
                        mcom = Modify_table(mcom)
                        mcom = Modify_table(mcom)
                        delet_record(mcom)
                    End If

                    ListBox4.Items.Add(drcom!mcom.ToString.Trim)
                    ListBox4.Items.Add(drcom!mchek.ToString.Trim)
                    ListBox4.Items.Add(drcom!mprime.ToString.Trim)
                    ListBox4.Items.Add(drcom!mnumber.ToString.Trim)

                Next
            Next
        End If
        ' Each later block repeats the pattern one level deeper, reading from the previous list
        ' and filling the next, through ListBox8.
        If ListBox4.Items.Count > 0 Then

            For X1 = 0 To ListBox4.Items.Count / 4 - 1
                mysql = "select * from treetable1 where mprime = @mprime"
                dtacom = New SqlClient.SqlDataAdapter(mysql, CSUD)
                dtacom.SelectCommand.Parameters.AddWithValue("@mprime", ListBox4.Items(4 * X1).ToString.Trim)
                dscom = New DataSet
                dtacom.Fill(dscom)
                For X = 0 To dscom.Tables(0).Rows.Count - 1
                    drcom = dscom.Tables(0).Rows(X)

                    If drcom!mchek = 0 Or drcom!mchek = 2 Or drcom!mchek = 3 Then
                        mcom = drcom!mcom.ToString.Trim
                        mcom = Modify_table(mcom)
                        mcom = Modify_table(mcom)
                        mcom = Modify_table(mcom)
                        delet_record(mcom)
                    End If

                    ListBox5.Items.Add(drcom!mcom.ToString.Trim)
                    ListBox5.Items.Add(drcom!mchek.ToString.Trim)
                    ListBox5.Items.Add(drcom!mprime.ToString.Trim)
                    ListBox5.Items.Add(drcom!mnumber.ToString.Trim)

                Next
            Next
        End If
        If ListBox5.Items.Count > 0 Then

            For X1 = 0 To ListBox5.Items.Count / 4 - 1
                mysql = "select * from treetable1 where mprime = @mprime"
                dtacom = New SqlClient.SqlDataAdapter(mysql, CSUD)
                dtacom.SelectCommand.Parameters.AddWithValue("@mprime", ListBox5.Items(4 * X1).ToString.Trim)
                dscom = New DataSet
                dtacom.Fill(dscom)
                For X = 0 To dscom.Tables(0).Rows.Count - 1
                    drcom = dscom.Tables(0).Rows(X)

                    If drcom!mchek = 0 Or drcom!mchek = 2 Or drcom!mchek = 3 Then
                        mcom = drcom!mcom.ToString.Trim
                        mcom = Modify_table(mcom)
                        mcom = Modify_table(mcom)
                        mcom = Modify_table(mcom)
                        delet_record(mcom)
                    End If

                    ListBox6.Items.Add(drcom!mcom.ToString.Trim)
                    ListBox6.Items.Add(drcom!mchek.ToString.Trim)
                    ListBox6.Items.Add(drcom!mprime.ToString.Trim)
                    ListBox6.Items.Add(drcom!mnumber.ToString.Trim)

                Next
            Next
        End If
        If ListBox6.Items.Count > 0 Then

            For X1 = 0 To ListBox6.Items.Count / 4 - 1
                mysql = "select * from treetable1 where mprime = @mprime"
                dtacom = New SqlClient.SqlDataAdapter(mysql, CSUD)
                dtacom.SelectCommand.Parameters.AddWithValue("@mprime", ListBox6.Items(4 * X1).ToString.Trim)
                dscom = New DataSet
                dtacom.Fill(dscom)
                For X = 0 To dscom.Tables(0).Rows.Count - 1
                    drcom = dscom.Tables(0).Rows(X)

                    If drcom!mchek = 0 Or drcom!mchek = 2 Or drcom!mchek = 3 Then
                        mcom = drcom!mcom.ToString.Trim
                        mcom = Modify_table(mcom)
                        mcom = Modify_table(mcom)
                        mcom = Modify_table(mcom)
                        delet_record(mcom)
                    End If

                    ListBox7.Items.Add(drcom!mcom.ToString.Trim)
                    ListBox7.Items.Add(drcom!mchek.ToString.Trim)
                    ListBox7.Items.Add(drcom!mprime.ToString.Trim)
                    ListBox7.Items.Add(drcom!mnumber.ToString.Trim)

                Next
            Next
        End If
        If ListBox7.Items.Count > 0 Then

            For X1 = 0 To ListBox7.Items.Count / 4 - 1
                mysql = "select * from treetable1 where mprime = @mprime"
                dtacom = New SqlClient.SqlDataAdapter(mysql, CSUD)
                dtacom.SelectCommand.Parameters.AddWithValue("@mprime", ListBox7.Items(4 * X1).ToString.Trim)
                dscom = New DataSet
                dtacom.Fill(dscom)
                For X = 0 To dscom.Tables(0).Rows.Count - 1
                    drcom = dscom.Tables(0).Rows(X)

                    If drcom!mchek = 0 Or drcom!mchek = 2 Or drcom!mchek = 3 Then
                        mcom = drcom!mcom.ToString.Trim
                        mcom = Modify_table(mcom)
                        mcom = Modify_table(mcom)
                        mcom = Modify_table(mcom)
                        delet_record(mcom)
                    End If

                    ListBox8.Items.Add(drcom!mcom.ToString.Trim)
                    ListBox8.Items.Add(drcom!mchek.ToString.Trim)
                    ListBox8.Items.Add(drcom!mprime.ToString.Trim)
                    ListBox8.Items.Add(drcom!mnumber.ToString.Trim)

                Next
            Next
        End If
        ' calculate
        If ListBox8.Items.Count > 0 Then

            ' The seventh level is not stored or sent to delet_record. Its rows with mchek = 1 are
            ' drawn straight away, before any stored level.
            For X1 = 0 To ListBox8.Items.Count / 4 - 1
                mysql = "select * from treetable1 where mprime = @mprime"
                dtacom = New SqlClient.SqlDataAdapter(mysql, CSUD)
                dtacom.SelectCommand.Parameters.AddWithValue("@mprime", ListBox8.Items(4 * X1).ToString.Trim)
                dscom = New DataSet
                dtacom.Fill(dscom)
                For X = 0 To dscom.Tables(0).Rows.Count - 1
                    drcom = dscom.Tables(0).Rows(X)

                    If drcom!mchek = 1 Then

                        If sto_ex = 2 Then
                            For X2 = 0 To ListBox10.Items.Count - 1

                                mdraw(drcom!mcom.ToString.Trim, ListBox10.Items(X2), X2)

                            Next
                        Else

                            mdraw(drcom!mcom.ToString.Trim, ComboBoxEx1.Text, 0)

                        End If
                    End If
                    collec1 = 0
                    kkkkk = 0

                Next
            Next
        End If

        ' From here the stored levels are drawn from ListBox8 back to ListBox3, so deeper records
        ' reach mdraw before their ancestors.
        If ListBox8.Items.Count > 0 Then

            For X1 = 0 To ListBox8.Items.Count / 4 - 1

                ' Item 4*X1+1 is the stored mchek text, compared here with the number 1.
                If ListBox8.Items(4 * X1 + 1) = 1 Then

                    If sto_ex = 2 Then
                        For X2 = 0 To ListBox10.Items.Count - 1

                            mdraw(ListBox8.Items(4 * X1).ToString.Trim, ListBox10.Items(X2), X2)

                        Next
                    Else

                        mdraw(ListBox8.Items(4 * X1).ToString.Trim, ComboBoxEx1.Text, 0)

                    End If

                End If
                collec1 = 0
                kkkkk = 0


            Next
        End If

        If ListBox7.Items.Count > 0 Then

            For X1 = 0 To ListBox7.Items.Count / 4 - 1

                If ListBox7.Items(4 * X1 + 1) = 1 Then

                    If sto_ex = 2 Then
                        For X2 = 0 To ListBox10.Items.Count - 1

                            mdraw(ListBox7.Items(4 * X1).ToString.Trim, ListBox10.Items(X2), X2)

                        Next
                    Else

                        mdraw(ListBox7.Items(4 * X1).ToString.Trim, ComboBoxEx1.Text, 0)

                    End If

                End If
                collec1 = 0
                kkkkk = 0


            Next
        End If

        If ListBox6.Items.Count > 0 Then

            For X1 = 0 To ListBox6.Items.Count / 4 - 1

                If ListBox6.Items(4 * X1 + 1) = 1 Then

                    If sto_ex = 2 Then
                        For X2 = 0 To ListBox10.Items.Count - 1

                            mdraw(ListBox6.Items(4 * X1).ToString.Trim, ListBox10.Items(X2), X2)

                        Next
                    Else

                        mdraw(ListBox6.Items(4 * X1).ToString.Trim, ComboBoxEx1.Text, 0)

                    End If

                End If
                collec1 = 0
                kkkkk = 0


            Next
        End If

        If ListBox5.Items.Count > 0 Then

            For X1 = 0 To ListBox5.Items.Count / 4 - 1

                If ListBox5.Items(4 * X1 + 1) = 1 Then

                    If sto_ex = 2 Then
                        For X2 = 0 To ListBox10.Items.Count - 1

                            mdraw(ListBox5.Items(4 * X1).ToString.Trim, ListBox10.Items(X2), X2)

                        Next
                    Else

                        mdraw(ListBox5.Items(4 * X1).ToString.Trim, ComboBoxEx1.Text, 0)

                    End If

                End If
                collec1 = 0
                kkkkk = 0


            Next
        End If

        If ListBox4.Items.Count > 0 Then

            For X1 = 0 To ListBox4.Items.Count / 4 - 1

                If ListBox4.Items(4 * X1 + 1) = 1 Then

                    If sto_ex = 2 Then
                        For X2 = 0 To ListBox10.Items.Count - 1

                            mdraw(ListBox4.Items(4 * X1).ToString.Trim, ListBox10.Items(X2), X2)

                        Next
                    Else

                        mdraw(ListBox4.Items(4 * X1).ToString.Trim, ComboBoxEx1.Text, 0)

                    End If

                End If
                collec1 = 0
                kkkkk = 0


            Next
        End If

        ' ListBox3 is handled last, so the direct children of prii are the final records drawn.
        If ListBox3.Items.Count > 0 Then

            For X1 = 0 To ListBox3.Items.Count / 4 - 1

                If ListBox3.Items(4 * X1 + 1) = 1 Then

                    If sto_ex = 2 Then
                        For X2 = 0 To ListBox10.Items.Count - 1

                            mdraw(ListBox3.Items(4 * X1).ToString.Trim, ListBox10.Items(X2), X2)

                        Next
                    Else

                        mdraw(ListBox3.Items(4 * X1).ToString.Trim, ComboBoxEx1.Text, 0)

                    End If

                End If
                collec1 = 0
                kkkkk = 0


            Next
        End If

    End Sub

    ''' <summary>
    ''' Calls gmat for every treetable1 row with mchek 1 or 6 and updates the progress bar. It then
    ''' recomputes tot, tot_d and tot_c from the inven rows whose place24 equals tarkhname.
    ''' </summary>
    Sub gp1(ByVal mot As Integer, ByVal price1 As String)
        Try
            Dim dscom As New DataSet
            Dim drcom As DataRow
            Dim mysql As String
            Dim dtacom As SqlClient.SqlDataAdapter
            Dim X As Integer

            Dim dsda As New DataSet
            Dim dr6 As DataRow
            Dim mysql6 As String
            Dim dtacom6 As SqlClient.SqlDataAdapter
            Dim X6 As Integer

            ' Rows are handled in mfraction order, so gmat sees them in that sequence.
            mysql = "select * from treetable1 where mchek = 1 or mchek = 6 order by mfraction "

            dtacom = New SqlClient.SqlDataAdapter(mysql, CSUD)
            dscom = New DataSet
            dtacom.Fill(dscom)
            If dscom.Tables(0).Rows.Count - 1 >= 0 Then
                For X = 0 To dscom.Tables(0).Rows.Count - 1
                    drcom = dscom.Tables(0).Rows(X)

                    error_name = drcom!mcom
                    If error_name = "طاوله معدن مخلب فضي  -1040347-2" Then
                        error_name = error_name

                    End If

                    ' Val returns 0 for pro text that is not a number. CInt(price1) throws on text
                    ' that is not a number, which ends the loop at the first row and reports it
                    ' with error_name.
                    gmat(drcom!mcom, drcom!unite1, Val(drcom!pro1), Val(drcom!pro2), Val(drcom!pro3), Val(drcom!pro4), Val(drcom!pro5), Val(drcom!pro6), mot, CInt(price1), drcom!mnumber, drcom!mname)
                    ' Sppr receives the current index and the last index, and the bar then takes
                    ' ppr.
                    Sppr(X, dscom.Tables(0).Rows.Count - 1)
                    ProgressBar1.Value = ppr

                Next
            End If

            ' The totals are cleared only after the gmat loop finishes. If that loop throws, the
            ' previous totals are left as they were.
            tot = 0
            tot_d = 0
            tot_c = 0

            mysql6 = "select * from inven where place24 = @place24 "

            dtacom6 = New SqlClient.SqlDataAdapter(mysql6, CSQD)
            ' Appending an empty string turns a Nothing tarkhname into an empty string for the
            ' parameter.
            dtacom6.SelectCommand.Parameters.AddWithValue("@place24", tarkhname & "")
            dsda = New DataSet
            dtacom6.Fill(dsda)

            If dsda.Tables(0).Rows.Count - 1 >= 0 Then
                For X6 = 0 To dsda.Tables(0).Rows.Count - 1

                    dr6 = dsda.Tables(0).Rows(X6)
                    ' Zero counts as non-negative. For sumprice values 100, -30 and 0, tot_d =
                    ' 100, tot_c = -30 and tot = 70.
                    If Val(dr6!sumprice) >= 0 Then
                        tot_d = tot_d + Val(dr6!sumprice)
                    Else
                        tot_c = tot_c + Val(dr6!sumprice)
                    End If
                    tot = tot + Val(dr6!sumprice)
                Next

            End If

        Catch ex As Exception
            ' Any failure, in either query or any row, is shown together with the last mcom
            ' assigned to error_name.
            MsgBox(ex.Message & " " & error_name, MsgBoxStyle.Exclamation, "DorroRio - A2219")
        Finally
            ' The bar is reset whether the method finished or failed.
            ProgressBar1.Value = 0
        End Try
    End Sub


End Class
