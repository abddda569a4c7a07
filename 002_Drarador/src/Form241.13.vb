' Event handlers for the line-item grid DataGridView1 on Form241, which keep its computed columns,
' totals labels and context-menu price hints in step with what the user edits and selects. Cell
' entry stores the current row index and calls Refdata, which recalculates every row's net price,
' line total and tax and then fills the total labels. Clicking a row looks the item up in
' treetable1 and in a per-item table named by its mcom field, and shows converted last-purchase
' and average prices in the context menu. Adding or removing rows renumbers and recolours the
' grid. The handlers share form-level state such as i_kode, i_name, wd1/wd2, d_price, countn and
' the totals fields.
Imports System.Data.SqlClient
Imports System.Security
Imports System.Drawing
Imports System.Drawing.Printing
Imports System.Math
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports System.Management
Imports num2persian.num2persian
Imports DevComponents.DotNetBar


Partial Public Class Form241
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' When an editing control appears, remembers the current row's Column4 value in the shared
    ''' l_u_nm1 field; any error is silently ignored.
    ''' </summary>
    Private Sub DataGridView1_EditingControlShowing(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewEditingControlShowingEventArgs) Handles DataGridView1.EditingControlShowing


        Try
            Dim rca_row123a As String
            Dim est0r4a As Integer
            Try
                ' With no current row, falls back to row 0.
                est0r4a = DataGridView1.CurrentRow.Index
            Catch ex As Exception
                est0r4a = 0
            End Try

            rca_row123a = DataGridView1.Rows(est0r4a).Cells("Column4").Value
            l_u_nm1 = rca_row123a


        Catch ex As Exception

        End Try


    End Sub

    Private Sub DataGridView1_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles DataGridView1.KeyDown


        Try
            ' Only the Delete key asks for confirmation; every other key passes straight to the
            ' grid.
            If e.KeyCode = Keys.Delete Then
                Dim caption As String
                Dim message As String
                Dim buttons As MessageBoxButtons
                Dim result As DialogResult
                ' Define the message and caption
                caption = "Confirm"
                message = "really delete row?"


                buttons = MessageBoxButtons.OKCancel
                result = MessageBox.Show(message, caption, buttons)


                ' Marking the key handled on Cancel stops the grid from processing Delete, so the
                ' row stays; OK leaves the default deletion in place.
                If result = DialogResult.Cancel Then

                    e.Handled = True

                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message, vbExclamation, "DorroRio - A5257")
        End Try

    End Sub

    ''' <summary>
    ''' On mouse release, reads the clicked row's item code, name and unit (Column1, Column2,
    ''' Column4) and fills the context menu with that item's unit list and price hints; any database
    ''' or conversion error is shown with code A5282.
    ''' </summary>
    Private Sub DataGridView1_MouseUp(ByVal sender As Object, ByVal e As MouseEventArgs) Handles DataGridView1.MouseUp
        Dim rca_row123 As String
        Dim rcu, uni1, uni2, uni3 As String
        Dim cak0, pa1, pa2 As Decimal
        Dim caks, adv1, adv2 As Decimal
        Dim est0r3 As Integer
        Try

            ' Commits any pending edit so the cells read below hold the value just typed.
            Me.DataGridView1.EndEdit()
            If Me.DataGridView1.Rows.Count < -1 Then Exit Sub


            Dim clc As Integer
            ' With no current cell or row there is nothing to show, so the handler leaves quietly.
            Try
                clc = DataGridView1.CurrentCell.ColumnIndex
                est0r3 = DataGridView1.CurrentRow.Index.ToString
            Catch ex As Exception
                Exit Sub

            End Try
            Try
                i_kode = DataGridView1.Rows(est0r3).Cells("Column1").Value
                i_name = DataGridView1.Rows(est0r3).Cells("Column2").Value
                rcu = DataGridView1.Rows(est0r3).Cells("Column4").Value


            Catch
                Exit Sub
            End Try
            Dim kame As String
            kame = Format(DateTimePicker1.Value, "yyyy/MM/dd")
            ToolStripMenuItem19.Text = i_name

            ' Cleared before the lookup so units of a previously clicked item never linger when
            ' the new item is not found.
            ToolStripComboBox1.Items.Clear()


            strSQL11 = "select * from treetable1 where mnumber = @mnumber "
            Me.data_adapter11 = New SqlClient.SqlDataAdapter(strSQL11, CSUD)
            ' A missing item code is sent as an empty string rather than a null parameter.
            Me.data_adapter11.SelectCommand.Parameters.AddWithValue("@mnumber", If(i_kode, ""))
            Me.data_set11 = New DataSet
            data_adapter11.Fill(data_set11)
            kk11 = data_set11.Tables(0).Rows.Count - 1


            ' kk11 is the row count minus one, so the menu is filled only when exactly one
            ' treetable1 row matches; zero or several matches leave the unit list empty and the
            ' price items as they were.
            If kk11 = 0 Then


                Me.data_row11 = data_set11.Tables(0).Rows(kk11)

                ToolStripComboBox1.Items.Add(data_row11("unite1"))
                ToolStripComboBox1.Items.Add(data_row11("unite2"))
                ToolStripComboBox1.Items.Add(data_row11("unite3"))

                ToolStripComboBox1.Text = data_row11("unite1")

                uni1 = data_row11("unite1")
                uni2 = data_row11("unite2")
                uni3 = data_row11("unite3")

                ' sub1 and sub2 are the factors used below to scale prices when the row's unit is
                ' the second or third unit.
                pa1 = data_row11("sub1")
                pa2 = data_row11("sub2")

                name2 = data_row11("mcom")

                ' The result of Modify_table is concatenated into the query as a table name,
                ' unlike the values, which are passed as parameters.
                name2 = Modify_table(name2)
                name2 = Modify_table(name2)
                name2 = Modify_table(name2)

                ' Without parentheses AND binds tighter than OR, so this matches (mat11 'i5' with
                ' this unit) or (mat11 'i6' with this unit); TOP 1 with the descending date and
                ' orderz sort takes the newest such record.
                query3 = "select top 1 * from " & name2 & " where mat11 = 'i5' and unite = @unite or mat11 = 'i6' and unite = @unite order by bdate DESC ,orderz DESC"
                data_adapter3 = New SqlClient.SqlDataAdapter(query3, CSUD)
                data_adapter3.SelectCommand.Parameters.AddWithValue("@unite", If(rcu, ""))
                Me.data_set3 = New DataSet
                data_adapter3.Fill(data_set3)

                kk3 = data_set3.Tables(0).Rows.Count - 1
                If kk3 >= 0 Then

                    Me.data_row3 = data_set3.Tables(0).Rows(kk3)
                    ' A NULL lsel or mmed makes CDbl throw, which drops to the outer Catch and its
                    ' message box.
                    adv1 = CDbl(data_row3("lsel"))
                    cak0 = CDbl(data_row3("mmed"))
                Else
                    ' Fallback to records with the other two mat11 codes when the first pair finds
                    ' nothing; if both are empty the general and average prices are 0.
                    query3 = "select top 1 * from " & name2 & " where mat11 = 'i15' and unite = @unite or mat11 = 'i13' and unite = @unite order by bdate DESC ,orderz DESC"
                    data_adapter3 = New SqlClient.SqlDataAdapter(query3, CSUD)
                    data_adapter3.SelectCommand.Parameters.AddWithValue("@unite", If(rcu, ""))
                    Me.data_set3 = New DataSet
                    data_adapter3.Fill(data_set3)

                    kk3 = data_set3.Tables(0).Rows.Count - 1
                    If kk3 >= 0 Then

                        Me.data_row3 = data_set3.Tables(0).Rows(kk3)
                        adv1 = CDbl(data_row3("lsel"))
                        cak0 = CDbl(data_row3("mmed"))
                    Else

                        adv1 = 0
                        cak0 = 0
                    End If


                End If


                rca_row123 = TextBox2.Text.Trim

                ' The supplier-specific price is looked up only when TextBox2 holds an account; if
                ' the lookup finds no row, adv2 keeps its initial value of 0.
                If rca_row123 <> "" Then

                    query3 = "select top 1 * from " & name2 & " where acount = @acount and unite = @unite  order by bdate DESC,orderz DESC"
                    data_adapter3 = New SqlClient.SqlDataAdapter(query3, CSUD)
                    data_adapter3.SelectCommand.Parameters.AddWithValue("@acount", rca_row123)
                    data_adapter3.SelectCommand.Parameters.AddWithValue("@unite", If(rcu, ""))
                    Me.data_set3 = New DataSet
                    data_adapter3.Fill(data_set3)

                    kk3 = data_set3.Tables(0).Rows.Count - 1
                    If kk3 >= 0 Then

                        Me.data_row3 = data_set3.Tables(0).Rows(kk3)

                        adv2 = CDbl(data_row3("lsel"))

                    End If
                Else

                    adv2 = 0

                End If

                ' Converts prices to the clicked unit: the first unit is the base, the second
                ' multiplies by sub1 and the third by sub2; e.g. lsel 5 with sub1 = 12 gives 60. A
                ' unit matching none of the three leaves the values unscaled.
                If uni1 = rcu Then
                    adv1 = adv1 * 1
                    adv2 = adv2 * 1
                    caks = caks * 1
                    cak0 = cak0 * 1

                ElseIf uni2 = rcu Then
                    adv1 = adv1 * pa1
                    adv2 = adv2 * pa1
                    caks = caks * pa1
                    cak0 = cak0 * pa1
                ElseIf uni3 = rcu Then
                    adv1 = adv1 * pa2
                    adv2 = adv2 * pa2
                    caks = caks * pa2
                    cak0 = cak0 * pa2

                End If

                ' When aml is "1" each price is divided by the number in TextBox1, e.g. 60 / 4 =
                ' 15, then formatted with countn and parsed back so the shown value carries that
                ' format's rounding; an empty or non-numeric TextBox1 raises an error caught
                ' below.
                If aml = "1" Then

                    adv1 = CDbl((CDbl(adv1) / CDbl(TextBox1.Text.Trim)).ToString(countn))
                    adv2 = CDbl((CDbl(adv2) / CDbl(TextBox1.Text.Trim)).ToString(countn))
                    caks = CDbl((CDbl(caks) / CDbl(TextBox1.Text.Trim)).ToString(countn))
                    cak0 = CDbl((CDbl(cak0) / CDbl(TextBox1.Text.Trim)).ToString(countn))

                End If

                ' ucba controls whether the three menu items (last general purchase price, last
                ' purchase price for this supplier, average price) are shown at all.
                If ucba = "1" Then
                    ToolStripMenuItem11.Text = "سعر آخر شراء عام             :  " & adv1
                    ToolStripMenuItem9.Text = "سعر آخر شراء للمورد       :  " & adv2
                    ToolStripMenuItem10.Text = "السعر الوسطي             :  " & cak0
                    ToolStripMenuItem11.Visible = True
                    ToolStripMenuItem9.Visible = True
                    ToolStripMenuItem10.Visible = True
                Else
                    ToolStripMenuItem11.Visible = False
                    ToolStripMenuItem9.Visible = False
                    ToolStripMenuItem10.Visible = False

                End If
            End If


        Catch ex As Exception
            MsgBox(ex.Message, vbExclamation, "DorroRio - A5282")

        End Try


    End Sub

    ''' <summary>
    ''' A row added by the user triggers recolouring and renumbering; failures are swallowed.
    ''' </summary>
    Private Sub DataGridView1_UserAddedRow(ByVal sender As Object, ByVal e As DataGridViewRowEventArgs) Handles DataGridView1.UserAddedRow
        Try
            Coloring_rows_DataGridView(Me.DataGridView1)

            AutoNumberDataGridRows(Me.DataGridView1)


        Catch ex As Exception

        End Try
    End Sub


    ''' <summary>
    ''' Unlike the user-added case there is no Try here, so an exception from either helper reaches
    ''' the caller.
    ''' </summary>
    Private Sub DataGridView1_RowsAdded(ByVal sender As Object, ByVal e As DataGridViewRowsAddedEventArgs) Handles DataGridView1.RowsAdded
        Coloring_rows_DataGridView(Me.DataGridView1)

        AutoNumberDataGridRows(Me.DataGridView1)

    End Sub
    ''' <summary>
    ''' Renumbers before recolouring after removal, the reverse order of the add handlers.
    ''' </summary>
    Private Sub DataGridView1_RowsRemoved(ByVal sender As Object, ByVal e As DataGridViewRowsRemovedEventArgs) Handles DataGridView1.RowsRemoved

        AutoNumberDataGridRows(Me.DataGridView1)
        Coloring_rows_DataGridView(Me.DataGridView1)
    End Sub

    Private Sub DataGridView1_CurrentCellDirtyStateChanged(ByVal sender As Object, ByVal e As EventArgs) Handles DataGridView1.CurrentCellDirtyStateChanged


        Dim clc As Integer
        Dim est0r3 As Integer
        Dim i_kode, i_name As String
        Try

            If clc = 7 Then

                ' Commits the edit so Column4 holds the newly chosen unit before it is read.
                DataGridView1.EndEdit()
                clc = DataGridView1.CurrentCell.ColumnIndex

                est0r3 = DataGridView1.CurrentRow.Index.ToString
                Try
                    ' The new unit lands in the shared wd2; any read failure resets it to empty so
                    ' the price update below is skipped.
                    wd2 = DataGridView1.Rows(est0r3).Cells("Column4").Value
                    i_kode = DataGridView1.Rows(est0r3).Cells("Column2").Value
                    i_name = DataGridView1.Rows(est0r3).Cells("Column1").Value

                Catch
                    wd2 = ""

                End Try
            Else

                wd2 = ""

            End If


            ' Reprices only when the unit really changed from the last one seen in wd1 and both
            ' are non-empty; wd1 is updated first, so repeated dirty events for the same unit do
            ' nothing further.
            If wd1 <> wd2 And wd1 <> "" And wd2 <> "" Then

                wd1 = wd2

                Get_price_un(i_kode, TextBox2.Text.Trim, ComboBox6.Text, wd2, i_name)

                ' Writes the shared d_price, rounded through the countn format, into the row's
                ' unit price after Get_price_un runs for the item, account TextBox2, ComboBox6 and
                ' the new unit.
                DataGridView1.Rows(est0r3).Cells("Column7").Value = CDbl(d_price.ToString(countn))
                ' If Brcod returns a value for the item and unit it replaces Column1; Nothing
                ' leaves the cell unchanged.
                wd3 = Brcod(i_kode, wd2)
                If wd3 IsNot Nothing Then
                    DataGridView1.Rows(est0r3).Cells("Column1").Value = wd3
                End If

            End If
        Catch ex As Exception
            MsgBox(ex.Message, vbExclamation, "DorroRio - A5258")
        End Try

    End Sub
    Private Sub DataGridView1_CellPainting(ByVal sender As Object, ByVal e As DataGridViewCellPaintingEventArgs) Handles DataGridView1.CellPainting
        ' The background is always painted first; columns not drawn below are left unhandled, so
        ' the grid paints their content itself.
        e.PaintBackground(e.CellBounds, True)
        Try
            ' Column 1 text is drawn right-aligned and columns 0 and 3 with default alignment; a
            ' drawing error is swallowed and leaves Handled unset, so default painting takes over.
            If e.ColumnIndex = 1 Then
                TextRenderer.DrawText(e.Graphics, e.FormattedValue.ToString(), e.CellStyle.Font, e.CellBounds, e.CellStyle.ForeColor, TextFormatFlags.Right)
                e.Handled = True

            ElseIf e.ColumnIndex = 0 Or e.ColumnIndex = 1 Or e.ColumnIndex = 3 Then
                TextRenderer.DrawText(e.Graphics, e.FormattedValue.ToString(), e.CellStyle.Font, e.CellBounds, e.CellStyle.ForeColor, TextFormatFlags.Default)
                e.Handled = True

            End If


        Catch ex As Exception

        End Try

    End Sub

    Private Sub DataGridView1_DataError(ByVal sender As Object, ByVal e As DataGridViewDataErrorEventArgs) Handles DataGridView1.DataError

        ' Suppresses the exception only when Context equals exactly the combined Formatting and
        ' PreferredSize flags; any other context keeps the grid's default for ThrowException.
        If e.Context = (DataGridViewDataErrorContexts.Formatting Or DataGridViewDataErrorContexts.PreferredSize) Then
            e.ThrowException = False
        End If

    End Sub

    ''' <summary>
    ''' Records the current row index in uu (0 when there is none) and recalculates all rows and
    ''' totals each time a cell is entered.
    ''' </summary>
    Private Sub DataGridView1_CellEnter(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs) Handles DataGridView1.CellEnter
        Try
            uu = Me.DataGridView1.CurrentRow.Index
        Catch ex As Exception
            uu = 0
        End Try

        Try
            Refdata()
        Catch ex As Exception

        End Try

    End Sub


    ''' <summary>
    ''' Recomputes every row's derived columns and the totals labels, then calls Tut and refreshes
    ''' Label48 and Label216; any error is shown with code A5256.
    ''' </summary>
    Public Sub Refdata()

        Try


            Dim ajma, Ttot As Decimal
            ' The full recalculation runs only while first is 0; otherwise only mjmek and cr12 are
            ' reset before the common tail.
            If first = 0 Then
                Me.Lap_datagridveiw1()
                ' With cr11 negative the totals labels are zeroed and the method returns early,
                ' skipping Tut and the last two labels.
                If cr11 < 0 Then
                    Label22.Text = 0
                    Label23.Text = 0

                    Exit Sub
                End If


                mjmer = 0
                mjme = 0
                mjmek = 0
                ' Rows 0 through cr12 inclusive are processed, so cr12 must not exceed the last
                ' grid row index.
                For z As Integer = 0 To cr12
                    ' RadioButton3 treats Column8 as a percentage: Column7 200 with Column8 10
                    ' gives a1 = 20 and net Column9 = 180. RadioButton1 treats it as an amount:
                    ' 200 - 10 = 190.
                    If RadioButton3.Checked Then
                        If DataGridView1.Rows(z).Cells("Column8").Value > 0 Then
                            a1 = Val(DataGridView1.Rows(z).Cells("Column8").Value) * Val(DataGridView1.Rows(z).Cells("Column7").Value) / 100
                            toot = Val(DataGridView1.Rows(z).Cells("Column7").Value) - a1.ToString(countn)
                            toot = toot.ToString(countn)
                            DataGridView1.Rows(z).Cells("Column9").Value = Convert.ToDouble(toot)

                        ElseIf DataGridView1.Rows(z).Cells("Column8").Value <= 0 Then
                            DataGridView1.Rows(z).Cells("Column8").Value = 0
                            DataGridView1.Rows(z).Cells("Column9").Value = DataGridView1.Rows(z).Cells("Column7").Value
                        End If
                    ElseIf RadioButton1.Checked Then
                        If DataGridView1.Rows(z).Cells("Column8").Value > 0 Then
                            DataGridView1.Rows(z).Cells("Column9").Value = Val(DataGridView1.Rows(z).Cells("Column7").Value) - Val(DataGridView1.Rows(z).Cells("Column8").Value)
                        ElseIf DataGridView1.Rows(z).Cells("Column8").Value <= 0 Then
                            DataGridView1.Rows(z).Cells("Column8").Value = 0
                            DataGridView1.Rows(z).Cells("Column9").Value = DataGridView1.Rows(z).Cells("Column7").Value
                        End If
                    End If

                    ' Line total Column10 = net price × Column3, e.g. 180 × 3 = 540, rounded
                    ' through countn.
                    ajmal = Val(DataGridView1.Rows(z).Cells("Column9").Value) * Val(DataGridView1.Rows(z).Cells("Column3").Value)
                    DataGridView1.Rows(z).Cells("Column10").Value = CDbl(ajmal.ToString(countn))

                    ' mjmer accumulates the discount per row times Column3: the amount directly in
                    ' RadioButton1 mode, otherwise the gross-minus-net difference.
                    If RadioButton1.Checked = True Then
                        mjmer = mjmer + (DataGridView1.Rows(z).Cells("Column8").Value * DataGridView1.Rows(z).Cells("Column3").Value)
                    Else
                        mjmer = mjmer + ((DataGridView1.Rows(z).Cells("Column7").Value - DataGridView1.Rows(z).Cells("Column9").Value) * DataGridView1.Rows(z).Cells("Column3").Value)
                    End If


                    Dim qn As Decimal
                    ' mjme sums gross value (Column3 × Column7) and ajma sums the line totals in
                    ' Column10.
                    qn = DataGridView1.Rows(z).Cells("Column3").Value * DataGridView1.Rows(z).Cells("Column7").Value
                    mjme = mjme + qn.ToString(countn)
                    ajma = ajma + DataGridView1.Rows(z).Cells("Column10").Value

                    ' Only rows with a non-empty Column1 add Column3 plus Column14 to mjmek.
                    If CStr(DataGridView1.Rows(z).Cells("Column1").Value) <> "" Then
                        mjmek = mjmek + DataGridView1.Rows(z).Cells("Column3").Value + DataGridView1.Rows(z).Cells("Column14").Value
                    End If


                    Dim utot As Decimal

                    ' Tax is zero for every row when TextBox4 is blank or bas653 is not "1";
                    ' otherwise only tax types 1 and 2 in Column24 apply the Column21 rate to the
                    ' line total, e.g. 540 × 15 / 100 = 81.
                    If TextBox4.Text.Trim = "" Then
                        utot = 0
                    Else

                        If bas653 = "1" Then
                            If Val(DataGridView1.Rows(z).Cells("Column24").Value) = "1" Then 'نوع الضريبة

                                utot = Val(DataGridView1.Rows(z).Cells("Column10").Value) * Val(DataGridView1.Rows(z).Cells("Column21").Value) / 100

                            ElseIf Val(DataGridView1.Rows(z).Cells("Column24").Value) = "2" Then 'نوع الضريبة

                                utot = Val(DataGridView1.Rows(z).Cells("Column10").Value) * Val(DataGridView1.Rows(z).Cells("Column21").Value) / 100

                            ElseIf Val(DataGridView1.Rows(z).Cells("Column24").Value) = "3" Then 'نوع الضريبة

                                utot = 0

                            ElseIf Val(DataGridView1.Rows(z).Cells("Column24").Value) = "4" Then 'نوع الضريبة

                                utot = 0
                            Else
                                utot = 0
                            End If
                        Else
                            utot = 0
                        End If

                    End If

                    Ttot = Ttot + utot.ToString(countn)


                    If Ttot = 0 Then
                        Ttot = Ttot

                    End If

                    ' The per-row tax goes to Column20, while Ttot sums it for Label16.
                    DataGridView1.Rows(z).Cells("Column20").Value = CDbl(utot.ToString(countn))

                    Dim visible1 As Decimal

                    ' Column22 is the net price plus tax at the Column21 rate and Column23 is that
                    ' times Column3, e.g. 180 + 27 = 207 and 207 × 3 = 621; a zero net price or
                    ' blank TextBox4 adds no tax.
                    If Val(DataGridView1.Rows(z).Cells("Column9").Value) = 0 Then
                        visible1 = 0

                        DataGridView1.Rows(z).Cells("Column22").Value = DataGridView1.Rows(z).Cells("Column9").Value + visible1
                        DataGridView1.Rows(z).Cells("Column23").Value = DataGridView1.Rows(z).Cells("Column22").Value * DataGridView1.Rows(z).Cells("Column3").Value

                    Else
                        If TextBox4.Text.Trim <> "" Then

                            visible1 = Val(DataGridView1.Rows(z).Cells("Column9").Value) * Val(DataGridView1.Rows(z).Cells("Column21").Value) / 100
                            visible1 = CDbl(visible1.ToString(countn))

                            DataGridView1.Rows(z).Cells("Column22").Value = DataGridView1.Rows(z).Cells("Column9").Value + visible1


                            DataGridView1.Rows(z).Cells("Column23").Value = DataGridView1.Rows(z).Cells("Column22").Value * DataGridView1.Rows(z).Cells("Column3").Value

                        Else

                            visible1 = 0
                            DataGridView1.Rows(z).Cells("Column22").Value = DataGridView1.Rows(z).Cells("Column9").Value + visible1

                            DataGridView1.Rows(z).Cells("Column23").Value = DataGridView1.Rows(z).Cells("Column22").Value * DataGridView1.Rows(z).Cells("Column3").Value
                        End If


                    End If


                Next


                ' Label16 shows the tax total only when bas653 is "1", 0 when it is "0", and is
                ' left untouched for any other value.
                If bas653 = "1" Then
                    Label16.Text = CDbl(Ttot.ToString(countn))
                ElseIf bas653 = "0" Then
                    Label16.Text = 0
                End If


                Label22.Text = CDbl(mjme.ToString(countn))
                Label23.Text = CDbl(mjmer.ToString(countn))

                Label33.Text = CDbl(ajma.ToString(countn))


            Else
                mjmek = 0
                cr12 = 0
            End If

            ' Runs after both branches, so Label48 and Label216 are refreshed with c and mjmek
            ' even when no recalculation took place.
            Tut()

            Label48.Text = c

            Label216.Text = mjmek


        Catch ex As Exception
            MsgBox(ex.Message, vbExclamation, "DorroRio - A5256")

        End Try
    End Sub

End Class
