' Shows one product picked in DataGridView1: its total and per-store stock go to ListView4, its
' price levels for the picked unit go to ListView1, and its photo goes to PictureBox2. Infooo is
' the entry point. It reads the code and unit cells of the picked row and stops early when the
' same row, or the same product with the same unit, was already shown. Otherwise it queries
' treetable1, stores1 and lib_ph through the CSUD connection string. Labels, the stores listed and
' the price levels that appear are steered by close_lan, reselp, ComboBox2 and bas301 to bas306,
' none of which are set here. Every change to PictureBox2's image goes through
' SetPictureBox2Image, which disposes the image it replaces.
Imports System.Data.SqlClient
Imports System.IO
Imports System.Drawing.Drawing2D
Imports DevComponents.DotNetBar2
Imports ZXing
Imports DesktopSerialIO
Imports System.Data.OleDb
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared


Partial Public Class Form103
    Inherits System.Windows.Forms.Form

    ' Unit from Column4 of the row last shown by Infooo.
    Private lode_infoo_unit As String

    ''' <summary>
    ''' Swaps the image shown in PictureBox2 and disposes the one it replaces, so repeated product
    ''' picks do not keep earlier bitmaps alive. Passing Nothing clears the box and still disposes
    ''' the old image.
    ''' </summary>
    Private Sub SetPictureBox2Image(ByVal img As System.Drawing.Image)
        ' The old image is captured before the swap so it is disposed only after PictureBox2 stops
        ' pointing at it. Disposing it first would leave the box holding a disposed image until
        ' the assignment runs.
        Dim oldImg As System.Drawing.Image = PictureBox2.Image
        PictureBox2.Image = img
        ' The identity check keeps the method from disposing the image it has just shown when the
        ' same instance is passed again. When the box was empty before, oldImg is Nothing and
        ' nothing is disposed.
        If oldImg IsNot Nothing AndAlso oldImg IsNot img Then oldImg.Dispose()
    End Sub

    ''' <summary>
    ''' Shows the product in row t1 of DataGridView1. ListView4 gets the total and per-store stock.
    ''' ListView1 gets the price levels for the unit named in the row. PictureBox2 gets the product
    ''' photo. Form-level state decides what happens: tgbn and lode_infoo1/lode_infoo2 skip repeat
    ''' calls, close_lan picks the label language, reselp picks all stores or one, and bas301 to
    ''' bas306 switch each price level on or off.
    ''' </summary>
    Public Sub Infooo(ByVal t1 As Integer)

        ' Any failure, such as a bad row index, a database error, a missing column or a NULL that
        ' cannot be cast, ends the method with its message shown. Whatever was already added to the
        ' lists stays there.
        Try

            ' A tgbn of -1 means no row has been shown yet, so the first call always records t1
            ' and goes on.
            If tgbn = -1 Then

                tgbn = t1
            Else


                ' A repeat on the same row is skipped only when the row index is above 0. A repeat
                ' on row 0 passes this check and is caught by the lode_infoo2 check below.
                If tgbn = t1 And tgbn > 0 Then

                    ' Leaving here also skips the product check, and nothing is cleared. One way
                    ' to force a full redraw of the row already shown is to set tgbn to -1 and
                    ' lode_infoo2 to an empty string before the call. Either check alone can still
                    ' end the method early.
                    Exit Sub
                Else

                    ' tgbn is updated before the product check. It therefore holds t1 even when
                    ' the product check then exits.
                    tgbn = t1

                End If

            End If

            ' ii walks the store rows and also selects the stock column, so its value is a
            ' position in the sorted store list and not a store number.
            Dim ii As Integer
            ' A cell whose Value is Nothing gives a Nothing string here. VB compares a Nothing
            ' string as equal to an empty string, so such a cell behaves like an empty one in
            ' every check below.
            Dim a1, y1 As String

            ' sname is the name shown for close_lan "1" or "3" and is the only name compared with
            ' ComboBox2. sname1 is shown only for close_lan "2".
            Dim sname, sname1 As String

            ' There is one label for each kind of row: t41142 for the total quantity, and t41143
            ' to t41147 plus t11146 for customer, retail, export, distributor, half wholesale and
            ' wholesale, in that order.
            Dim t41142, t41143, t41144, t41145, t41146, t41147, t11146 As String


            ' a1 is the value searched for in treetable1. y1 is compared with unite1 to unite3
            ' further down.
            a1 = DataGridView1.Rows(t1).Cells("Column1").Value
            ' A DBNull in Column1 or Column4 cannot be converted to a String. The conversion
            ' throws, and the outer Catch shows the message before either list is cleared. By then
            ' tgbn already holds t1.
            y1 = DataGridView1.Rows(t1).Cells("Column4").Value

            ' An empty lode_infoo2 means no product is being shown. A row whose Column1 is empty
            ' keeps it empty, so the next non-empty pick always refreshes.
            If lode_infoo2 = "" Then
                ' On the first product both markers get the same code and the unit is stored. A
                ' later pick of that code with that unit is then treated as a repeat.
                lode_infoo1 = a1
                lode_infoo2 = a1
                lode_infoo_unit = y1

            Else

                ' lode_infoo1 holds the code just picked and lode_infoo2 the code last shown.
                ' lode_infoo1 is read only in the comparison below.
                lode_infoo1 = a1

                ' The value from Column1 and the unit in Column4 are compared. Picking another
                ' row of the same product with the same unit leaves both lists and the photo
                ' as they were.
                If lode_infoo1 = lode_infoo2 AndAlso y1 = lode_infoo_unit Then
                    ' The earlier tgbn update stays in place, so the new row index is remembered
                    ' even though nothing is redrawn.
                    Exit Sub
                Else

                    ' The new code and unit are stored before any query runs. If a later step
                    ' throws, this product and unit still count as shown. Picking them again in
                    ' another row then ends at the check above without a new lookup.
                    lode_infoo2 = a1
                    lode_infoo_unit = y1
                End If

            End If

            ' The lists are cleared only after both repeat checks pass. A skipped call therefore
            ' leaves the previous product on screen.
            ListView1.Items.Clear()
            ' ListView4 is cleared even when the picked row has no code, so the blank branch at
            ' the end also starts from an empty list.
            ListView4.Items.Clear()

            ' Labels are set only for close_lan "1", "2" or "3". For any other value they
            ' stay Nothing.
            If close_lan = "1" Or close_lan = "3" Then

                ' close_lan "1" and "3" share this label set. Further down, the same two values
                ' also choose sname over sname1 for the store rows.
                t41142 = "مجموع الكمية"

                t41143 = "المستهلك"
                t41144 = "مفرق"
                t41145 = "تصدير"
                t41146 = "موزع"
                t41147 = "1/2جملة"
                t11146 = "جملة"
            ElseIf close_lan = "2" Then

                ' The English labels follow the same order as the other set, so each variable
                ' keeps its meaning whichever language is chosen.
                t41142 = "Total qua."

                t41143 = "Customer"
                t41144 = "Retail"
                t41145 = "Export"
                t41146 = "Distributor"
                t41147 = "Half wholesale"
                t11146 = "Wholesale"

            End If


            ' In VB a string compared with Nothing is compared as an empty string, so both halves
            ' test the same thing. An a1 that is Nothing or "" takes the blank branch at the end.
            If a1 <> Nothing Or a1 <> "" Then

                ' a1 can match the product on any of three columns: mnumber, trem10 or trem11.
                strSQL34 = "select * from treetable1 where mnumber = @mnumber or trem10 = @mnumber or trem11 = @mnumber"
                ' The adapter opens and closes the connection built from CSUD by itself during
                ' Fill, so this lookup leaves no connection open.
                data_adapter34 = New SqlClient.SqlDataAdapter(strSQL34, CSUD)
                ' One parameter serves all three comparisons in the query. AddWithValue takes its
                ' SQL type from a1, which is a String here.
                data_adapter34.SelectCommand.Parameters.AddWithValue("@mnumber", a1)
                data_set34 = New DataSet
                ' Fill adds the result table even when no row matches, so Tables(0) exists and the
                ' count below can be 0.
                data_adapter34.Fill(data_set34)

                ' kk34 is the index of the last returned row, or -1 when nothing matched.
                kk34 = data_set34.Tables(0).Rows.Count - 1


                ' When no product matches, both lists stay empty and PictureBox2 keeps its
                ' previous image.
                If kk34 >= 0 Then

                    ' With several matches, the last row is used. The query has no ORDER BY, so
                    ' which row comes last follows the order in which SQL Server returns them.
                    data_row34 = data_set34.Tables(0).Rows(kk34)

                    ' The first ListView4 row is the total quantity from trem34. Val turns text
                    ' that does not start with a number into 0.
                    item = ListView4.Items.Add(t41142)

                    ' The total goes through Val, unlike the store counts below, so a stored text
                    ' such as "12abc" shows as 12.
                    item.SubItems.Add(Val(data_row34("trem34")))
                    ' SubItems(0) is the label cell that Items.Add created. Coloring it sets the
                    ' total row apart from the store rows that follow.
                    item.SubItems(0).BackColor = Color.Lavender
                    item.SubItems(0).ForeColor = Color.Blue


                    ' The store list is read again on every refresh, so newly added stores show up
                    ' at once.
                    strSQL25 = "select * from stores1 order by snumber asc"
                    ' Ascending snumber order is what ties each store to a stock column. Changing
                    ' the ORDER BY or removing a store moves every later store onto another
                    ' column. For example, deleting the first store makes the old second store
                    ' read trem41.
                    data_adapter25 = New SqlClient.SqlDataAdapter(strSQL25, CSUD)
                    data_set25 = New DataSet
                    data_adapter25.Fill(data_set25)

                    ' kk25 is -1 when stores1 is empty, and then no store rows are added.
                    kk25 = data_set25.Tables(0).Rows.Count - 1

                    If kk25 >= 0 Then

                        ' A store's stock column is chosen by its position in the list sorted by
                        ' snumber, not by the snumber value. Positions 0 to 14 read trem41 to
                        ' trem55 and positions 15 to 34 read trem71 to trem90. For example, the
                        ' third store (ii = 2) shows trem43 and the seventeenth (ii = 16) shows
                        ' trem72. Stores past the 35th have no branch and never appear.
                        For ii = 0 To kk25
                            data_row25 = data_set25.Tables(0).Rows(ii)


                            ' A NULL sname or sname1 cannot be put into a String and throws here.
                            ' The outer Catch then ends the method with ListView4 only partly
                            ' filled.
                            sname = data_row25("sname")
                            sname1 = data_row25("sname1")

                            ' Every position branch below follows the same pattern. Only the stock
                            ' column read from data_row34 changes.
                            If ii = 0 Then '1

                                ' When reselp is "1", every store gets a row. When it is "0", only
                                ' the store named in ComboBox2 does. Any other value adds no store
                                ' rows at all.
                                If reselp = "1" Then
                                    ' With a close_lan other than "1", "2" or "3", neither inner
                                    ' branch runs. Even with reselp "1", ListView4 then holds only
                                    ' the total row.
                                    If close_lan = "1" Or close_lan = "3" Then
                                        item = ListView4.Items.Add(sname)
                                        ' Unlike the total, the stock cell is passed on without
                                        ' Val. A NULL here fails the conversion to sub-item text,
                                        ' and the outer Catch ends the method with this store's
                                        ' name row already added.
                                        item.SubItems.Add(data_row34("trem41"))
                                    ElseIf close_lan = "2" Then
                                        item = ListView4.Items.Add(sname1)
                                        item.SubItems.Add(data_row34("trem41"))
                                    End If

                                ElseIf reselp = "0" Then

                                    ' Matching always uses sname, even when the English sname1 is
                                    ' the text shown. The combo text is trimmed before comparing,
                                    ' but sname is not.
                                    If sname = ComboBox2.Text.Trim Then
                                        If close_lan = "1" Or close_lan = "3" Then
                                            item = ListView4.Items.Add(sname)
                                            item.SubItems.Add(data_row34("trem41"))
                                        ElseIf close_lan = "2" Then
                                            ' When several stores carry the same sname, each of
                                            ' them matches and gets its own row, and each row
                                            ' reads its own position's stock column.
                                            item = ListView4.Items.Add(sname1)
                                            item.SubItems.Add(data_row34("trem41"))
                                        End If
                                    End If

                                End If

                            ElseIf ii = 1 Then ' 2

                                ' For positions 0 to 14 the column number is 41 plus the position.
                                ' This second store, ii = 1, therefore reads trem42.
                                If reselp = "1" Then
                                    If close_lan = "1" Or close_lan = "3" Then
                                        item = ListView4.Items.Add(sname)
                                        item.SubItems.Add(data_row34("trem42"))
                                    ElseIf close_lan = "2" Then
                                        item = ListView4.Items.Add(sname1)
                                        item.SubItems.Add(data_row34("trem42"))
                                    End If
                                ElseIf reselp = "0" Then

                                    ' In reselp "0" mode every position still runs its own
                                    ' comparison. A ComboBox2 text that matches no sname leaves
                                    ' ListView4 with only the total row.
                                    If sname = ComboBox2.Text.Trim Then
                                        If close_lan = "1" Or close_lan = "3" Then
                                            item = ListView4.Items.Add(sname)
                                            item.SubItems.Add(data_row34("trem42"))
                                        ElseIf close_lan = "2" Then
                                            item = ListView4.Items.Add(sname1)
                                            item.SubItems.Add(data_row34("trem42"))
                                        End If
                                    End If

                                End If

                            ElseIf ii = 2 Then '3

                                If reselp = "1" Then
                                    If close_lan = "1" Or close_lan = "3" Then
                                        item = ListView4.Items.Add(sname)
                                        item.SubItems.Add(data_row34("trem43"))
                                    ElseIf close_lan = "2" Then
                                        item = ListView4.Items.Add(sname1)
                                        item.SubItems.Add(data_row34("trem43"))
                                    End If
                                ElseIf reselp = "0" Then

                                    If sname = ComboBox2.Text.Trim Then
                                        If close_lan = "1" Or close_lan = "3" Then
                                            item = ListView4.Items.Add(sname)
                                            item.SubItems.Add(data_row34("trem43"))
                                        ElseIf close_lan = "2" Then
                                            item = ListView4.Items.Add(sname1)
                                            item.SubItems.Add(data_row34("trem43"))
                                        End If
                                    End If

                                End If

                            ElseIf ii = 3 Then '4

                                ' For the fourth store, 41 + 3 = 44, so trem44 is its stock
                                ' column.
                                If reselp = "1" Then
                                    If close_lan = "1" Or close_lan = "3" Then
                                        item = ListView4.Items.Add(sname)
                                        item.SubItems.Add(data_row34("trem44"))
                                    ElseIf close_lan = "2" Then
                                        item = ListView4.Items.Add(sname1)
                                        item.SubItems.Add(data_row34("trem44"))
                                    End If
                                ElseIf reselp = "0" Then

                                    If sname = ComboBox2.Text.Trim Then
                                        If close_lan = "1" Or close_lan = "3" Then
                                            item = ListView4.Items.Add(sname)
                                            item.SubItems.Add(data_row34("trem44"))
                                        ElseIf close_lan = "2" Then
                                            item = ListView4.Items.Add(sname1)
                                            item.SubItems.Add(data_row34("trem44"))
                                        End If
                                    End If

                                End If

                            ElseIf ii = 4 Then '5

                                ' With reselp "1" and a known close_lan, each store's ListView4
                                ' index is one above ii because the total row comes first. This
                                ' fifth store, ii = 4, lands at index 5 and reads trem45.
                                If reselp = "1" Then
                                    If close_lan = "1" Or close_lan = "3" Then
                                        item = ListView4.Items.Add(sname)
                                        item.SubItems.Add(data_row34("trem45"))
                                    ElseIf close_lan = "2" Then
                                        item = ListView4.Items.Add(sname1)
                                        item.SubItems.Add(data_row34("trem45"))
                                    End If
                                ElseIf reselp = "0" Then

                                    If sname = ComboBox2.Text.Trim Then
                                        If close_lan = "1" Or close_lan = "3" Then
                                            item = ListView4.Items.Add(sname)
                                            item.SubItems.Add(data_row34("trem45"))
                                        ElseIf close_lan = "2" Then
                                            item = ListView4.Items.Add(sname1)
                                            item.SubItems.Add(data_row34("trem45"))
                                        End If
                                    End If

                                End If

                            ElseIf ii = 5 Then '6

                                ' With reselp "0", a matching store is listed right after the
                                ' total row at index 1 whatever its position. If it were this
                                ' sixth store, its count would come from trem46.
                                If reselp = "1" Then
                                    If close_lan = "1" Or close_lan = "3" Then
                                        item = ListView4.Items.Add(sname)
                                        item.SubItems.Add(data_row34("trem46"))
                                    ElseIf close_lan = "2" Then
                                        item = ListView4.Items.Add(sname1)
                                        item.SubItems.Add(data_row34("trem46"))
                                    End If
                                ElseIf reselp = "0" Then

                                    If sname = ComboBox2.Text.Trim Then
                                        If close_lan = "1" Or close_lan = "3" Then
                                            item = ListView4.Items.Add(sname)
                                            item.SubItems.Add(data_row34("trem46"))
                                        ElseIf close_lan = "2" Then
                                            item = ListView4.Items.Add(sname1)
                                            item.SubItems.Add(data_row34("trem46"))
                                        End If
                                    End If

                                End If

                            ElseIf ii = 6 Then '7

                                ' For the seventh store, 41 + 6 = 47, giving trem47.
                                If reselp = "1" Then
                                    If close_lan = "1" Or close_lan = "3" Then
                                        item = ListView4.Items.Add(sname)
                                        item.SubItems.Add(data_row34("trem47"))
                                    ElseIf close_lan = "2" Then
                                        item = ListView4.Items.Add(sname1)
                                        item.SubItems.Add(data_row34("trem47"))
                                    End If
                                ElseIf reselp = "0" Then

                                    If sname = ComboBox2.Text.Trim Then
                                        If close_lan = "1" Or close_lan = "3" Then
                                            item = ListView4.Items.Add(sname)
                                            item.SubItems.Add(data_row34("trem47"))
                                        ElseIf close_lan = "2" Then
                                            item = ListView4.Items.Add(sname1)
                                            item.SubItems.Add(data_row34("trem47"))
                                        End If
                                    End If

                                End If

                            ElseIf ii = 7 Then '8

                                If reselp = "1" Then
                                    If close_lan = "1" Or close_lan = "3" Then
                                        item = ListView4.Items.Add(sname)
                                        item.SubItems.Add(data_row34("trem48"))
                                    ElseIf close_lan = "2" Then
                                        item = ListView4.Items.Add(sname1)
                                        item.SubItems.Add(data_row34("trem48"))
                                    End If
                                ElseIf reselp = "0" Then

                                    If sname = ComboBox2.Text.Trim Then
                                        If close_lan = "1" Or close_lan = "3" Then
                                            item = ListView4.Items.Add(sname)
                                            item.SubItems.Add(data_row34("trem48"))
                                        ElseIf close_lan = "2" Then
                                            item = ListView4.Items.Add(sname1)
                                            item.SubItems.Add(data_row34("trem48"))
                                        End If
                                    End If

                                End If

                            ElseIf ii = 8 Then '9

                                ' For the ninth store, 41 + 8 = 49, giving trem49.
                                If reselp = "1" Then
                                    If close_lan = "1" Or close_lan = "3" Then
                                        item = ListView4.Items.Add(sname)
                                        item.SubItems.Add(data_row34("trem49"))
                                    ElseIf close_lan = "2" Then
                                        item = ListView4.Items.Add(sname1)
                                        item.SubItems.Add(data_row34("trem49"))
                                    End If
                                ElseIf reselp = "0" Then

                                    If sname = ComboBox2.Text.Trim Then
                                        If close_lan = "1" Or close_lan = "3" Then
                                            item = ListView4.Items.Add(sname)
                                            item.SubItems.Add(data_row34("trem49"))
                                        ElseIf close_lan = "2" Then
                                            item = ListView4.Items.Add(sname1)
                                            item.SubItems.Add(data_row34("trem49"))
                                        End If
                                    End If

                                End If

                            ElseIf ii = 9 Then '10

                                ' For the tenth store, 41 + 9 = 50, giving trem50.
                                If reselp = "1" Then
                                    If close_lan = "1" Or close_lan = "3" Then
                                        item = ListView4.Items.Add(sname)
                                        item.SubItems.Add(data_row34("trem50"))
                                    ElseIf close_lan = "2" Then
                                        item = ListView4.Items.Add(sname1)
                                        item.SubItems.Add(data_row34("trem50"))
                                    End If
                                ElseIf reselp = "0" Then

                                    If sname = ComboBox2.Text.Trim Then
                                        If close_lan = "1" Or close_lan = "3" Then
                                            item = ListView4.Items.Add(sname)
                                            item.SubItems.Add(data_row34("trem50"))
                                        ElseIf close_lan = "2" Then
                                            item = ListView4.Items.Add(sname1)
                                            item.SubItems.Add(data_row34("trem50"))
                                        End If
                                    End If

                                End If

                            ElseIf ii = 10 Then '11

                                If reselp = "1" Then
                                    If close_lan = "1" Or close_lan = "3" Then
                                        item = ListView4.Items.Add(sname)
                                        item.SubItems.Add(data_row34("trem51"))
                                    ElseIf close_lan = "2" Then
                                        item = ListView4.Items.Add(sname1)
                                        item.SubItems.Add(data_row34("trem51"))
                                    End If
                                ElseIf reselp = "0" Then

                                    If sname = ComboBox2.Text.Trim Then
                                        If close_lan = "1" Or close_lan = "3" Then
                                            item = ListView4.Items.Add(sname)
                                            item.SubItems.Add(data_row34("trem51"))
                                        ElseIf close_lan = "2" Then
                                            item = ListView4.Items.Add(sname1)
                                            item.SubItems.Add(data_row34("trem51"))
                                        End If
                                    End If

                                End If

                            ElseIf ii = 11 Then '12

                                ' For the twelfth store, 41 + 11 = 52, giving trem52.
                                If reselp = "1" Then
                                    If close_lan = "1" Or close_lan = "3" Then
                                        item = ListView4.Items.Add(sname)
                                        item.SubItems.Add(data_row34("trem52"))
                                    ElseIf close_lan = "2" Then
                                        item = ListView4.Items.Add(sname1)
                                        item.SubItems.Add(data_row34("trem52"))
                                    End If
                                ElseIf reselp = "0" Then

                                    If sname = ComboBox2.Text.Trim Then
                                        If close_lan = "1" Or close_lan = "3" Then
                                            item = ListView4.Items.Add(sname)
                                            item.SubItems.Add(data_row34("trem52"))
                                        ElseIf close_lan = "2" Then
                                            item = ListView4.Items.Add(sname1)
                                            item.SubItems.Add(data_row34("trem52"))
                                        End If
                                    End If

                                End If

                            ElseIf ii = 12 Then '13

                                If reselp = "1" Then
                                    If close_lan = "1" Or close_lan = "3" Then
                                        item = ListView4.Items.Add(sname)
                                        item.SubItems.Add(data_row34("trem53"))
                                    ElseIf close_lan = "2" Then
                                        item = ListView4.Items.Add(sname1)
                                        item.SubItems.Add(data_row34("trem53"))
                                    End If
                                ElseIf reselp = "0" Then

                                    If sname = ComboBox2.Text.Trim Then
                                        If close_lan = "1" Or close_lan = "3" Then
                                            item = ListView4.Items.Add(sname)
                                            item.SubItems.Add(data_row34("trem53"))
                                        ElseIf close_lan = "2" Then
                                            item = ListView4.Items.Add(sname1)
                                            item.SubItems.Add(data_row34("trem53"))
                                        End If
                                    End If

                                End If

                            ElseIf ii = 13 Then '14

                                If reselp = "1" Then
                                    If close_lan = "1" Or close_lan = "3" Then
                                        item = ListView4.Items.Add(sname)
                                        item.SubItems.Add(data_row34("trem54"))
                                    ElseIf close_lan = "2" Then
                                        item = ListView4.Items.Add(sname1)
                                        item.SubItems.Add(data_row34("trem54"))
                                    End If
                                ElseIf reselp = "0" Then

                                    If sname = ComboBox2.Text.Trim Then
                                        If close_lan = "1" Or close_lan = "3" Then
                                            item = ListView4.Items.Add(sname)
                                            item.SubItems.Add(data_row34("trem54"))
                                        ElseIf close_lan = "2" Then
                                            item = ListView4.Items.Add(sname1)
                                            item.SubItems.Add(data_row34("trem54"))
                                        End If
                                    End If

                                End If

                            ElseIf ii = 14 Then '15

                                ' This is the last position of the first block: 41 + 14 = 55. A
                                ' store that moves from here to position 15 changes its column
                                ' from trem55 to trem71.
                                If reselp = "1" Then
                                    If close_lan = "1" Or close_lan = "3" Then
                                        item = ListView4.Items.Add(sname)
                                        item.SubItems.Add(data_row34("trem55"))
                                    ElseIf close_lan = "2" Then
                                        item = ListView4.Items.Add(sname1)
                                        item.SubItems.Add(data_row34("trem55"))
                                    End If
                                ElseIf reselp = "0" Then

                                    If sname = ComboBox2.Text.Trim Then
                                        If close_lan = "1" Or close_lan = "3" Then
                                            item = ListView4.Items.Add(sname)
                                            item.SubItems.Add(data_row34("trem55"))
                                        ElseIf close_lan = "2" Then
                                            item = ListView4.Items.Add(sname1)
                                            item.SubItems.Add(data_row34("trem55"))
                                        End If
                                    End If

                                End If

                            ElseIf ii = 15 Then '16

                                ' At this position the columns jump from trem55 to trem71. The
                                ' 16th store reads trem71, not trem56.
                                If reselp = "1" Then
                                    If close_lan = "1" Or close_lan = "3" Then
                                        item = ListView4.Items.Add(sname)
                                        item.SubItems.Add(data_row34("trem71"))
                                    ElseIf close_lan = "2" Then
                                        item = ListView4.Items.Add(sname1)
                                        item.SubItems.Add(data_row34("trem71"))
                                    End If
                                ElseIf reselp = "0" Then

                                    If sname = ComboBox2.Text.Trim Then
                                        If close_lan = "1" Or close_lan = "3" Then
                                            item = ListView4.Items.Add(sname)
                                            item.SubItems.Add(data_row34("trem71"))
                                        ElseIf close_lan = "2" Then
                                            item = ListView4.Items.Add(sname1)
                                            item.SubItems.Add(data_row34("trem71"))
                                        End If
                                    End If

                                End If

                            ElseIf ii = 16 Then '17

                                If reselp = "1" Then
                                    If close_lan = "1" Or close_lan = "3" Then
                                        item = ListView4.Items.Add(sname)
                                        item.SubItems.Add(data_row34("trem72"))
                                    ElseIf close_lan = "2" Then
                                        item = ListView4.Items.Add(sname1)
                                        item.SubItems.Add(data_row34("trem72"))
                                    End If
                                ElseIf reselp = "0" Then

                                    If sname = ComboBox2.Text.Trim Then
                                        If close_lan = "1" Or close_lan = "3" Then
                                            item = ListView4.Items.Add(sname)
                                            item.SubItems.Add(data_row34("trem72"))
                                        ElseIf close_lan = "2" Then
                                            item = ListView4.Items.Add(sname1)
                                            item.SubItems.Add(data_row34("trem72"))
                                        End If
                                    End If

                                End If

                            ElseIf ii = 17 Then '18

                                ' From position 15 on, the column number is 56 plus the position,
                                ' so the eighteenth store, ii = 17, reads trem73.
                                If reselp = "1" Then
                                    If close_lan = "1" Or close_lan = "3" Then
                                        item = ListView4.Items.Add(sname)
                                        item.SubItems.Add(data_row34("trem73"))
                                    ElseIf close_lan = "2" Then
                                        item = ListView4.Items.Add(sname1)
                                        item.SubItems.Add(data_row34("trem73"))
                                    End If
                                ElseIf reselp = "0" Then

                                    If sname = ComboBox2.Text.Trim Then
                                        If close_lan = "1" Or close_lan = "3" Then
                                            item = ListView4.Items.Add(sname)
                                            item.SubItems.Add(data_row34("trem73"))
                                        ElseIf close_lan = "2" Then
                                            item = ListView4.Items.Add(sname1)
                                            item.SubItems.Add(data_row34("trem73"))
                                        End If
                                    End If

                                End If

                            ElseIf ii = 18 Then '19

                                If reselp = "1" Then
                                    If close_lan = "1" Or close_lan = "3" Then
                                        item = ListView4.Items.Add(sname)
                                        item.SubItems.Add(data_row34("trem74"))
                                    ElseIf close_lan = "2" Then
                                        item = ListView4.Items.Add(sname1)
                                        item.SubItems.Add(data_row34("trem74"))
                                    End If
                                ElseIf reselp = "0" Then

                                    If sname = ComboBox2.Text.Trim Then
                                        If close_lan = "1" Or close_lan = "3" Then
                                            item = ListView4.Items.Add(sname)
                                            item.SubItems.Add(data_row34("trem74"))
                                        ElseIf close_lan = "2" Then
                                            item = ListView4.Items.Add(sname1)
                                            item.SubItems.Add(data_row34("trem74"))
                                        End If
                                    End If

                                End If

                            ElseIf ii = 19 Then '20

                                If reselp = "1" Then
                                    If close_lan = "1" Or close_lan = "3" Then
                                        item = ListView4.Items.Add(sname)
                                        item.SubItems.Add(data_row34("trem75"))
                                    ElseIf close_lan = "2" Then
                                        item = ListView4.Items.Add(sname1)
                                        item.SubItems.Add(data_row34("trem75"))
                                    End If
                                ElseIf reselp = "0" Then

                                    If sname = ComboBox2.Text.Trim Then
                                        If close_lan = "1" Or close_lan = "3" Then
                                            item = ListView4.Items.Add(sname)
                                            item.SubItems.Add(data_row34("trem75"))
                                        ElseIf close_lan = "2" Then
                                            item = ListView4.Items.Add(sname1)
                                            item.SubItems.Add(data_row34("trem75"))
                                        End If
                                    End If

                                End If

                            ElseIf ii = 20 Then '21

                                ' For the twenty-first store, 56 + 20 = 76, giving trem76.
                                If reselp = "1" Then
                                    If close_lan = "1" Or close_lan = "3" Then
                                        item = ListView4.Items.Add(sname)
                                        item.SubItems.Add(data_row34("trem76"))
                                    ElseIf close_lan = "2" Then
                                        item = ListView4.Items.Add(sname1)
                                        item.SubItems.Add(data_row34("trem76"))
                                    End If
                                ElseIf reselp = "0" Then

                                    If sname = ComboBox2.Text.Trim Then
                                        If close_lan = "1" Or close_lan = "3" Then
                                            item = ListView4.Items.Add(sname)
                                            item.SubItems.Add(data_row34("trem76"))
                                        ElseIf close_lan = "2" Then
                                            item = ListView4.Items.Add(sname1)
                                            item.SubItems.Add(data_row34("trem76"))
                                        End If
                                    End If

                                End If

                            ElseIf ii = 21 Then '22

                                If reselp = "1" Then
                                    If close_lan = "1" Or close_lan = "3" Then
                                        item = ListView4.Items.Add(sname)
                                        item.SubItems.Add(data_row34("trem77"))
                                    ElseIf close_lan = "2" Then
                                        item = ListView4.Items.Add(sname1)
                                        item.SubItems.Add(data_row34("trem77"))
                                    End If
                                ElseIf reselp = "0" Then

                                    If sname = ComboBox2.Text.Trim Then
                                        If close_lan = "1" Or close_lan = "3" Then
                                            item = ListView4.Items.Add(sname)
                                            item.SubItems.Add(data_row34("trem77"))
                                        ElseIf close_lan = "2" Then
                                            item = ListView4.Items.Add(sname1)
                                            item.SubItems.Add(data_row34("trem77"))
                                        End If
                                    End If

                                End If

                            ElseIf ii = 22 Then '23

                                If reselp = "1" Then
                                    If close_lan = "1" Or close_lan = "3" Then
                                        item = ListView4.Items.Add(sname)
                                        item.SubItems.Add(data_row34("trem78"))
                                    ElseIf close_lan = "2" Then
                                        item = ListView4.Items.Add(sname1)
                                        item.SubItems.Add(data_row34("trem78"))
                                    End If
                                ElseIf reselp = "0" Then

                                    If sname = ComboBox2.Text.Trim Then
                                        If close_lan = "1" Or close_lan = "3" Then
                                            item = ListView4.Items.Add(sname)
                                            item.SubItems.Add(data_row34("trem78"))
                                        ElseIf close_lan = "2" Then
                                            item = ListView4.Items.Add(sname1)
                                            item.SubItems.Add(data_row34("trem78"))
                                        End If
                                    End If

                                End If

                            ElseIf ii = 23 Then '24

                                If reselp = "1" Then
                                    If close_lan = "1" Or close_lan = "3" Then
                                        item = ListView4.Items.Add(sname)
                                        item.SubItems.Add(data_row34("trem79"))
                                    ElseIf close_lan = "2" Then
                                        item = ListView4.Items.Add(sname1)
                                        item.SubItems.Add(data_row34("trem79"))
                                    End If
                                ElseIf reselp = "0" Then

                                    If sname = ComboBox2.Text.Trim Then
                                        If close_lan = "1" Or close_lan = "3" Then
                                            item = ListView4.Items.Add(sname)
                                            item.SubItems.Add(data_row34("trem79"))
                                        ElseIf close_lan = "2" Then
                                            item = ListView4.Items.Add(sname1)
                                            item.SubItems.Add(data_row34("trem79"))
                                        End If
                                    End If

                                End If

                            ElseIf ii = 24 Then '25

                                ' For the twenty-fifth store, 56 + 24 = 80, giving trem80.
                                If reselp = "1" Then
                                    If close_lan = "1" Or close_lan = "3" Then
                                        item = ListView4.Items.Add(sname)
                                        item.SubItems.Add(data_row34("trem80"))
                                    ElseIf close_lan = "2" Then
                                        item = ListView4.Items.Add(sname1)
                                        item.SubItems.Add(data_row34("trem80"))
                                    End If
                                ElseIf reselp = "0" Then

                                    If sname = ComboBox2.Text.Trim Then
                                        If close_lan = "1" Or close_lan = "3" Then
                                            item = ListView4.Items.Add(sname)
                                            item.SubItems.Add(data_row34("trem80"))
                                        ElseIf close_lan = "2" Then
                                            item = ListView4.Items.Add(sname1)
                                            item.SubItems.Add(data_row34("trem80"))
                                        End If
                                    End If

                                End If

                            ElseIf ii = 25 Then '26

                                If reselp = "1" Then
                                    If close_lan = "1" Or close_lan = "3" Then
                                        item = ListView4.Items.Add(sname)
                                        item.SubItems.Add(data_row34("trem81"))
                                    ElseIf close_lan = "2" Then
                                        item = ListView4.Items.Add(sname1)
                                        item.SubItems.Add(data_row34("trem81"))
                                    End If
                                ElseIf reselp = "0" Then

                                    If sname = ComboBox2.Text.Trim Then
                                        If close_lan = "1" Or close_lan = "3" Then
                                            item = ListView4.Items.Add(sname)
                                            item.SubItems.Add(data_row34("trem81"))
                                        ElseIf close_lan = "2" Then
                                            item = ListView4.Items.Add(sname1)
                                            item.SubItems.Add(data_row34("trem81"))
                                        End If
                                    End If

                                End If

                            ElseIf ii = 26 Then '27

                                If reselp = "1" Then
                                    If close_lan = "1" Or close_lan = "3" Then
                                        item = ListView4.Items.Add(sname)
                                        item.SubItems.Add(data_row34("trem82"))
                                    ElseIf close_lan = "2" Then
                                        item = ListView4.Items.Add(sname1)
                                        item.SubItems.Add(data_row34("trem82"))
                                    End If
                                ElseIf reselp = "0" Then

                                    If sname = ComboBox2.Text.Trim Then
                                        If close_lan = "1" Or close_lan = "3" Then
                                            item = ListView4.Items.Add(sname)
                                            item.SubItems.Add(data_row34("trem82"))
                                        ElseIf close_lan = "2" Then
                                            item = ListView4.Items.Add(sname1)
                                            item.SubItems.Add(data_row34("trem82"))
                                        End If
                                    End If

                                End If

                            ElseIf ii = 27 Then '28

                                If reselp = "1" Then
                                    If close_lan = "1" Or close_lan = "3" Then
                                        item = ListView4.Items.Add(sname)
                                        item.SubItems.Add(data_row34("trem83"))
                                    ElseIf close_lan = "2" Then
                                        item = ListView4.Items.Add(sname1)
                                        item.SubItems.Add(data_row34("trem83"))
                                    End If
                                ElseIf reselp = "0" Then

                                    If sname = ComboBox2.Text.Trim Then
                                        If close_lan = "1" Or close_lan = "3" Then
                                            item = ListView4.Items.Add(sname)
                                            item.SubItems.Add(data_row34("trem83"))
                                        ElseIf close_lan = "2" Then
                                            item = ListView4.Items.Add(sname1)
                                            item.SubItems.Add(data_row34("trem83"))
                                        End If
                                    End If

                                End If

                            ElseIf ii = 28 Then '29

                                ' For the twenty-ninth store, 56 + 28 = 84, giving trem84.
                                If reselp = "1" Then
                                    If close_lan = "1" Or close_lan = "3" Then
                                        item = ListView4.Items.Add(sname)
                                        item.SubItems.Add(data_row34("trem84"))
                                    ElseIf close_lan = "2" Then
                                        item = ListView4.Items.Add(sname1)
                                        item.SubItems.Add(data_row34("trem84"))
                                    End If
                                ElseIf reselp = "0" Then

                                    If sname = ComboBox2.Text.Trim Then
                                        If close_lan = "1" Or close_lan = "3" Then
                                            item = ListView4.Items.Add(sname)
                                            item.SubItems.Add(data_row34("trem84"))
                                        ElseIf close_lan = "2" Then
                                            item = ListView4.Items.Add(sname1)
                                            item.SubItems.Add(data_row34("trem84"))
                                        End If
                                    End If

                                End If

                            ElseIf ii = 29 Then '30

                                If reselp = "1" Then
                                    If close_lan = "1" Or close_lan = "3" Then
                                        item = ListView4.Items.Add(sname)
                                        item.SubItems.Add(data_row34("trem85"))
                                    ElseIf close_lan = "2" Then
                                        item = ListView4.Items.Add(sname1)
                                        item.SubItems.Add(data_row34("trem85"))
                                    End If
                                ElseIf reselp = "0" Then

                                    If sname = ComboBox2.Text.Trim Then
                                        If close_lan = "1" Or close_lan = "3" Then
                                            item = ListView4.Items.Add(sname)
                                            item.SubItems.Add(data_row34("trem85"))
                                        ElseIf close_lan = "2" Then
                                            item = ListView4.Items.Add(sname1)
                                            item.SubItems.Add(data_row34("trem85"))
                                        End If
                                    End If

                                End If

                            ElseIf ii = 30 Then '31

                                If reselp = "1" Then
                                    If close_lan = "1" Or close_lan = "3" Then
                                        item = ListView4.Items.Add(sname)
                                        item.SubItems.Add(data_row34("trem86"))
                                    ElseIf close_lan = "2" Then
                                        item = ListView4.Items.Add(sname1)
                                        item.SubItems.Add(data_row34("trem86"))
                                    End If
                                ElseIf reselp = "0" Then

                                    If sname = ComboBox2.Text.Trim Then
                                        If close_lan = "1" Or close_lan = "3" Then
                                            item = ListView4.Items.Add(sname)
                                            item.SubItems.Add(data_row34("trem86"))
                                        ElseIf close_lan = "2" Then
                                            item = ListView4.Items.Add(sname1)
                                            item.SubItems.Add(data_row34("trem86"))
                                        End If
                                    End If

                                End If

                            ElseIf ii = 31 Then '32

                                If reselp = "1" Then
                                    If close_lan = "1" Or close_lan = "3" Then
                                        item = ListView4.Items.Add(sname)
                                        item.SubItems.Add(data_row34("trem87"))
                                    ElseIf close_lan = "2" Then
                                        item = ListView4.Items.Add(sname1)
                                        item.SubItems.Add(data_row34("trem87"))
                                    End If
                                ElseIf reselp = "0" Then

                                    If sname = ComboBox2.Text.Trim Then
                                        If close_lan = "1" Or close_lan = "3" Then
                                            item = ListView4.Items.Add(sname)
                                            item.SubItems.Add(data_row34("trem87"))
                                        ElseIf close_lan = "2" Then
                                            item = ListView4.Items.Add(sname1)
                                            item.SubItems.Add(data_row34("trem87"))
                                        End If
                                    End If

                                End If

                            ElseIf ii = 32 Then '33

                                ' For the thirty-third store, 56 + 32 = 88, giving trem88.
                                If reselp = "1" Then
                                    If close_lan = "1" Or close_lan = "3" Then
                                        item = ListView4.Items.Add(sname)
                                        item.SubItems.Add(data_row34("trem88"))
                                    ElseIf close_lan = "2" Then
                                        item = ListView4.Items.Add(sname1)
                                        item.SubItems.Add(data_row34("trem88"))
                                    End If
                                ElseIf reselp = "0" Then

                                    If sname = ComboBox2.Text.Trim Then
                                        If close_lan = "1" Or close_lan = "3" Then
                                            item = ListView4.Items.Add(sname)
                                            item.SubItems.Add(data_row34("trem88"))
                                        ElseIf close_lan = "2" Then
                                            item = ListView4.Items.Add(sname1)
                                            item.SubItems.Add(data_row34("trem88"))
                                        End If
                                    End If

                                End If

                            ElseIf ii = 33 Then '34

                                If reselp = "1" Then
                                    If close_lan = "1" Or close_lan = "3" Then
                                        item = ListView4.Items.Add(sname)
                                        item.SubItems.Add(data_row34("trem89"))
                                    ElseIf close_lan = "2" Then
                                        item = ListView4.Items.Add(sname1)
                                        item.SubItems.Add(data_row34("trem89"))
                                    End If
                                ElseIf reselp = "0" Then

                                    If sname = ComboBox2.Text.Trim Then
                                        If close_lan = "1" Or close_lan = "3" Then
                                            item = ListView4.Items.Add(sname)
                                            item.SubItems.Add(data_row34("trem89"))
                                        ElseIf close_lan = "2" Then
                                            item = ListView4.Items.Add(sname1)
                                            item.SubItems.Add(data_row34("trem89"))
                                        End If
                                    End If

                                End If

                            ElseIf ii = 34 Then '35

                                ' This is the last position handled: 56 + 34 = 90. A 36th store
                                ' still has sname and sname1 read above, so a NULL name there
                                ' still ends the method, even though that store gets no row.
                                If reselp = "1" Then
                                    If close_lan = "1" Or close_lan = "3" Then
                                        item = ListView4.Items.Add(sname)
                                        item.SubItems.Add(data_row34("trem90"))
                                    ElseIf close_lan = "2" Then
                                        item = ListView4.Items.Add(sname1)
                                        item.SubItems.Add(data_row34("trem90"))
                                    End If
                                ElseIf reselp = "0" Then

                                    If sname = ComboBox2.Text.Trim Then
                                        If close_lan = "1" Or close_lan = "3" Then
                                            item = ListView4.Items.Add(sname)
                                            item.SubItems.Add(data_row34("trem90"))
                                        ElseIf close_lan = "2" Then
                                            item = ListView4.Items.Add(sname1)
                                            item.SubItems.Add(data_row34("trem90"))
                                        End If
                                    End If

                                End If

                            End If

                        Next

                    End If

                    ' The unit text from Column4 chooses the price set. unite1 uses pro1 to pro6
                    ' or markups on trem35, unite2 uses trem12 to trem17, and unite3 uses trem18
                    ' to trem23. A unit that matches none of the three leaves ListView1 empty.
                    If y1 = data_row34("unite1") Then

                        ' Levels are added in a fixed order: customer, retail, export,
                        ' distributor, half wholesale, wholesale. Each is controlled by bas306
                        ' down to bas301.
                        If bas306 = "1" Then

                            ' A level whose flag is not "1" leaves no gap, so a row's position in
                            ' ListView1 depends on the flags. With bas306 "0" and the rest "1",
                            ' retail becomes the first row.
                            item = ListView1.Items.Add(t41143)

                            ' When pricing is "0", the pro columns hold final prices. When it is
                            ' "1", they hold percent markups on trem35. With any other value, the
                            ' level row is still added but has no price beside it.
                            If data_row34("pricing") = "0" Then

                                ' With pricing "0", pro6 is shown exactly as stored, and the
                                ' trem35 cost is not read for this level.
                                item.SubItems.Add(data_row34("pro6"))

                            ElseIf data_row34("pricing") = "1" Then

                                ' The price is the trem35 cost plus pro6 percent of it. For
                                ' example, trem35 = 20 and pro6 = 25 give 20 + 20 × 25 / 100 = 25.
                                item.SubItems.Add(data_row34("trem35") + (data_row34("trem35") * data_row34("pro6")) / 100)

                            End If

                        End If

                        If bas305 = "1" Then

                            ' Retail uses pro5, one column below the customer's pro6. Each
                            ' following level steps down by one until wholesale reaches pro1.
                            item = ListView1.Items.Add(t41144)

                            If data_row34("pricing") = "0" Then

                                item.SubItems.Add(data_row34("pro5"))

                            ElseIf data_row34("pricing") = "1" Then

                                ' For example, trem35 = 40 and pro5 = 10 give 40 + 40 × 10 / 100 =
                                ' 44.
                                item.SubItems.Add(data_row34("trem35") + (data_row34("trem35") * data_row34("pro5")) / 100)

                            End If

                        End If

                        If bas304 = "1" Then

                            item = ListView1.Items.Add(t41145)

                            If data_row34("pricing") = "0" Then

                                item.SubItems.Add(data_row34("pro4"))

                            ElseIf data_row34("pricing") = "1" Then

                                ' A pro4 of 0 under markup pricing shows exactly the cost. For
                                ' example, trem35 = 15 gives 15 + 0 = 15.
                                item.SubItems.Add(data_row34("trem35") + (data_row34("trem35") * data_row34("pro4")) / 100)

                            End If

                        End If

                        If bas303 = "1" Then
                            ' Distributor takes pro3 in both pricing modes.
                            item = ListView1.Items.Add(t41146)
                            If data_row34("pricing") = "0" Then
                                item.SubItems.Add(data_row34("pro3"))
                            ElseIf data_row34("pricing") = "1" Then

                                ' A negative percent gives a price below cost. For example, trem35
                                ' = 50 and pro3 = -10 give 50 - 5 = 45.
                                item.SubItems.Add(data_row34("trem35") + (data_row34("trem35") * data_row34("pro3")) / 100)

                            End If
                        End If

                        If bas302 = "1" Then
                            ' Half wholesale takes pro2 in both pricing modes.
                            item = ListView1.Items.Add(t41147)

                            If data_row34("pricing") = "0" Then
                                item.SubItems.Add(data_row34("pro2"))
                            ElseIf data_row34("pricing") = "1" Then

                                ' For example, trem35 = 8 and pro2 = 50 give 8 + 4 = 12.
                                item.SubItems.Add(data_row34("trem35") + (data_row34("trem35") * data_row34("pro2")) / 100)

                            End If
                        End If

                        If bas301 = "1" Then

                            ' Wholesale is listed last even though pro1 is the lowest-numbered
                            ' column, because levels run from pro6 down.
                            item = ListView1.Items.Add(t11146)

                            If data_row34("pricing") = "0" Then
                                item.SubItems.Add(data_row34("pro1"))
                            ElseIf data_row34("pricing") = "1" Then
                                item.SubItems.Add(data_row34("trem35") + (data_row34("trem35") * data_row34("pro1")) / 100)
                            End If
                        End If

                    ElseIf y1 = data_row34("unite2") Then

                        ' Second-unit prices are read as stored. The pricing flag and trem35 play
                        ' no part here.
                        If bas306 = "1" Then

                            ' This branch is reached only when y1 differs from unite1. A unit text
                            ' stored in both unite1 and unite2 therefore gets the first-unit
                            ' prices.
                            item = ListView1.Items.Add(t41143)
                            item.SubItems.Add(data_row34("trem17"))

                        End If

                        If bas305 = "1" Then

                            item = ListView1.Items.Add(t41144)
                            ' For the second unit, a level's column number is 18 minus its place
                            ' in the order. Retail, second, gives 18 - 2 = 16.
                            item.SubItems.Add(data_row34("trem16"))

                        End If

                        If bas304 = "1" Then

                            item = ListView1.Items.Add(t41145)
                            ' Export, third in the order, gives 18 - 3 = 15, so trem15.
                            item.SubItems.Add(data_row34("trem15"))

                        End If

                        If bas303 = "1" Then

                            item = ListView1.Items.Add(t41146)
                            item.SubItems.Add(data_row34("trem14"))

                        End If

                        If bas302 = "1" Then

                            item = ListView1.Items.Add(t41147)
                            item.SubItems.Add(data_row34("trem13"))

                        End If
                        If bas301 = "1" Then

                            item = ListView1.Items.Add(t11146)
                            ' Wholesale, sixth and last, gives 18 - 6 = 12, so trem12.
                            item.SubItems.Add(data_row34("trem12"))

                        End If

                    ElseIf y1 = data_row34("unite3") Then

                        ' Third-unit prices are also stored values, running from trem23 for the
                        ' customer level down to trem18 for wholesale.
                        If bas306 = "1" Then

                            ' This branch runs only when y1 matches neither unite1 nor unite2. If
                            ' unite2 and unite3 hold the same text, the second-unit prices are
                            ' shown.
                            item = ListView1.Items.Add(t41143)
                            item.SubItems.Add(data_row34("trem23"))

                        End If
                        If bas305 = "1" Then

                            item = ListView1.Items.Add(t41144)
                            ' Third-unit columns sit six above the second-unit ones for the same
                            ' level. Retail is trem16 for the second unit and 16 + 6 = 22 here.
                            item.SubItems.Add(data_row34("trem22"))

                        End If
                        If bas304 = "1" Then

                            item = ListView1.Items.Add(t41145)
                            item.SubItems.Add(data_row34("trem21"))

                        End If
                        If bas303 = "1" Then

                            item = ListView1.Items.Add(t41146)
                            ' Distributor reads trem14 + 6 = trem20.
                            item.SubItems.Add(data_row34("trem20"))

                        End If
                        If bas302 = "1" Then

                            item = ListView1.Items.Add(t41147)
                            item.SubItems.Add(data_row34("trem19"))

                        End If

                        If bas301 = "1" Then

                            item = ListView1.Items.Add(t11146)
                            ' Like the second-unit values, these are passed on without Val. A NULL
                            ' price ends the method through the outer Catch before the photo is
                            ' loaded.
                            item.SubItems.Add(data_row34("trem18"))

                        End If

                    End If
                    ' The photo is looked up by the mnumber of the found row, not by a1. A product
                    ' picked through its trem10 or trem11 value still gets its photo.
                    strSQL35 = "select * from lib_ph where txt = @txt "
                    ' data_set35 is rebuilt for every pick, so c below counts only this product's
                    ' photo rows.
                    data_adapter35 = New SqlClient.SqlDataAdapter(strSQL35, CSUD)
                    ' AddWithValue takes the parameter's SQL type from the runtime type of the
                    ' mnumber value in the found row.
                    data_adapter35.SelectCommand.Parameters.AddWithValue("@txt", data_row34("mnumber"))
                    data_set35 = New DataSet
                    data_adapter35.Fill(data_set35)

                    ' c is the last row index of the photo query: -1 for no rows, 0 for exactly
                    ' one.
                    c = data_set35.Tables(0).Rows.Count - 1


                    ' c is 0 only when lib_ph returns exactly one row for this product. With no
                    ' rows, or with two or more, the default picture is shown instead.
                    If c = 0 Then

                        ' A NULL photo column cannot be cast to a Byte array. The outer Catch then
                        ' shows the message, and PictureBox2 keeps the previous product's image
                        ' while both lists show the new product.
                        Dim imagx As Byte() = data_set35.Tables(0).Rows(c)("photo")
                        ' The stream is left open. An Image built with Image.FromStream keeps
                        ' reading from its stream for as long as the image is in use, so disposing
                        ' the stream here would break PictureBox2.
                        Dim mstream As New System.IO.MemoryStream(imagx)

                        ' Image.FromStream throws ArgumentException when the bytes are not a
                        ' readable image. That failure also goes to the outer Catch, which leaves
                        ' the old image in place.
                        SetPictureBox2Image(System.Drawing.Image.FromStream(mstream))

                    Else

                        ' If wph.jpg under pp1 is missing or cannot be read, the error is
                        ' swallowed. PictureBox2 is then cleared.
                        Try
                            Dim pathxx As String
                            ' pp1 is joined to the file name with no separator added, so it must
                            ' end with one. For example, pp1 = "img\" gives "img\wph.jpg".
                            pathxx = pp1 & "wph.jpg"
                            ' Image.FromFile keeps the file locked for as long as the image lives.
                            ' Because SetPictureBox2Image disposes the replaced image, the lock
                            ' from the previous load is released on each swap.
                            SetPictureBox2Image(System.Drawing.Image.FromFile(pathxx))

                        Catch ex As Exception
                            ' Passing Nothing disposes whatever image was shown before and leaves
                            ' PictureBox2 empty.
                            SetPictureBox2Image(Nothing)
                        End Try

                    End If

                End If

            Else

                ' This branch runs when the picked row has no value in Column1. It lays out blank
                ' price rows and shows the default picture, with no database lookup.
                item = ListView4.Items.Add(t41142)
                ' Blank picks are not stopped by the product check. After one, lode_infoo2 is
                ' empty, so the next blank pick takes the first branch there again and only the
                ' tgbn check can end it early. No store rows are added here, so ListView4 holds
                ' just the total row.
                item.SubItems.Add("")

                ' The same six flags as in the priced branches decide which blank rows appear, so
                ' the layout matches what a product with a known unit would show.
                If bas306 = "1" Then

                    item = ListView1.Items.Add(t41143)
                    ' The empty sub-item gives each row a second cell, so the price column lines
                    ' up the same way it does for a priced product.
                    item.SubItems.Add("")

                End If

                If bas305 = "1" Then

                    item = ListView1.Items.Add(t41144)

                    item.SubItems.Add("")

                End If

                If bas304 = "1" Then

                    item = ListView1.Items.Add(t41145)

                    item.SubItems.Add("")

                End If

                If bas303 = "1" Then

                    item = ListView1.Items.Add(t41146)

                    item.SubItems.Add("")

                End If

                If bas302 = "1" Then

                    item = ListView1.Items.Add(t41147)
                    item.SubItems.Add("")

                End If

                If bas301 = "1" Then

                    item = ListView1.Items.Add(t11146)
                    item.SubItems.Add("")

                End If


                ' This is the same default-picture fallback as above. A missing file clears
                ' PictureBox2.
                Try
                    Dim pathxx As String
                    pathxx = pp1 & "wph.jpg"
                    ' This load runs on every blank pick that gets this far, so wph.jpg is read
                    ' from disk again each time.
                    SetPictureBox2Image(System.Drawing.Image.FromFile(pathxx))

                Catch ex As Exception
                    ' A failed load here clears PictureBox2 as well, so a blank pick never leaves
                    ' the previous product's photo on screen.
                    SetPictureBox2Image(Nothing)
                End Try


            End If


        Catch ex As Exception
            ' MsgBox is modal, so the user must close it before the form responds again. Infooo
            ' then returns normally, and its caller cannot tell that the refresh failed.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation)
        End Try
    End Sub

End Class
