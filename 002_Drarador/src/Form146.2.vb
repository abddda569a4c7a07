' Fills a delivery screen for manufacturing orders from SQL Server. On load it styles the
' toolstrips and picks which pair of grid columns the close_lan setting shows. It then opens on
' the newest drarador35 row for the chosen value, or on an order passed in through the shared
' fields inv_recp1, inv_recp2 and inv_recp3. lod_cc checks drarador35 first: a match shows the
' order as delivered from that row. Without a match, drarador36, libraa01 and billx9 supply the
' header, Label1 and the grid lines. lod_cc1 instead sends a delivery invoice number through the
' TextBox2 Enter-key handler.
Imports System.Data.SqlClient

Partial Public Class Form146
    Inherits System.Windows.Forms.Form

    Private Sub Form146_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try

            ' Each toolstrip gets its own renderer, both built on the same mnuColoring color
            ' table.
            ToolStrip1.Renderer = New System.Windows.Forms.ToolStripProfessionalRenderer(mnuColoring)
            ToolStrip2.Renderer = New System.Windows.Forms.ToolStripProfessionalRenderer(mnuColoring)

            ToolStripLabel7.Text = comp_name

            ' A close_lan of "1" or "3" shows Column2 and Column7, and "2" shows Column15 and
            ' Column8. Any other value keeps the designer's visibility. lod_cc writes ppu1/unite
            ' into the first pair and bill12/bill27 into the second, so this setting decides which
            ' values the user sees.
            If close_lan = "1" Or close_lan = "3" Then

                Column2.Visible = True
                Column7.Visible = True
                Column15.Visible = False
                Column8.Visible = False
            ElseIf close_lan = "2" Then
                Column2.Visible = False
                Column7.Visible = False
                Column15.Visible = True
                Column8.Visible = True
            End If

            lod_c4_3_2_19_1()
            ' ToolStripCombo2 runs before the query below, which filters on
            ' ToolStripComboBox2.Text.
            ToolStripCombo2()
            ' With no order passed in, the screen opens on the last drarador35 row for the
            ' selected value. Because of the order by, that is the one with the greatest taa01.
            If inv_recp1 = "" Then

                strSQL12 = "select * from drarador35 where taa03 = @taa03 order by taa01"
                data_adapter12 = New SqlClient.SqlDataAdapter(strSQL12, CSUD)
                data_adapter12.SelectCommand.Parameters.AddWithValue("@taa03", ToolStripComboBox2.Text.Trim)
                data_set12 = New DataSet
                data_adapter12.Fill(data_set12)
                ' kk12 is the last row index, or -1 when nothing matches, and then the screen
                ' stays empty.
                kk12 = data_set12.Tables(0).Rows.Count - 1
                If kk12 >= 0 Then
                    data_row12 = data_set12.Tables(0).Rows(kk12)
                    ToolStripTextBox1.Text = data_row12("taa01")
                    lood_b(data_row12("taa01"), ToolStripComboBox2.Text.Trim)
                End If


            ElseIf inv_recp1 <> "" And inv_recp3 = "rama" Then
                Label38.Text = "أمر تصنيع"
                ' lod_cc reads inv_recp2 in its own queries, not only as t2, so the shared fields
                ' are cleared only after it returns. Clearing them keeps a later load of this form
                ' from reopening the same order.
                lod_cc(inv_recp1, inv_recp2)
                inv_recp1 = ""
                inv_recp2 = ""
            ElseIf inv_recp1 <> "" And inv_recp3 = "drarador" Then
                ' The same order of steps holds here, because lod_cc1 copies inv_recp2 into
                ' ComboBox2 before the field is cleared.
                lod_cc1(inv_recp1)
                Label38.Text = "أمر تسليم"
                inv_recp1 = ""
                inv_recp2 = ""
            End If

        Catch ex As Exception
            ' Any failure while loading shows its message with code A4174, and the form stays open
            ' with whatever was filled.
            MsgBox(ex.Message, vbExclamation, "DorroRio - A4174")
        End Try
    End Sub
    Public Sub lod_cc1(t1 As String)
        ' The delivery invoice t1 of branch inv_recp2 and store ff166_t2 (as Form166 showed it) is
        ' loaded as typing its number does.
        TextBox2.Text = t1
        ComboBox2.Text = inv_recp2
        Label1.Text = ff166_t2
        ' Chr(13) is the Enter key, so the handler runs exactly as if the user had pressed Enter
        ' in TextBox2.
        TextBox2_KeyPress(TextBox2, New KeyPressEventArgs(Chr(13)))
    End Sub
    ''' <summary>
    ''' t1 is the order number, and t2 is matched against drarador35.taa03. The drarador36 and
    ''' billx9 lookups use inv_recp2 instead of t2, so both agree only when the caller passes
    ''' inv_recp2 as t2, as Form146_Load does.
    ''' </summary>
    Public Sub lod_cc(t1 As String, t2 As String)

        Try
            cler_datagrid()

            strSQL19 = "select * from drarador35 where taa01 = @taa01 and taa03 = @taa03 "
            data_adapter19 = New SqlClient.SqlDataAdapter(strSQL19, CSUD)
            data_adapter19.SelectCommand.Parameters.AddWithValue("@taa01", If(t1, ""))
            data_adapter19.SelectCommand.Parameters.AddWithValue("@taa03", If(t2, ""))
            data_set19 = New DataSet
            data_adapter19.Fill(data_set19)
            ' kk19 is -1 when no delivery row exists, which also makes the loop after this block
            ' run zero times.
            kk19 = data_set19.Tables(0).Rows.Count - 1
            ' A matching drarador35 row marks the order as delivered. If several rows match, the
            ' last one returned is shown.
            If kk19 >= 0 Then
                Label29.Text = "مسلمة"
                data_row19 = data_set19.Tables(0).Rows(kk19)
                ComboBox2.Text = data_row19("bill40")
                ' Val keeps only the leading number, so a stored "0042" shows as 42.
                TextBox2.Text = Val(data_row19("bnumber"))
                Label14.Text = data_row19("bdate")
                Label17.Text = data_row19("bill37")
                Label19.Text = data_row19("bill38")
                Label7.Text = data_row19("bill34")
                Label8.Text = data_row19("bill35")
                Label21.Text = ""
                Label10.Text = data_row19("bill36")
                Label12.Text = data_row19("bill39")
                TextBox3.Text = ""
            Else
                Label29.Text = "غير مسلمة"

                ' This runs only when no drarador35 row matched. The header comes from the last
                ' drarador36 row for this order and branch.
                strSQL18 = "select * from drarador36 where taa01 = @taa01 and taa07 = @taa07 "
                data_adapter18 = New SqlClient.SqlDataAdapter(strSQL18, CSUD)
                data_adapter18.SelectCommand.Parameters.AddWithValue("@taa01", If(t1, ""))
                data_adapter18.SelectCommand.Parameters.AddWithValue("@taa07", If(inv_recp2, ""))
                data_set18 = New DataSet
                data_adapter18.Fill(data_set18)
                kk18 = data_set18.Tables(0).Rows.Count - 1
                If kk18 >= 0 Then
                    data_row18 = data_set18.Tables(0).Rows(kk18)
                    ToolStripTextBox1.Text = t1
                    inv_id = t1
                    ToolStripLabel3.Text = user_name
                    Label38.Text = "أمر تصنيع"
                    Label36.Text = data_row18("taa01")
                    Label33.Text = data_row18("taa07")
                    Label14.Text = data_row18("taa20")
                    Label25.Text = data_row18("taa09")
                    Label12.Text = data_row18("taa05")
                    Label24.Text = data_row18("taa25")
                    ' Both date pickers start at the current date and time, not at a stored date.
                    DateTimePicker1.Value = Now
                    DateTimePicker2.Value = Now
                    Label34.Text = data_row18("taa08")

                    ' libraa01 supplies Label1 for this order and the drarador36 row's taa07. With
                    ' no row, Label1 is blanked so an earlier value does not remain.
                    strsql16 = "select * from libraa01 where taa01 = @taa01 and taa02 = @taa02 "
                    data_adapter16 = New SqlClient.SqlDataAdapter(strsql16, CSUD)
                    data_adapter16.SelectCommand.Parameters.AddWithValue("@taa01", If(t1, ""))
                    data_adapter16.SelectCommand.Parameters.AddWithValue("@taa02", data_row18("taa07").ToString)
                    data_set16 = New DataSet
                    data_adapter16.Fill(data_set16)
                    kk16 = data_set16.Tables(0).Rows.Count - 1
                    If kk16 >= 0 Then
                        data_row16 = data_set16.Tables(0).Rows(kk16)
                        Label1.Text = data_row16("taa10")
                    Else
                        Label1.Text = ""
                    End If

                    Label7.Text = data_row18("taa02")
                    Label8.Text = data_row18("taa62")
                    TextBox4.Text = data_row18("taa29")
                    Label17.Text = data_row18("taa27")
                    Label19.Text = data_row18("taa64")
                    TextBox5.Text = data_row18("taa30")
                    Label10.Text = data_row18("taa63")
                    ' These combo boxes are emptied so values from a previously shown order do not
                    ' carry over.
                    ComboBox4.Text = ""
                    ComboBox3.Text = ""
                    ComboBox2.Text = ""
                    ComboBox19.Text = ""
                    ComboBox1.Text = ""
                    TextBox3.Text = ""

                    Label21.Text = Val(data_row18("taa65"))

                    ' Only billx9 lines whose bill933 is '3' are taken, matched on the order
                    ' number after Modify_num and on inv_recp2.
                    strSQL17 = "select * from billx9 where bill901 = @bill901 and bill947 = @bill947 and bill933 = '3'"
                    data_adapter17 = New SqlClient.SqlDataAdapter(strSQL17, CSUD)
                    data_adapter17.SelectCommand.Parameters.AddWithValue("@bill901", If(Modify_num(t1), ""))
                    data_adapter17.SelectCommand.Parameters.AddWithValue("@bill947", If(inv_recp2, ""))
                    data_set17 = New DataSet
                    data_adapter17.Fill(data_set17)
                    kk17 = data_set17.Tables(0).Rows.Count - 1

                    If kk17 >= 0 Then
                        ' Rows.Add with a count adds that many rows at once. For example, three
                        ' billx9 rows give kk17 = 2, and grid rows 0 to 2 are then filled by
                        ' index.
                        DataGridView1.Rows.Add(kk17 + 1)
                        Dim valPQ As Integer
                        Dim valAA As Integer
                        Dim valcc As Decimal
                        valPQ = 0
                        For i As Integer = 0 To kk17
                            With DataGridView1
                                '----------------------------------

                                .Rows(i).Cells(0).Value = data_set17.Tables(0).Rows(i)("bill941")
                                .Rows(i).Cells(1).Value = data_set17.Tables(0).Rows(i)("bill926")
                                ' Cells 1 and 2 both start with bill926, and cells 4 and 5 both
                                ' start with bill928.
                                .Rows(i).Cells(2).Value = data_set17.Tables(0).Rows(i)("bill926")
                                .Rows(i).Cells(3).Value = data_set17.Tables(0).Rows(i)("bill927")
                                ' This keeps a running total of quantities: lines of 2, 3 and 5
                                ' give 10, which Label216 shows. Each cell value is turned into a
                                ' string and back into an Integer.
                                valPQ = valPQ + DataGridView1(3, i).Value.ToString
                                .Rows(i).Cells(4).Value = data_set17.Tables(0).Rows(i)("bill928")
                                .Rows(i).Cells(5).Value = data_set17.Tables(0).Rows(i)("bill928")
                                .Rows(i).Cells(6).Value = data_set17.Tables(0).Rows(i)("bill931")
                                .Rows(i).Cells(7).Value = data_set17.Tables(0).Rows(i)("bill929")
                                valAA = data_set17.Tables(0).Rows(i)("bill927")
                                ' Unit cost is the line total divided by the line quantity: taa44
                                ' = 150 with bill927 = 3 gives 50. A zero quantity makes the
                                ' division or its conversion throw, and the Catch below reports it
                                ' instead of filling the rest of the grid.
                                ' The cost comes from the i-th drarador36 row, while the other
                                ' cells come from the i-th billx9 row; a line with no drarador36
                                ' row at its index keeps its cost cells empty.
                                If i <= kk18 Then
                                    data_row22 = data_set18.Tables(0).Rows(i)
                                    valcc = data_row22("taa44") / valAA
                                    ' The unit cost is rendered with the countn format string
                                    ' before it is stored in the cell.
                                    .Rows(i).Cells(8).Value = Format(CDbl(valcc.ToString(countn)), "")
                                    .Rows(i).Cells(9).Value = data_row22("taa44")
                                End If

                            End With
                        Next
                        ' Reset empties data_set17 once its rows have been copied into the grid.
                        data_set17.Reset()
                        ' Colouring and row numbering run once, after every row has its values.
                        coloring_rows_DataGridView(DataGridView1)
                        AutoNumberDataGridRows(DataGridView1)
                        ' Label48 shows the number of lines, and Label216 shows their total
                        ' quantity.
                        Label48.Text = kk17 + 1
                        Label216.Text = valPQ
                    End If
                End If
                ' nnu becomes "n" whenever no delivery row matched, even if drarador36 had nothing
                ' either.
                nnu = "n"
            End If

            ' The grid is written by column name, so these values land in whichever column pair
            ' close_lan made visible. Row i of the grid takes drarador35 row i.
            For i As Integer = 0 To kk19

                data_row19 = data_set19.Tables(0).Rows(i)
                DataGridView1.Rows(i).Cells("Column1").Value = data_row19("amo1")
                DataGridView1.Rows(i).Cells("Column2").Value = data_row19("ppu1")
                DataGridView1.Rows(i).Cells("Column15").Value = data_row19("bill12")
                DataGridView1.Rows(i).Cells("Column3").Value = data_row19("amo")
                DataGridView1.Rows(i).Cells("Column7").Value = data_row19("unite")
                DataGridView1.Rows(i).Cells("Column8").Value = data_row19("bill27")
            Next

            strSQL12 = "select * from drarador35 where taa01 = @taa01 and taa02 = @taa02 and taa03 = @taa03"
            data_adapter12 = New SqlClient.SqlDataAdapter(strSQL12, CSUD)
            ' Val followed by CStr normalizes the number, so "007" is sent as "7". The result is
            ' kept in the shared data_set12 and kk12.
            data_adapter12.SelectCommand.Parameters.AddWithValue("@taa01", CStr(Val(oo1)))
            data_adapter12.SelectCommand.Parameters.AddWithValue("@taa02", If(oo3, ""))
            data_adapter12.SelectCommand.Parameters.AddWithValue("@taa03", If(oo2, ""))
            data_set12 = New DataSet
            data_adapter12.Fill(data_set12)
            kk12 = data_set12.Tables(0).Rows.Count - 1


        Catch ex As Exception
            ' An error at any step shows code A3344 and stops filling, and the rows and labels
            ' written before it stay on screen.
            MsgBox(ex.Message, vbExclamation, "DorroRio - A3344")
        End Try
    End Sub

End Class
