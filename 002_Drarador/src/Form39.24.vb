' Rewrites the stored quantities of each inventory row tied to the current tarkhname value, using
' the unit definition of that row's material. ra13 reads the inven rows whose place24 equals
' tarkhname. It then looks up each row's material by mcom in treetable1 over a second connection,
' and goes on only when exactly one definition row comes back. Depending on CheckBox2, the amo and
' place columns are either passed through tafket3 or tafket2 with the unit names and the sub1 and
' sub2 factors, or divided directly by sub2 or sub1. The results go back through update_record_i,
' keyed by the row's serial. The adapters, data sets, rows and connection strings are class- or
' module-level variables, so each call overwrites whatever they held before.
Imports System.Data.SqlClient

Partial Public Class Form39
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Rows are handled in query order, with one definition lookup per row. An exception from any
    ''' row ends the whole loop: rows already written stay written and the remaining rows are not
    ''' touched.
    ''' </summary>
    Sub ra13()
        Dim j As Integer
        ' nam holds the material of the row being handled, so the error handler can show which one
        ' failed. It is still unassigned if the failure happens before the first row is read.
        Dim nam As String
        Try
            Dim unit1 As String
            Dim unit2 As String
            Dim unit3 As String
            Dim sub1 As Decimal
            Dim sub2 As Decimal
            ' The place24 filter is parameterized. A Nothing tarkhname is sent as an empty string,
            ' so it matches only rows whose place24 is empty.
            strSQL = "select * from inven where place24 = @place24 "
            data_adapter = New SqlDataAdapter(strSQL, CSQD)
            data_adapter.SelectCommand.Parameters.AddWithValue("@place24", If(tarkhname, String.Empty))
            data_set = New DataSet
            data_adapter.Fill(data_set)
            ' An empty result gives no iterations, so nothing is updated.
            For j = 0 To data_set.Tables(0).Rows.Count - 1
                data_row = data_set.Tables(0).Rows(j)
                ' The material name is the key matched against mcom in treetable1.
                nam = data_row("material")
                query3 = "select * from treetable1 where mcom = @mcom"

                ' The unit lookup uses CSUD, a different connection string from the inventory
                ' query on CSQD.
                data_adapter3 = New SqlDataAdapter(query3, CSUD)
                data_adapter3.SelectCommand.Parameters.AddWithValue("@mcom", nam)
                data_set3 = New DataSet
                ' A fresh DataSet for each row keeps rows from earlier materials out of Tables(0).
                data_adapter3.Fill(data_set3)
                ' kk3 is the last row index, so 0 means exactly one match. No match gives -1 and
                ' two or more matches give 1 or higher; both cases skip the inventory row without
                ' any message.
                kk3 = data_set3.Tables(0).Rows.Count - 1
                If kk3 = 0 Then
                    data_row3 = data_set3.Tables(0).Rows(kk3)
                    ' sub1 and sub2 are the material's factors and unite1 to unite3 its unit
                    ' names. They are taken as stored here, before any zero check.
                    sub1 = data_row3("sub1")
                    sub2 = data_row3("sub2")
                    unit1 = data_row3("unite1")
                    unit2 = data_row3("unite2")
                    unit3 = data_row3("unite3")
                    Dim alpha1 As Decimal
                    Dim place1 As Decimal
                    Dim place2 As Decimal
                    Dim place3 As Decimal
                    Dim place4 As Decimal
                    Dim place5 As Decimal
                    Dim place6 As Decimal
                    Dim place7 As Decimal
                    Dim place8 As Decimal
                    Dim place9 As Decimal
                    Dim place10 As Decimal
                    Dim place11 As Decimal
                    Dim place12 As Decimal
                    Dim place13 As Decimal
                    Dim place14 As Decimal
                    Dim place15 As Decimal
                    Dim place16 As Decimal
                    Dim place17 As Decimal
                    Dim place18 As Decimal
                    Dim place19 As Decimal
                    ' Checked: amo and the place columns go through tafket3 or tafket2, and unite2
                    ' is written as the unit. Unchecked: the same columns are divided directly by
                    ' the factors, and unite3 is written instead.
                    If CheckBox2.Checked = True Then
                        alpha1 = Val(data_row("amo"))
                        place1 = Val(data_row("place"))
                        place2 = Val(data_row("place1"))
                        place3 = Val(data_row("place2"))
                        place4 = Val(data_row("place3"))
                        place5 = Val(data_row("place4"))
                        place6 = Val(data_row("place5"))
                        place7 = Val(data_row("place6"))
                        place8 = Val(data_row("place7"))
                        place9 = Val(data_row("place8"))
                        place10 = Val(data_row("place9"))
                        place11 = Val(data_row("place10"))
                        place12 = Val(data_row("place11"))
                        place13 = Val(data_row("place12"))
                        place14 = Val(data_row("place13"))
                        place15 = Val(data_row("place14"))
                        place16 = Val(data_row("place15"))
                        ' From here the variable and column numbers no longer differ by one.
                        ' place17 reads column place17, and no column named place16 is read; the
                        ' unchecked branch uses the same mapping.
                        place17 = Val(data_row("place17"))
                        place18 = Val(data_row("place18"))
                        place19 = Val(data_row("place19"))
                        ' amo and place to place11 go through tafket3 with all three units and
                        ' both factors. Columns place12 onward go through tafket2 with only unit1,
                        ' unit2 and sub1. serial picks the inventory row to overwrite.
                        update_record_i("inven", data_row3("mname"), tafket3(alpha1, unit1, unit2, unit3, sub1, sub2), data_row3("unite2"), tafket3(place1, unit1, unit2, unit3, sub1, sub2),
                                        tafket3(place2, unit1, unit2, unit3, sub1, sub2), tafket3(place3, unit1, unit2, unit3, sub1, sub2), tafket3(place4, unit1, unit2, unit3, sub1, sub2),
                                        tafket3(place5, unit1, unit2, unit3, sub1, sub2), tafket3(place6, unit1, unit2, unit3, sub1, sub2), tafket3(place7, unit1, unit2, unit3, sub1, sub2),
                                        tafket3(place8, unit1, unit2, unit3, sub1, sub2), tafket3(place9, unit1, unit2, unit3, sub1, sub2), tafket3(place10, unit1, unit2, unit3, sub1, sub2),
                                         tafket3(place11, unit1, unit2, unit3, sub1, sub2), tafket3(place12, unit1, unit2, unit3, sub1, sub2),
                                           tafket2(place13, unit1, unit2, sub1), tafket2(place14, unit1, unit2, sub1), tafket2(place15, unit1, unit2, sub1),
                                          tafket2(place16, unit1, unit2, sub1), tafket2(place17, unit1, unit2, sub1), tafket2(place18, unit1, unit2, sub1),
                                          tafket2(place19, unit1, unit2, sub1), data_row("serial"))
                    Else
                        ' A zero sub2 is treated as 1, so the divisions below leave values
                        ' unchanged instead of raising a divide-by-zero exception on Decimal.
                        If sub2 = 0 Then
                            sub2 = 1
                        End If
                        alpha1 = Val(data_row("amo"))
                        ' A zero amo skips both the division and the formatting and is written as
                        ' exactly 0.
                        If alpha1 <> 0 Then
                            ' Example: amo 120 with sub2 12 gives 10. With a stored sub2 of 0,
                            ' replaced by 1 above, it stays 120.
                            alpha1 = Val(data_row("amo")) / sub2
                            ' Format returns a string shaped by the pattern in count, and
                            ' assigning it back to a Decimal converts it. The stored value is
                            ' therefore rounded to that pattern.
                            alpha1 = Format(alpha1, count)
                        Else
                            alpha1 = 0
                        End If
                        place1 = Val(data_row("place"))
                        If place1 <> 0 Then
                            place1 = place1 / sub2
                            ' Only non-negative quotients are rounded. A negative one, such as -7
                            ' / 2 = -3.5, keeps its full precision.
                            If place1 >= 0 Then
                                place1 = Format(place1, count)
                            End If
                        Else
                            place1 = 0
                        End If
                        place2 = Val(data_row("place1"))
                        If place2 <> 0 Then
                            place2 = place2 / sub2
                            If place2 >= 0 Then
                                place2 = Format(place2, count)
                            End If
                        Else
                            place2 = 0
                        End If
                        place3 = Val(data_row("place2"))
                        If place3 <> 0 Then
                            place3 = place3 / sub2
                            If place3 >= 0 Then
                                place3 = Format(place3, count)
                            End If
                        Else
                            place3 = 0
                        End If
                        place4 = Val(data_row("place3"))
                        If place4 <> 0 Then
                            place4 = place4 / sub2
                            If place4 >= 0 Then
                                place4 = Format(place4, count)
                            End If
                        Else
                            place4 = 0
                        End If
                        place5 = Val(data_row("place4"))
                        If place5 <> 0 Then
                            place5 = place5 / sub2
                            If place5 >= 0 Then
                                place5 = Format(place5, count)
                            End If
                        Else
                            place5 = 0
                        End If
                        place6 = Val(data_row("place5"))
                        If place6 <> 0 Then
                            place6 = place6 / sub2
                            If place6 >= 0 Then
                                place6 = Format(place6, count)
                            End If
                        Else
                            place6 = 0
                        End If
                        place7 = Val(data_row("place6"))
                        If place7 <> 0 Then
                            place7 = place7 / sub2
                            If place7 >= 0 Then
                                place7 = Format(place7, count)
                            End If
                        Else
                            place7 = 0
                        End If
                        place8 = Val(data_row("place7"))
                        If place8 <> 0 Then
                            place8 = place8 / sub2
                            If place8 >= 0 Then
                                place8 = Format(place8, count)
                            End If
                        Else
                            place8 = 0
                        End If
                        place9 = Val(data_row("place8"))
                        If place9 <> 0 Then
                            place9 = place9 / sub2
                            If place9 >= 0 Then
                                place9 = Format(place9, count)
                            End If
                        Else
                            place9 = 0
                        End If
                        place10 = Val(data_row("place9"))
                        If place10 <> 0 Then
                            place10 = place10 / sub2
                            If place10 >= 0 Then
                                place10 = Format(place10, count)
                            End If
                        Else
                            place10 = 0
                        End If
                        place11 = Val(data_row("place10"))
                        If place11 <> 0 Then
                            place11 = place11 / sub2
                            If place11 >= 0 Then
                                place11 = Format(place11, count)
                            End If
                        Else
                            place11 = 0
                        End If
                        place12 = Val(data_row("place11"))
                        If place12 <> 0 Then
                            place12 = place12 / sub2
                            If place12 >= 0 Then
                                place12 = Format(place12, count)
                            End If
                        Else
                            place12 = 0
                        End If
                        ' Columns place12 onward are scaled by sub1 instead of sub2, with the same
                        ' zero-to-1 guard so the division cannot fail.
                        If sub1 = 0 Then
                            sub1 = 1
                        End If
                        place13 = Val(data_row("place12"))
                        If place13 <> 0 Then
                            place13 = place13 / sub1
                            ' Unlike the sub2 group above, these quotients are rounded whatever
                            ' their sign.
                            place13 = Format(place13, count)
                        Else
                            place13 = 0
                        End If
                        place14 = Val(data_row("place13"))
                        If place14 <> 0 Then
                            place14 = place14 / sub1
                            place14 = Format(place14, count)
                        Else
                            place14 = 0
                        End If
                        place15 = Val(data_row("place14"))
                        If place15 <> 0 Then
                            place15 = place15 / sub1
                            place15 = Format(place15, count)
                        Else
                            place15 = 0
                        End If
                        place16 = Val(data_row("place15"))
                        If place16 <> 0 Then
                            place16 = place16 / sub1
                            place16 = Format(place16, count)
                        Else
                            place16 = 0
                        End If
                        ' This variable reads column place17 directly after place16 read column
                        ' place15, the same mapping as in the checked branch.
                        place17 = Val(data_row("place17"))
                        If place17 <> 0 Then
                            place17 = place17 / sub1
                            place17 = Format(place17, count)
                        Else
                            place17 = 0
                        End If
                        place18 = Val(data_row("place18"))
                        If place18 <> 0 Then
                            place18 = place18 / sub1
                            place18 = Format(place18, count)
                        Else
                            place18 = 0
                        End If
                        place19 = Val(data_row("place19"))
                        If place19 <> 0 Then
                            place19 = place19 / sub1
                            place19 = Format(place19, count)
                        Else
                            place19 = 0
                        End If
                        ' All twenty scaled values are written with unite3 as the unit and the
                        ' inventory row's serial as the key. The checked branch writes unite2
                        ' instead.
                        update_record_i("inven", data_row3("mname"), alpha1, data_row3("unite3"), place1, place2, _
                                               place3, place4, place5, place6, _
                                               place7, place8, place9, place10, _
                                               place11, place12, place13, place14, _
                                               place15, place16, place17, place18, place19, _
                                               data_row("serial"))
                    End If
                End If
            Next
        Catch ex As Exception
            ' Shows the exception text first. The message box that follows shows nam, the material
            ' last read, which identifies the failing row when the error occurs inside the loop.
            MsgBox(ex.Message, 48 + 0, "DorroRio - A2210")
            MsgBox(nam, 10, "تنبيه")
        End Try

    End Sub

End Class
