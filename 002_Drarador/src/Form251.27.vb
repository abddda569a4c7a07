' Fills three display areas of Form251 from SQL Server for the item on one row of DataGridView1:
' stock per store in ListView4, price levels for that row's unit in ListView1, and the item's
' photo in PictureBox2. Infooo reads the item code and unit from the row and passes two guards
' held in form-level fields: tgbn for the row index, and lode_infoo1, lode_infoo2 and
' lode_infoo_unit for the code and unit. Only then does it clear both lists and rebuild them, in
' the order total row, store rows, price rows, photo. Captions follow close_lan, store rows follow
' reselp and ComboBox2, and price rows follow the bas301 to bas306 flags and the item's own
' pricing column. An exception that reaches the outer Catch resets both guards, so the next call
' loads the item again.
Imports System.IO
Imports DevComponents.DotNetBar
Imports System.Data
Imports System.Data.Odbc
Imports System.Data.SqlClient
Imports System.Drawing.Printing
Imports System.Net.Mail
Imports System.Drawing
Imports System.Runtime
Imports Microsoft
Imports CrystalDecisions.CrystalReports.Engine
Imports System.Data.Common
Imports DevComponents.DotNetBar.Controls
Imports System.Math
Imports ZXing
Imports ZXing.QrCode
Imports ZXing.Common
Imports AForge
Imports AForge.Video
Imports AForge.Video.DirectShow
Imports System.Security.Cryptography
Imports System.Management
Imports Microsoft.Reporting.WinForms
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.Shared
Imports System.Data.OleDb
Imports JbsaPrintDataGridView
Partial Public Class Form251
    Inherits System.Windows.Forms.Form

    ' Unit from Column4 of the row last shown by Infooo.
    Private lode_infoo_unit As String

    ''' <summary>
    ''' Fills the stock, price and photo panels for the item on grid row t1. A repeat call for the
    ''' same row, or for the same item code, returns without changing the display.
    ''' </summary>
    Public Sub Infooo(ByVal t1 As Integer)
        ' These seven locals hold the captions chosen from close_lan further down. g2 labels the
        ' total row of ListView4, and h2, s2, e2, b2, c2 and j2 label the six price levels in the
        ' order they appear in ListView1. Because they are locals, each call sets them afresh, and
        ' a close_lan outside the three known values leaves all seven at Nothing.
        Dim g2 As String
        Dim h2 As String
        Dim s2 As String
        Dim e2 As String
        Dim b2 As String
        Dim c2 As String
        Dim j2 As String
        ' Any exception ends the method silently through the Catch at the end. This includes
        ' a row index outside the grid, a database error or a failed conversion of a cell or
        ' column value. The lists keep whatever was added before the failure, and both guards are
        ' cleared so that the next call loads the item again.
        Try
            ' tgbn holds the last row index handled, and -1 means none yet. Calling again with the
            ' same index exits here, except for index 0, which the > 0 test always passes on to
            ' the item-code check below. tgbn is updated before that check, so a row that is
            ' skipped there still becomes the current row.
            If tgbn = -1 Then
                ' After a reset, a call for any row lands here, records that row and goes on to
                ' the item-code guard, so the first call after a reset always reaches the second
                ' check.
                tgbn = t1
            ElseIf tgbn = t1 And (tgbn) > 0 Then
                ' Leaving here changes nothing: the lists, the picture and the item-code guard all
                ' keep the values from the earlier call for this row.
                Exit Sub
            Else
                ' Traced for calls with rows 2, 2, 0, 0: the first call records 2 and the second
                ' exits above. Both calls for row 0 come through here, and the item-code guard
                ' decides, exiting for the second one because its code and unit have not changed.
                tgbn = t1
            End If
            ' k3 and k4 are refilled for each store in the loop below with that store's sname and
            ' sname1, and one of the two becomes the caption of the store's row.
            Dim k3 As String
            Dim k4 As String
            ' Column1 supplies the code used for the item lookup, and Column4 the unit name
            ' compared with unite1 to unite3.
            Dim xs1 As String = DataGridView1.Rows(t1).Cells("Column1").Value
            ' Like xs1 on the line above, this cell value is converted to String implicitly. An
            ' empty cell gives Nothing, which the later string tests treat as an empty string. A
            ' cell holding DBNull cannot be converted to String, so control goes to the Catch at
            ' the end, which resets both guards.
            Dim xs12 As String = DataGridView1.Rows(t1).Cells("Column4").Value
            ' This second guard is keyed on the item code and the unit in Column4. A row with the
            ' same code and unit as the last one shown exits before the lists are cleared.
            If lode_infoo2 = "" Then
                ' This branch runs on the first pass, or after the Catch has cleared lode_infoo2;
                ' it records the code and unit, and the item is then loaded. An empty code leaves
                ' lode_infoo2 empty again, so every call made while the code is empty comes
                ' through this branch and redraws the empty display.
                lode_infoo1 = xs1
                lode_infoo2 = xs1
                lode_infoo_unit = xs12
            Else
                ' lode_infoo1 is overwritten with the new code before the test, so the comparison
                ' below is between the new code and the code last loaded, which lode_infoo2 still
                ' holds.
                lode_infoo1 = xs1
                ' Example: rows 3 and 5 both hold code A100 in the same unit, so moving from row 3
                ' to row 5 passes the row guard and exits here. If row 5 held A100 in a different
                ' unit, the code would match but the unit would not, and the lists would be
                ' rebuilt so that the prices follow the new unit.
                If lode_infoo1 = lode_infoo2 AndAlso xs12 = lode_infoo_unit Then
                    Exit Sub
                End If
                ' From here on the new code and unit count as loaded, even if the loading below
                ' fails part way. In that case the Catch clears lode_infoo2, so this record does
                ' not block a retry.
                lode_infoo2 = xs1
                lode_infoo_unit = xs12
            End If
            ' Both lists are cleared only after the two guards, so an early exit leaves the
            ' previous item's data on screen.
            ListView1.Items.Clear()
            ' ListView1 holds the price rows and ListView4 the stock rows. Both are rebuilt from
            ' nothing on every call that gets this far, so rows are never merged with those of the
            ' previous item.
            ListView4.Items.Clear()
            ' close_lan "1" and "3" give Arabic captions and "2" gives English. Any other
            ' value leaves the caption variables at Nothing.
            If close_lan = "1" Or close_lan = "3" Then
                ' Modes 1 and 3 share the same Arabic captions. These literals are display labels
                ' only and are never matched against any data.
                g2 = "مجموع الكمية"
                h2 = "المستهلك"
                s2 = "مفرق"
                e2 = "تصدير"
                b2 = "موزع"
                c2 = "1/2جملة"
                j2 = "جملة"
            ElseIf close_lan = "2" Then
                ' Mode 2 uses English captions. Further down it also makes the store rows use the
                ' sname1 column instead of sname.
                g2 = "Total qua."
                h2 = "Customer"
                s2 = "Retail"
                e2 = "Export"
                b2 = "Distributor"
                c2 = "Half wholesale"
                j2 = "Wholesale"
            End If
            ' VB string comparison treats Nothing as "", so both tests give the same result, and
            ' this is true only for a non-empty code.
            If xs1 <> Nothing Or xs1 <> "" Then
                ' One parameter serves all three comparisons, so the code may be the item's
                ' mnumber or either of trem10 and trem11.
                strSQL34 = "select * from treetable1 where mnumber = @xs1 or trem10 = @xs1 or trem11 = @xs1"
                ' A new adapter is built on every call. Fill opens the connection for the query if
                ' it is closed and then returns it to its earlier state, so the method needs no
                ' explicit Open or Close.
                data_adapter34 = New SqlClient.SqlDataAdapter(strSQL34, CSUD)
                ' The code is bound as a parameter, not joined into the SQL text, so quotes or
                ' other characters in the grid cell are sent to the server as data.
                data_adapter34.SelectCommand.Parameters.Add(New SqlClient.SqlParameter("@xs1", xs1))
                ' A fresh DataSet is created on each call, so rows from an earlier item can never
                ' remain in Tables(0).
                data_set34 = New DataSet()
                data_adapter34.Fill(data_set34)
                ' If several items match, the last row returned is used. When none match, both
                ' lists stay empty and the picture keeps the previous item's image.
                kk34 = data_set34.Tables(0).Rows.Count - 1
                If kk34 >= 0 Then
                    ' data_row34 is a field of the form, so it still points at this row after the
                    ' call returns. Every later step in this block reads from this one row: the
                    ' stock cells, the price cells and the photo lookup.
                    data_row34 = data_set34.Tables(0).Rows(kk34)
                    ' The total quantity row always comes first in ListView4, ahead of the store
                    ' rows.
                    item = ListView4.Items.Add(g2)
                    ' Val takes the leading numeric part of the text: "12.5" gives 12.5, and text
                    ' with no leading number gives 0.
                    item.SubItems.Add(Val(data_row34("trem34")))
                    ' Only this total row is coloured. The store rows added in the loop keep the
                    ' list's default colours.
                    item.SubItems(0).BackColor = Color.Lavender
                    item.SubItems(0).ForeColor = Color.Blue
                    ' Stores are read in snumber order, and each store's stock column is chosen by
                    ' its position in this result, not by its number. Positions 0 to 14 read
                    ' trem41 to trem55, and positions 15 to 34 read trem71 to trem90. Adding,
                    ' removing or renumbering a store moves every later store onto a different
                    ' column. A 36th store or any after it gets no line.
                    strSQL25 = "select * from stores1 order by snumber asc"
                    ' The store query has no filter and runs again on every call that finds an
                    ' item, so a change to stores1 shows up the next time an item is displayed.
                    data_adapter25 = New SqlClient.SqlDataAdapter(strSQL25, CSUD)
                    data_set25 = New DataSet()
                    data_adapter25.Fill(data_set25)
                    ' With no stores, kk25 is -1, the loop is skipped and ListView4 shows only the
                    ' total row.
                    kk25 = data_set25.Tables(0).Rows.Count - 1
                    If kk25 >= 0 Then
                        For r2 As Integer = 0 To kk25 Step 1
                            ' The store row is taken by its position in the sorted result. Its
                            ' snumber sets only the sort order and is never used to pick the stock
                            ' column.
                            data_row25 = data_set25.Tables(0).Rows(r2)
                            ' sname serves both as the Arabic caption and as the value matched
                            ' against ComboBox2 when reselp is 0.
                            k3 = data_row25("sname")
                            ' sname1 is used only as the caption when close_lan is 2, and is never
                            ' compared with anything.
                            k4 = data_row25("sname1")
                            ' The string literals here are compared with the Integer r2 as
                            ' numbers. For example, position 3 reads trem44 (41 + 3), and position
                            ' 16 reads trem72 (71 + 16 - 15).
                            If r2 = "0" Then
                                ' When reselp is "1", every store is listed. A value other than
                                ' "1" or "0" lists no stores, so only the total quantity row
                                ' appears.
                                If reselp = "1" Then
                                    ' In modes 1 and 3 the row caption is the Arabic sname in k3.
                                    ' The cell beside it is the stock column for this position.
                                    If close_lan = "1" Or close_lan = "3" Then
                                        item = ListView4.Items.Add(k3)
                                        ' Store quantities are added as stored, without the Val
                                        ' step used for the total row, so their text is whatever
                                        ' the column value converts to.
                                        item.SubItems.Add(data_row34("trem41"))
                                    ElseIf close_lan = "2" Then
                                        item = ListView4.Items.Add(k4)
                                        ' In mode 2 the caption is sname1 instead, and the stock
                                        ' cell comes from the same column as in the Arabic branch.
                                        item.SubItems.Add(data_row34("trem41"))
                                    End If
                                ElseIf reselp = "0" Then
                                    ' When reselp is "0", only the store whose sname equals the
                                    ' trimmed ComboBox2 text is listed. The match is always on the
                                    ' Arabic sname, even when close_lan is "2" and the English
                                    ' sname1 is the caption shown.
                                    If k3 = ComboBox2.Text.Trim Then
                                        ' After a match the caption still follows close_lan. So
                                        ' the store may be shown under either of its names, while
                                        ' the match itself is always made on sname.
                                        If close_lan = "1" Or close_lan = "3" Then
                                            item = ListView4.Items.Add(k3)
                                            item.SubItems.Add(data_row34("trem41"))
                                        ElseIf close_lan = "2" Then
                                            item = ListView4.Items.Add(k4)
                                            item.SubItems.Add(data_row34("trem41"))
                                        End If
                                    End If
                                End If
                            ElseIf r2 = "1" Then
                                ' Position 1, the second store in snumber order, reads trem42,
                                ' that is 41 + 1.
                                If reselp = "1" Then
                                    If close_lan = "1" Or close_lan = "3" Then
                                        item = ListView4.Items.Add(k3)
                                        item.SubItems.Add(data_row34("trem42"))
                                    ElseIf close_lan = "2" Then
                                        item = ListView4.Items.Add(k4)
                                        item.SubItems.Add(data_row34("trem42"))
                                    End If
                                ElseIf reselp = "0" Then
                                    ' Only the ComboBox text is trimmed. An sname stored with
                                    ' leading or trailing spaces never equals the trimmed text, so
                                    ' that store is not listed in this mode.
                                    If k3 = ComboBox2.Text.Trim Then
                                        If close_lan = "1" Or close_lan = "3" Then
                                            item = ListView4.Items.Add(k3)
                                            item.SubItems.Add(data_row34("trem42"))
                                        ElseIf close_lan = "2" Then
                                            item = ListView4.Items.Add(k4)
                                            item.SubItems.Add(data_row34("trem42"))
                                        End If
                                    End If
                                End If
                            ElseIf r2 = "2" Then
                                ' Position 2 reads trem43.
                                If reselp = "1" Then
                                    If close_lan = "1" Or close_lan = "3" Then
                                        item = ListView4.Items.Add(k3)
                                        item.SubItems.Add(data_row34("trem43"))
                                    ElseIf close_lan = "2" Then
                                        item = ListView4.Items.Add(k4)
                                        item.SubItems.Add(data_row34("trem43"))
                                    End If
                                ElseIf reselp = "0" Then
                                    ' Each position is tested on its own, so if two stores share
                                    ' the same sname, both match the ComboBox text and both get a
                                    ' row.
                                    If k3 = ComboBox2.Text.Trim Then
                                        If close_lan = "1" Or close_lan = "3" Then
                                            item = ListView4.Items.Add(k3)
                                            item.SubItems.Add(data_row34("trem43"))
                                        ElseIf close_lan = "2" Then
                                            item = ListView4.Items.Add(k4)
                                            item.SubItems.Add(data_row34("trem43"))
                                        End If
                                    End If
                                End If
                            ElseIf r2 = "3" Then
                                If reselp = "1" Then
                                    If close_lan = "1" Or close_lan = "3" Then
                                        item = ListView4.Items.Add(k3)
                                        item.SubItems.Add(data_row34("trem44"))
                                    ElseIf close_lan = "2" Then
                                        item = ListView4.Items.Add(k4)
                                        item.SubItems.Add(data_row34("trem44"))
                                    End If
                                ElseIf reselp = "0" Then
                                    If k3 = ComboBox2.Text.Trim Then
                                        If close_lan = "1" Or close_lan = "3" Then
                                            item = ListView4.Items.Add(k3)
                                            item.SubItems.Add(data_row34("trem44"))
                                        ElseIf close_lan = "2" Then
                                            item = ListView4.Items.Add(k4)
                                            item.SubItems.Add(data_row34("trem44"))
                                        End If
                                    End If
                                End If
                            ElseIf r2 = "4" Then
                                ' Position 4 reads trem45. When reselp is neither 1 nor 0, every
                                ' branch of this kind adds nothing, here as at every other
                                ' position.
                                If reselp = "1" Then
                                    If close_lan = "1" Or close_lan = "3" Then
                                        item = ListView4.Items.Add(k3)
                                        item.SubItems.Add(data_row34("trem45"))
                                    ElseIf close_lan = "2" Then
                                        item = ListView4.Items.Add(k4)
                                        item.SubItems.Add(data_row34("trem45"))
                                    End If
                                ElseIf reselp = "0" Then
                                    ' In this mode the total row above still shows trem34,
                                    ' whatever store is selected. Only the store rows are narrowed
                                    ' to the chosen store.
                                    If k3 = ComboBox2.Text.Trim Then
                                        If close_lan = "1" Or close_lan = "3" Then
                                            item = ListView4.Items.Add(k3)
                                            item.SubItems.Add(data_row34("trem45"))
                                        ElseIf close_lan = "2" Then
                                            item = ListView4.Items.Add(k4)
                                            item.SubItems.Add(data_row34("trem45"))
                                        End If
                                    End If
                                End If
                            ElseIf r2 = "5" Then
                                ' Position 5 reads trem46.
                                If reselp = "1" Then
                                    If close_lan = "1" Or close_lan = "3" Then
                                        item = ListView4.Items.Add(k3)
                                        item.SubItems.Add(data_row34("trem46"))
                                    ElseIf close_lan = "2" Then
                                        item = ListView4.Items.Add(k4)
                                        item.SubItems.Add(data_row34("trem46"))
                                    End If
                                ElseIf reselp = "0" Then
                                    If k3 = ComboBox2.Text.Trim Then
                                        If close_lan = "1" Or close_lan = "3" Then
                                            item = ListView4.Items.Add(k3)
                                            item.SubItems.Add(data_row34("trem46"))
                                        ElseIf close_lan = "2" Then
                                            item = ListView4.Items.Add(k4)
                                            item.SubItems.Add(data_row34("trem46"))
                                        End If
                                    End If
                                End If
                            ElseIf r2 = "6" Then
                                ' If close_lan is none of 1, 2 or 3, neither inner branch runs at
                                ' any position. No store rows are added, even though the total row
                                ' was.
                                If reselp = "1" Then
                                    If close_lan = "1" Or close_lan = "3" Then
                                        item = ListView4.Items.Add(k3)
                                        item.SubItems.Add(data_row34("trem47"))
                                    ElseIf close_lan = "2" Then
                                        item = ListView4.Items.Add(k4)
                                        item.SubItems.Add(data_row34("trem47"))
                                    End If
                                ElseIf reselp = "0" Then
                                    If k3 = ComboBox2.Text.Trim Then
                                        If close_lan = "1" Or close_lan = "3" Then
                                            item = ListView4.Items.Add(k3)
                                            item.SubItems.Add(data_row34("trem47"))
                                        ElseIf close_lan = "2" Then
                                            item = ListView4.Items.Add(k4)
                                            item.SubItems.Add(data_row34("trem47"))
                                        End If
                                    End If
                                End If
                            ElseIf r2 = "7" Then
                                ' Position 7 reads trem48.
                                If reselp = "1" Then
                                    If close_lan = "1" Or close_lan = "3" Then
                                        item = ListView4.Items.Add(k3)
                                        item.SubItems.Add(data_row34("trem48"))
                                    ElseIf close_lan = "2" Then
                                        item = ListView4.Items.Add(k4)
                                        item.SubItems.Add(data_row34("trem48"))
                                    End If
                                ElseIf reselp = "0" Then
                                    If k3 = ComboBox2.Text.Trim Then
                                        If close_lan = "1" Or close_lan = "3" Then
                                            item = ListView4.Items.Add(k3)
                                            item.SubItems.Add(data_row34("trem48"))
                                        ElseIf close_lan = "2" Then
                                            item = ListView4.Items.Add(k4)
                                            item.SubItems.Add(data_row34("trem48"))
                                        End If
                                    End If
                                End If
                            ElseIf r2 = "8" Then
                                ' Position 8 reads trem49.
                                If reselp = "1" Then
                                    If close_lan = "1" Or close_lan = "3" Then
                                        item = ListView4.Items.Add(k3)
                                        item.SubItems.Add(data_row34("trem49"))
                                    ElseIf close_lan = "2" Then
                                        item = ListView4.Items.Add(k4)
                                        item.SubItems.Add(data_row34("trem49"))
                                    End If
                                ElseIf reselp = "0" Then
                                    If k3 = ComboBox2.Text.Trim Then
                                        If close_lan = "1" Or close_lan = "3" Then
                                            item = ListView4.Items.Add(k3)
                                            item.SubItems.Add(data_row34("trem49"))
                                        ElseIf close_lan = "2" Then
                                            item = ListView4.Items.Add(k4)
                                            item.SubItems.Add(data_row34("trem49"))
                                        End If
                                    End If
                                End If
                            ElseIf r2 = "9" Then
                                ' Position 9, the tenth store in snumber order, reads trem50.
                                If reselp = "1" Then
                                    If close_lan = "1" Or close_lan = "3" Then
                                        item = ListView4.Items.Add(k3)
                                        item.SubItems.Add(data_row34("trem50"))
                                    ElseIf close_lan = "2" Then
                                        item = ListView4.Items.Add(k4)
                                        item.SubItems.Add(data_row34("trem50"))
                                    End If
                                ElseIf reselp = "0" Then
                                    If k3 = ComboBox2.Text.Trim Then
                                        If close_lan = "1" Or close_lan = "3" Then
                                            item = ListView4.Items.Add(k3)
                                            item.SubItems.Add(data_row34("trem50"))
                                        ElseIf close_lan = "2" Then
                                            item = ListView4.Items.Add(k4)
                                            item.SubItems.Add(data_row34("trem50"))
                                        End If
                                    End If
                                End If
                            ElseIf r2 = "10" Then
                                ' Because r2 is compared with these literals as numbers, position
                                ' 10 matches only "10" here and never the earlier "1" test, since
                                ' 10 differs from 1. It reads trem51.
                                If reselp = "1" Then
                                    If close_lan = "1" Or close_lan = "3" Then
                                        item = ListView4.Items.Add(k3)
                                        item.SubItems.Add(data_row34("trem51"))
                                    ElseIf close_lan = "2" Then
                                        item = ListView4.Items.Add(k4)
                                        item.SubItems.Add(data_row34("trem51"))
                                    End If
                                ElseIf reselp = "0" Then
                                    If k3 = ComboBox2.Text.Trim Then
                                        If close_lan = "1" Or close_lan = "3" Then
                                            item = ListView4.Items.Add(k3)
                                            item.SubItems.Add(data_row34("trem51"))
                                        ElseIf close_lan = "2" Then
                                            item = ListView4.Items.Add(k4)
                                            item.SubItems.Add(data_row34("trem51"))
                                        End If
                                    End If
                                End If
                            ElseIf r2 = "11" Then
                                If reselp = "1" Then
                                    If close_lan = "1" Or close_lan = "3" Then
                                        item = ListView4.Items.Add(k3)
                                        item.SubItems.Add(data_row34("trem52"))
                                    ElseIf close_lan = "2" Then
                                        item = ListView4.Items.Add(k4)
                                        item.SubItems.Add(data_row34("trem52"))
                                    End If
                                ElseIf reselp = "0" Then
                                    If k3 = ComboBox2.Text.Trim Then
                                        If close_lan = "1" Or close_lan = "3" Then
                                            item = ListView4.Items.Add(k3)
                                            item.SubItems.Add(data_row34("trem52"))
                                        ElseIf close_lan = "2" Then
                                            item = ListView4.Items.Add(k4)
                                            item.SubItems.Add(data_row34("trem52"))
                                        End If
                                    End If
                                End If
                            ElseIf r2 = "12" Then
                                ' Position 12 reads trem53.
                                If reselp = "1" Then
                                    If close_lan = "1" Or close_lan = "3" Then
                                        item = ListView4.Items.Add(k3)
                                        item.SubItems.Add(data_row34("trem53"))
                                    ElseIf close_lan = "2" Then
                                        item = ListView4.Items.Add(k4)
                                        item.SubItems.Add(data_row34("trem53"))
                                    End If
                                ElseIf reselp = "0" Then
                                    If k3 = ComboBox2.Text.Trim Then
                                        If close_lan = "1" Or close_lan = "3" Then
                                            item = ListView4.Items.Add(k3)
                                            item.SubItems.Add(data_row34("trem53"))
                                        ElseIf close_lan = "2" Then
                                            item = ListView4.Items.Add(k4)
                                            item.SubItems.Add(data_row34("trem53"))
                                        End If
                                    End If
                                End If
                            ElseIf r2 = "13" Then
                                ' Position 13 reads trem54.
                                If reselp = "1" Then
                                    If close_lan = "1" Or close_lan = "3" Then
                                        item = ListView4.Items.Add(k3)
                                        item.SubItems.Add(data_row34("trem54"))
                                    ElseIf close_lan = "2" Then
                                        item = ListView4.Items.Add(k4)
                                        item.SubItems.Add(data_row34("trem54"))
                                    End If
                                ElseIf reselp = "0" Then
                                    If k3 = ComboBox2.Text.Trim Then
                                        If close_lan = "1" Or close_lan = "3" Then
                                            item = ListView4.Items.Add(k3)
                                            item.SubItems.Add(data_row34("trem54"))
                                        ElseIf close_lan = "2" Then
                                            item = ListView4.Items.Add(k4)
                                            item.SubItems.Add(data_row34("trem54"))
                                        End If
                                    End If
                                End If
                            ElseIf r2 = "14" Then
                                ' Position 14 reads trem55, the last column of the first block.
                                ' The next position jumps to trem71, so this method never reads
                                ' trem56 to trem70.
                                If reselp = "1" Then
                                    If close_lan = "1" Or close_lan = "3" Then
                                        item = ListView4.Items.Add(k3)
                                        item.SubItems.Add(data_row34("trem55"))
                                    ElseIf close_lan = "2" Then
                                        item = ListView4.Items.Add(k4)
                                        item.SubItems.Add(data_row34("trem55"))
                                    End If
                                ElseIf reselp = "0" Then
                                    If k3 = ComboBox2.Text.Trim Then
                                        If close_lan = "1" Or close_lan = "3" Then
                                            item = ListView4.Items.Add(k3)
                                            item.SubItems.Add(data_row34("trem55"))
                                        ElseIf close_lan = "2" Then
                                            item = ListView4.Items.Add(k4)
                                            item.SubItems.Add(data_row34("trem55"))
                                        End If
                                    End If
                                End If
                            ElseIf r2 = "15" Then
                                ' Position 15 is the first store mapped into the second block and
                                ' reads trem71, that is 71 + 15 - 15.
                                If reselp = "1" Then
                                    If close_lan = "1" Or close_lan = "3" Then
                                        item = ListView4.Items.Add(k3)
                                        item.SubItems.Add(data_row34("trem71"))
                                    ElseIf close_lan = "2" Then
                                        item = ListView4.Items.Add(k4)
                                        item.SubItems.Add(data_row34("trem71"))
                                    End If
                                ElseIf reselp = "0" Then
                                    If k3 = ComboBox2.Text.Trim Then
                                        If close_lan = "1" Or close_lan = "3" Then
                                            item = ListView4.Items.Add(k3)
                                            item.SubItems.Add(data_row34("trem71"))
                                        ElseIf close_lan = "2" Then
                                            item = ListView4.Items.Add(k4)
                                            item.SubItems.Add(data_row34("trem71"))
                                        End If
                                    End If
                                End If
                            ElseIf r2 = "16" Then
                                If reselp = "1" Then
                                    If close_lan = "1" Or close_lan = "3" Then
                                        item = ListView4.Items.Add(k3)
                                        item.SubItems.Add(data_row34("trem72"))
                                    ElseIf close_lan = "2" Then
                                        item = ListView4.Items.Add(k4)
                                        item.SubItems.Add(data_row34("trem72"))
                                    End If
                                ElseIf reselp = "0" Then
                                    If k3 = ComboBox2.Text.Trim Then
                                        If close_lan = "1" Or close_lan = "3" Then
                                            item = ListView4.Items.Add(k3)
                                            item.SubItems.Add(data_row34("trem72"))
                                        ElseIf close_lan = "2" Then
                                            item = ListView4.Items.Add(k4)
                                            item.SubItems.Add(data_row34("trem72"))
                                        End If
                                    End If
                                End If
                            ElseIf r2 = "17" Then
                                If reselp = "1" Then
                                    If close_lan = "1" Or close_lan = "3" Then
                                        item = ListView4.Items.Add(k3)
                                        item.SubItems.Add(data_row34("trem73"))
                                    ElseIf close_lan = "2" Then
                                        item = ListView4.Items.Add(k4)
                                        item.SubItems.Add(data_row34("trem73"))
                                    End If
                                ElseIf reselp = "0" Then
                                    If k3 = ComboBox2.Text.Trim Then
                                        If close_lan = "1" Or close_lan = "3" Then
                                            item = ListView4.Items.Add(k3)
                                            item.SubItems.Add(data_row34("trem73"))
                                        ElseIf close_lan = "2" Then
                                            item = ListView4.Items.Add(k4)
                                            item.SubItems.Add(data_row34("trem73"))
                                        End If
                                    End If
                                End If
                            ElseIf r2 = "18" Then
                                If reselp = "1" Then
                                    If close_lan = "1" Or close_lan = "3" Then
                                        item = ListView4.Items.Add(k3)
                                        item.SubItems.Add(data_row34("trem74"))
                                    ElseIf close_lan = "2" Then
                                        item = ListView4.Items.Add(k4)
                                        item.SubItems.Add(data_row34("trem74"))
                                    End If
                                ElseIf reselp = "0" Then
                                    If k3 = ComboBox2.Text.Trim Then
                                        If close_lan = "1" Or close_lan = "3" Then
                                            item = ListView4.Items.Add(k3)
                                            item.SubItems.Add(data_row34("trem74"))
                                        ElseIf close_lan = "2" Then
                                            item = ListView4.Items.Add(k4)
                                            item.SubItems.Add(data_row34("trem74"))
                                        End If
                                    End If
                                End If
                            ElseIf r2 = "19" Then
                                ' Position 19 reads trem75, that is 71 + 19 - 15.
                                If reselp = "1" Then
                                    If close_lan = "1" Or close_lan = "3" Then
                                        item = ListView4.Items.Add(k3)
                                        item.SubItems.Add(data_row34("trem75"))
                                    ElseIf close_lan = "2" Then
                                        item = ListView4.Items.Add(k4)
                                        item.SubItems.Add(data_row34("trem75"))
                                    End If
                                ElseIf reselp = "0" Then
                                    If k3 = ComboBox2.Text.Trim Then
                                        If close_lan = "1" Or close_lan = "3" Then
                                            item = ListView4.Items.Add(k3)
                                            item.SubItems.Add(data_row34("trem75"))
                                        ElseIf close_lan = "2" Then
                                            item = ListView4.Items.Add(k4)
                                            item.SubItems.Add(data_row34("trem75"))
                                        End If
                                    End If
                                End If
                            ElseIf r2 = "20" Then
                                ' Position 20 reads trem76.
                                If reselp = "1" Then
                                    If close_lan = "1" Or close_lan = "3" Then
                                        item = ListView4.Items.Add(k3)
                                        item.SubItems.Add(data_row34("trem76"))
                                    ElseIf close_lan = "2" Then
                                        item = ListView4.Items.Add(k4)
                                        item.SubItems.Add(data_row34("trem76"))
                                    End If
                                ElseIf reselp = "0" Then
                                    If k3 = ComboBox2.Text.Trim Then
                                        If close_lan = "1" Or close_lan = "3" Then
                                            item = ListView4.Items.Add(k3)
                                            item.SubItems.Add(data_row34("trem76"))
                                        ElseIf close_lan = "2" Then
                                            item = ListView4.Items.Add(k4)
                                            item.SubItems.Add(data_row34("trem76"))
                                        End If
                                    End If
                                End If
                            ElseIf r2 = "21" Then
                                If reselp = "1" Then
                                    If close_lan = "1" Or close_lan = "3" Then
                                        item = ListView4.Items.Add(k3)
                                        item.SubItems.Add(data_row34("trem77"))
                                    ElseIf close_lan = "2" Then
                                        item = ListView4.Items.Add(k4)
                                        item.SubItems.Add(data_row34("trem77"))
                                    End If
                                ElseIf reselp = "0" Then
                                    If k3 = ComboBox2.Text.Trim Then
                                        If close_lan = "1" Or close_lan = "3" Then
                                            item = ListView4.Items.Add(k3)
                                            item.SubItems.Add(data_row34("trem77"))
                                        ElseIf close_lan = "2" Then
                                            item = ListView4.Items.Add(k4)
                                            item.SubItems.Add(data_row34("trem77"))
                                        End If
                                    End If
                                End If
                            ElseIf r2 = "22" Then
                                ' Position 22 reads trem78.
                                If reselp = "1" Then
                                    If close_lan = "1" Or close_lan = "3" Then
                                        item = ListView4.Items.Add(k3)
                                        item.SubItems.Add(data_row34("trem78"))
                                    ElseIf close_lan = "2" Then
                                        item = ListView4.Items.Add(k4)
                                        item.SubItems.Add(data_row34("trem78"))
                                    End If
                                ElseIf reselp = "0" Then
                                    If k3 = ComboBox2.Text.Trim Then
                                        If close_lan = "1" Or close_lan = "3" Then
                                            item = ListView4.Items.Add(k3)
                                            item.SubItems.Add(data_row34("trem78"))
                                        ElseIf close_lan = "2" Then
                                            item = ListView4.Items.Add(k4)
                                            item.SubItems.Add(data_row34("trem78"))
                                        End If
                                    End If
                                End If
                            ElseIf r2 = "23" Then
                                If reselp = "1" Then
                                    If close_lan = "1" Or close_lan = "3" Then
                                        item = ListView4.Items.Add(k3)
                                        item.SubItems.Add(data_row34("trem79"))
                                    ElseIf close_lan = "2" Then
                                        item = ListView4.Items.Add(k4)
                                        item.SubItems.Add(data_row34("trem79"))
                                    End If
                                ElseIf reselp = "0" Then
                                    If k3 = ComboBox2.Text.Trim Then
                                        If close_lan = "1" Or close_lan = "3" Then
                                            item = ListView4.Items.Add(k3)
                                            item.SubItems.Add(data_row34("trem79"))
                                        ElseIf close_lan = "2" Then
                                            item = ListView4.Items.Add(k4)
                                            item.SubItems.Add(data_row34("trem79"))
                                        End If
                                    End If
                                End If
                            ElseIf r2 = "24" Then
                                ' Position 24 reads trem80, that is 71 + 24 - 15.
                                If reselp = "1" Then
                                    If close_lan = "1" Or close_lan = "3" Then
                                        item = ListView4.Items.Add(k3)
                                        item.SubItems.Add(data_row34("trem80"))
                                    ElseIf close_lan = "2" Then
                                        item = ListView4.Items.Add(k4)
                                        item.SubItems.Add(data_row34("trem80"))
                                    End If
                                ElseIf reselp = "0" Then
                                    If k3 = ComboBox2.Text.Trim Then
                                        If close_lan = "1" Or close_lan = "3" Then
                                            item = ListView4.Items.Add(k3)
                                            item.SubItems.Add(data_row34("trem80"))
                                        ElseIf close_lan = "2" Then
                                            item = ListView4.Items.Add(k4)
                                            item.SubItems.Add(data_row34("trem80"))
                                        End If
                                    End If
                                End If
                            ElseIf r2 = "25" Then
                                If reselp = "1" Then
                                    If close_lan = "1" Or close_lan = "3" Then
                                        item = ListView4.Items.Add(k3)
                                        item.SubItems.Add(data_row34("trem81"))
                                    ElseIf close_lan = "2" Then
                                        item = ListView4.Items.Add(k4)
                                        item.SubItems.Add(data_row34("trem81"))
                                    End If
                                ElseIf reselp = "0" Then
                                    If k3 = ComboBox2.Text.Trim Then
                                        If close_lan = "1" Or close_lan = "3" Then
                                            item = ListView4.Items.Add(k3)
                                            item.SubItems.Add(data_row34("trem81"))
                                        ElseIf close_lan = "2" Then
                                            item = ListView4.Items.Add(k4)
                                            item.SubItems.Add(data_row34("trem81"))
                                        End If
                                    End If
                                End If
                            ElseIf r2 = "26" Then
                                If reselp = "1" Then
                                    If close_lan = "1" Or close_lan = "3" Then
                                        item = ListView4.Items.Add(k3)
                                        item.SubItems.Add(data_row34("trem82"))
                                    ElseIf close_lan = "2" Then
                                        item = ListView4.Items.Add(k4)
                                        item.SubItems.Add(data_row34("trem82"))
                                    End If
                                ElseIf reselp = "0" Then
                                    If k3 = ComboBox2.Text.Trim Then
                                        If close_lan = "1" Or close_lan = "3" Then
                                            item = ListView4.Items.Add(k3)
                                            item.SubItems.Add(data_row34("trem82"))
                                        ElseIf close_lan = "2" Then
                                            item = ListView4.Items.Add(k4)
                                            item.SubItems.Add(data_row34("trem82"))
                                        End If
                                    End If
                                End If
                            ElseIf r2 = "27" Then
                                ' Position 27 reads trem83.
                                If reselp = "1" Then
                                    If close_lan = "1" Or close_lan = "3" Then
                                        item = ListView4.Items.Add(k3)
                                        item.SubItems.Add(data_row34("trem83"))
                                    ElseIf close_lan = "2" Then
                                        item = ListView4.Items.Add(k4)
                                        item.SubItems.Add(data_row34("trem83"))
                                    End If
                                ElseIf reselp = "0" Then
                                    If k3 = ComboBox2.Text.Trim Then
                                        If close_lan = "1" Or close_lan = "3" Then
                                            item = ListView4.Items.Add(k3)
                                            item.SubItems.Add(data_row34("trem83"))
                                        ElseIf close_lan = "2" Then
                                            item = ListView4.Items.Add(k4)
                                            item.SubItems.Add(data_row34("trem83"))
                                        End If
                                    End If
                                End If
                            ElseIf r2 = "28" Then
                                If reselp = "1" Then
                                    If close_lan = "1" Or close_lan = "3" Then
                                        item = ListView4.Items.Add(k3)
                                        item.SubItems.Add(data_row34("trem84"))
                                    ElseIf close_lan = "2" Then
                                        item = ListView4.Items.Add(k4)
                                        item.SubItems.Add(data_row34("trem84"))
                                    End If
                                ElseIf reselp = "0" Then
                                    If k3 = ComboBox2.Text.Trim Then
                                        If close_lan = "1" Or close_lan = "3" Then
                                            item = ListView4.Items.Add(k3)
                                            item.SubItems.Add(data_row34("trem84"))
                                        ElseIf close_lan = "2" Then
                                            item = ListView4.Items.Add(k4)
                                            item.SubItems.Add(data_row34("trem84"))
                                        End If
                                    End If
                                End If
                            ElseIf r2 = "29" Then
                                ' Position 29 reads trem85.
                                If reselp = "1" Then
                                    If close_lan = "1" Or close_lan = "3" Then
                                        item = ListView4.Items.Add(k3)
                                        item.SubItems.Add(data_row34("trem85"))
                                    ElseIf close_lan = "2" Then
                                        item = ListView4.Items.Add(k4)
                                        item.SubItems.Add(data_row34("trem85"))
                                    End If
                                ElseIf reselp = "0" Then
                                    If k3 = ComboBox2.Text.Trim Then
                                        If close_lan = "1" Or close_lan = "3" Then
                                            item = ListView4.Items.Add(k3)
                                            item.SubItems.Add(data_row34("trem85"))
                                        ElseIf close_lan = "2" Then
                                            item = ListView4.Items.Add(k4)
                                            item.SubItems.Add(data_row34("trem85"))
                                        End If
                                    End If
                                End If
                            ElseIf r2 = "30" Then
                                If reselp = "1" Then
                                    If close_lan = "1" Or close_lan = "3" Then
                                        item = ListView4.Items.Add(k3)
                                        item.SubItems.Add(data_row34("trem86"))
                                    ElseIf close_lan = "2" Then
                                        item = ListView4.Items.Add(k4)
                                        item.SubItems.Add(data_row34("trem86"))
                                    End If
                                ElseIf reselp = "0" Then
                                    If k3 = ComboBox2.Text.Trim Then
                                        If close_lan = "1" Or close_lan = "3" Then
                                            item = ListView4.Items.Add(k3)
                                            item.SubItems.Add(data_row34("trem86"))
                                        ElseIf close_lan = "2" Then
                                            item = ListView4.Items.Add(k4)
                                            item.SubItems.Add(data_row34("trem86"))
                                        End If
                                    End If
                                End If
                            ElseIf r2 = "31" Then
                                ' Position 31 reads trem87.
                                If reselp = "1" Then
                                    If close_lan = "1" Or close_lan = "3" Then
                                        item = ListView4.Items.Add(k3)
                                        item.SubItems.Add(data_row34("trem87"))
                                    ElseIf close_lan = "2" Then
                                        item = ListView4.Items.Add(k4)
                                        item.SubItems.Add(data_row34("trem87"))
                                    End If
                                ElseIf reselp = "0" Then
                                    If k3 = ComboBox2.Text.Trim Then
                                        If close_lan = "1" Or close_lan = "3" Then
                                            item = ListView4.Items.Add(k3)
                                            item.SubItems.Add(data_row34("trem87"))
                                        ElseIf close_lan = "2" Then
                                            item = ListView4.Items.Add(k4)
                                            item.SubItems.Add(data_row34("trem87"))
                                        End If
                                    End If
                                End If
                            ElseIf r2 = "32" Then
                                If reselp = "1" Then
                                    If close_lan = "1" Or close_lan = "3" Then
                                        item = ListView4.Items.Add(k3)
                                        item.SubItems.Add(data_row34("trem88"))
                                    ElseIf close_lan = "2" Then
                                        item = ListView4.Items.Add(k4)
                                        item.SubItems.Add(data_row34("trem88"))
                                    End If
                                ElseIf reselp = "0" Then
                                    If k3 = ComboBox2.Text.Trim Then
                                        If close_lan = "1" Or close_lan = "3" Then
                                            item = ListView4.Items.Add(k3)
                                            item.SubItems.Add(data_row34("trem88"))
                                        ElseIf close_lan = "2" Then
                                            item = ListView4.Items.Add(k4)
                                            item.SubItems.Add(data_row34("trem88"))
                                        End If
                                    End If
                                End If
                            ElseIf r2 = "33" Then
                                ' Position 33 reads trem89.
                                If reselp = "1" Then
                                    If close_lan = "1" Or close_lan = "3" Then
                                        item = ListView4.Items.Add(k3)
                                        item.SubItems.Add(data_row34("trem89"))
                                    ElseIf close_lan = "2" Then
                                        item = ListView4.Items.Add(k4)
                                        item.SubItems.Add(data_row34("trem89"))
                                    End If
                                ElseIf reselp = "0" Then
                                    If k3 = ComboBox2.Text.Trim Then
                                        If close_lan = "1" Or close_lan = "3" Then
                                            item = ListView4.Items.Add(k3)
                                            item.SubItems.Add(data_row34("trem89"))
                                        ElseIf close_lan = "2" Then
                                            item = ListView4.Items.Add(k4)
                                            item.SubItems.Add(data_row34("trem89"))
                                        End If
                                    End If
                                End If
                            ElseIf r2 = "34" Then
                                ' Position 34, the thirty-fifth store, reads trem90, the last
                                ' column this chain can reach.
                                If reselp = "1" Then
                                    If close_lan = "1" Or close_lan = "3" Then
                                        item = ListView4.Items.Add(k3)
                                        item.SubItems.Add(data_row34("trem90"))
                                    ElseIf close_lan = "2" Then
                                        item = ListView4.Items.Add(k4)
                                        item.SubItems.Add(data_row34("trem90"))
                                    End If
                                ElseIf reselp = "0" Then
                                    ' If the store chosen in ComboBox2 sits at position 35 or
                                    ' later, no branch ever tests it, and ListView4 shows only the
                                    ' total row.
                                    If k3 = ComboBox2.Text.Trim Then
                                        If close_lan = "1" Or close_lan = "3" Then
                                            item = ListView4.Items.Add(k3)
                                            item.SubItems.Add(data_row34("trem90"))
                                        ElseIf close_lan = "2" Then
                                            item = ListView4.Items.Add(k4)
                                            item.SubItems.Add(data_row34("trem90"))
                                        End If
                                    End If
                                End If
                            End If
                        Next
                    End If
                    ' The prices depend on which of the item's three units the invoice line uses.
                    ' Column4 is tested against unite1, unite2 and unite3 in that order, and a
                    ' unit that matches none of them shows no price rows. Each level appears only
                    ' when its bas30x flag is "1", listed from customer down to wholesale.
                    If xs12 = data_row34("unite1") Then
                        ' The customer level is listed first when bas306 is 1. If all six bas30x
                        ' flags are off, ListView1 stays empty for this item, whatever the unit.
                        If bas306 = "1" Then
                            ' Each level maps to one column per unit. Customer (bas306) uses pro6,
                            ' trem17 and trem23. Retail (bas305) uses pro5, trem16 and trem22.
                            ' Export (bas304) uses pro4, trem15 and trem21. Distributor (bas303)
                            ' uses pro3, trem14 and trem20. Half wholesale (bas302) uses pro2,
                            ' trem13 and trem19. Wholesale (bas301) uses pro1, trem12 and trem18.
                            item = ListView1.Items.Add(h2)
                            ' For the first unit, pricing "0" shows pro1 to pro6 as stored prices.
                            ' Pricing "1" treats them as percentage markups on trem35: trem35 = 80
                            ' and pro6 = 25 give 80 + 80 * 25 / 100 = 100. Any other pricing value
                            ' adds the caption with no price beside it.
                            If data_row34("pricing") = "0" Then
                                ' With pricing 0, the cell shows pro6 exactly as stored, with no
                                ' calculation.
                                item.SubItems.Add(data_row34("pro6"))
                            ElseIf data_row34("pricing") = "1" Then
                                item.SubItems.Add(data_row34("trem35") + (data_row34("trem35") * data_row34("pro6")) / 100)
                            End If
                        End If
                        If bas305 = "1" Then
                            ' Retail comes second in the list when bas305 is 1, and its row is
                            ' independent of whether the customer row above was added.
                            item = ListView1.Items.Add(s2)
                            If data_row34("pricing") = "0" Then
                                item.SubItems.Add(data_row34("pro5"))
                            ElseIf data_row34("pricing") = "1" Then
                                ' Worked example for retail with pricing 1: trem35 = 200 and pro5
                                ' = 10 give 200 + 200 * 10 / 100 = 220.
                                item.SubItems.Add(data_row34("trem35") + (data_row34("trem35") * data_row34("pro5")) / 100)
                            End If
                        End If
                        If bas304 = "1" Then
                            item = ListView1.Items.Add(e2)
                            If data_row34("pricing") = "0" Then
                                item.SubItems.Add(data_row34("pro4"))
                            ElseIf data_row34("pricing") = "1" Then
                                ' A markup of zero gives trem35 itself: trem35 = 50 and pro4 = 0
                                ' give 50 + 0 = 50.
                                item.SubItems.Add(data_row34("trem35") + (data_row34("trem35") * data_row34("pro4")) / 100)
                            End If
                        End If
                        If bas303 = "1" Then
                            item = ListView1.Items.Add(b2)
                            If data_row34("pricing") = "0" Then
                                item.SubItems.Add(data_row34("pro3"))
                            ElseIf data_row34("pricing") = "1" Then
                                ' A negative value puts the price below trem35: trem35 = 100 and
                                ' pro3 = -5 give 100 - 5 = 95.
                                item.SubItems.Add(data_row34("trem35") + (data_row34("trem35") * data_row34("pro3")) / 100)
                            End If
                        End If
                        If bas302 = "1" Then
                            item = ListView1.Items.Add(c2)
                            If data_row34("pricing") = "0" Then
                                item.SubItems.Add(data_row34("pro2"))
                            ElseIf data_row34("pricing") = "1" Then
                                ' Half wholesale follows the same rule with pro2: trem35 = 40 and
                                ' pro2 = 15 give 40 + 6 = 46.
                                item.SubItems.Add(data_row34("trem35") + (data_row34("trem35") * data_row34("pro2")) / 100)
                            End If
                        End If
                        ' When its flag is on, wholesale is always the last price row. The list
                        ' keeps a fixed order: customer, retail, export, distributor, half
                        ' wholesale, wholesale.
                        If bas301 = "1" Then
                            item = ListView1.Items.Add(j2)
                            If data_row34("pricing") = "0" Then
                                item.SubItems.Add(data_row34("pro1"))
                            ElseIf data_row34("pricing") = "1" Then
                                item.SubItems.Add(data_row34("trem35") + (data_row34("trem35") * data_row34("pro1")) / 100)
                            End If
                        End If
                    ElseIf xs12 = data_row34("unite2") Then
                        ' The second and third units always show their stored prices as they are;
                        ' the pricing flag applies only to the first unit.
                        If bas306 = "1" Then
                            ' Example: for a line in the second unit with only bas305 and bas301
                            ' on, ListView1 shows two rows, retail with trem16 and wholesale with
                            ' trem12.
                            item = ListView1.Items.Add(h2)
                            item.SubItems.Add(data_row34("trem17"))
                        End If
                        If bas305 = "1" Then
                            item = ListView1.Items.Add(s2)
                            item.SubItems.Add(data_row34("trem16"))
                        End If
                        If bas304 = "1" Then
                            item = ListView1.Items.Add(e2)
                            item.SubItems.Add(data_row34("trem15"))
                        End If
                        If bas303 = "1" Then
                            item = ListView1.Items.Add(b2)
                            item.SubItems.Add(data_row34("trem14"))
                        End If
                        If bas302 = "1" Then
                            item = ListView1.Items.Add(c2)
                            item.SubItems.Add(data_row34("trem13"))
                        End If
                        If bas301 = "1" Then
                            item = ListView1.Items.Add(j2)
                            item.SubItems.Add(data_row34("trem12"))
                        End If
                    ElseIf xs12 = data_row34("unite3") Then
                        ' This branch is reached only when Column4 matches neither unite1 nor
                        ' unite2. So if two of the item's unit names are equal, the prices of the
                        ' earlier unit are shown.
                        If bas306 = "1" Then
                            item = ListView1.Items.Add(h2)
                            item.SubItems.Add(data_row34("trem23"))
                        End If
                        ' Third-unit example: with bas306 and bas302 on, the rows are customer
                        ' with trem23 and half wholesale with trem19.
                        If bas305 = "1" Then
                            item = ListView1.Items.Add(s2)
                            item.SubItems.Add(data_row34("trem22"))
                        End If
                        If bas304 = "1" Then
                            item = ListView1.Items.Add(e2)
                            item.SubItems.Add(data_row34("trem21"))
                        End If
                        If bas303 = "1" Then
                            item = ListView1.Items.Add(b2)
                            item.SubItems.Add(data_row34("trem20"))
                        End If
                        If bas302 = "1" Then
                            item = ListView1.Items.Add(c2)
                            item.SubItems.Add(data_row34("trem19"))
                        End If
                        If bas301 = "1" Then
                            item = ListView1.Items.Add(j2)
                            item.SubItems.Add(data_row34("trem18"))
                        End If
                    End If
                    ' The photo query runs only when an item was found, and the search text
                    ' reaches it through the @txt parameter.
                    strSQL35 = "select * from lib_ph where txt = @txt "
                    data_adapter35 = New SqlClient.SqlDataAdapter(strSQL35, CSUD)
                    ' The photo is looked up by the matched row's mnumber, not by the code from
                    ' the grid, so an item found through trem10 or trem11 still gets its photo.
                    ' Joining with "" passes the value to the parameter as a string.
                    data_adapter35.SelectCommand.Parameters.Add(New SqlClient.SqlParameter("@txt", "" & data_row34("mnumber")))
                    data_set35 = New DataSet()
                    data_adapter35.Fill(data_set35)
                    ' c is a form-level field reused here for the photo row count. For example,
                    ' two matching rows give c = 1, and the default picture is used.
                    c = data_set35.Tables(0).Rows.Count - 1
                    ' c is the row count minus one, so the photo shows only when exactly one row
                    ' matches. No row, or more than one, falls back to the default picture.
                    If c = "0" Then
                        ' The photo cell is cast straight to a byte array. A DBNull photo cannot
                        ' be cast, and bytes that are not an image make FromStream fail. Either
                        ' way the outer Catch runs, the previous picture stays on screen and both
                        ' guards are reset.
                        Dim rs130() As Byte = CType(data_set35.Tables(0).Rows((c))("photo"), Byte())
                        ' Image.FromStream needs its stream to stay open for as long as the image
                        ' is in use, so this stream must not be closed or wrapped in Using.
                        Dim rs131 As New MemoryStream(rs130)
                        ' The old image is captured before the swap and disposed only after the
                        ' new one is in place, so the picture box never holds an image that has
                        ' already been disposed.
                        Dim oldImg As Image = PictureBox2.Image
                        PictureBox2.Image = Image.FromStream(rs131)
                        If oldImg IsNot Nothing Then oldImg.Dispose()
                    Else
                        Try
                            ' The default picture is wph.jpg under pp1. A missing or unreadable
                            ' file is ignored, and the picture box keeps its previous image.
                            ' Image.FromFile keeps the file locked while the image is in use.
                            Dim rs11 As String = pp1 & "wph.jpg"
                            Dim oldImg As Image = PictureBox2.Image
                            ' If FromFile throws, the assignment and the Dispose below are both
                            ' skipped, so the old image stays shown and is not released.
                            PictureBox2.Image = Image.FromFile(rs11)
                            ' Disposing the previous image also releases the file lock it held,
                            ' for example on a wph.jpg loaded by an earlier call.
                            If oldImg IsNot Nothing Then oldImg.Dispose()
                        Catch ex As Exception
                        End Try
                    End If
                End If
            Else
                ' An empty item code ends up here. ListView4 gets the total row and ListView1 a
                ' row for each enabled price level, all with empty values, and the default picture
                ' is loaded.
                item = ListView4.Items.Add(g2)
                ' An empty string is put in the total cell, not a number, so the row shows its
                ' caption beside a blank value.
                item.SubItems.Add("")
                ' The same six flags pick the price rows as in the loaded case, in the same order,
                ' so ListView1 has the same rows whether or not an item is shown.
                If bas306 = "1" Then
                    item = ListView1.Items.Add(h2)
                    item.SubItems.Add("")
                End If
                If bas305 = "1" Then
                    item = ListView1.Items.Add(s2)
                    item.SubItems.Add("")
                End If
                If bas304 = "1" Then
                    item = ListView1.Items.Add(e2)
                    item.SubItems.Add("")
                End If
                If bas303 = "1" Then
                    item = ListView1.Items.Add(b2)
                    item.SubItems.Add("")
                End If
                If bas302 = "1" Then
                    item = ListView1.Items.Add(c2)
                    item.SubItems.Add("")
                End If
                If bas301 = "1" Then
                    item = ListView1.Items.Add(j2)
                    item.SubItems.Add("")
                End If
                ' The default picture is loaded as in the branch for a found item without exactly
                ' one photo row, and a failure is again ignored.
                Try
                    Dim rs11 As String = pp1 & "wph.jpg"
                    Dim oldImg As Image = PictureBox2.Image
                    PictureBox2.Image = Image.FromFile(rs11)
                    If oldImg IsNot Nothing Then oldImg.Dispose()
                Catch ex As Exception
                End Try
            End If
        Catch ex As Exception
            ' Setting tgbn back to -1 lets the next call for any row, including the same one, pass
            ' the row guard.
            tgbn = -1
            ' Clearing lode_infoo2 sends the next call through the first branch of the code guard.
            ' That branch overwrites lode_infoo_unit as well, so the unit field needs no reset
            ' here.
            lode_infoo2 = ""
        End Try
    End Sub
End Class
