' Converts the stock quantities of every inven row whose place24 equals tarkhname, using the
' conversion factor and unit names looked up for each material, and writes the results back
' through update_record_i. ra15 reads the matching inventory rows and looks up each material in
' treetable1 to get sub1, unite1 and unite2. Depending on CheckBox1, it then either builds text
' labels with tafket2 or divides the numbers by sub1. Both methods rely on form-level fields such
' as data_adapter, CSQD, CSUD and count, which they share with the rest of the class.
Imports System.Data.SqlClient

Partial Public Class Form39
    Inherits System.Windows.Forms.Form

    Public Sub ra15()
        Dim mn As String
        Try
            strSQL = "select * from inven where place24 = @place24"
            data_adapter = New SqlDataAdapter(strSQL, CSQD)
            ' Appending an empty string turns a Nothing tarkhname into an empty string before it
            ' is bound.
            data_adapter.SelectCommand.Parameters.AddWithValue("@place24", tarkhname & "")
            data_set = New DataSet
            data_adapter.Fill(data_set)
            ' j is the last row index, so an empty result gives -1 and the loop body never runs.
            Dim j As Integer = data_set.Tables(0).Rows.Count - 1
            Dim i As Integer = 0
            While i <= j
                data_row = data_set.Tables(0).Rows(i)
                ' mn is declared outside the Try so that the Catch can report which material was
                ' being processed.
                mn = data_row("material")
                query3 = "select * from treetable1 where mcom = @mcom"
                data_adapter3 = New SqlDataAdapter(query3, CSUD)
                data_adapter3.SelectCommand.Parameters.AddWithValue("@mcom", mn & "")
                data_set3 = New DataSet
                data_adapter3.Fill(data_set3)
                kk3 = data_set3.Tables(0).Rows.Count - 1
                ' kk3 = 0 means exactly one treetable1 row matched; materials with no match or
                ' with several matches are skipped, and their inventory row is left unchanged.
                If kk3 = 0 Then
                    data_row3 = data_set3.Tables(0).Rows(kk3)
                    Dim sub1 As Decimal = data_row3("sub1")
                    Dim un1 As String = data_row3("unite1")
                    Dim un2 As String = data_row3("unite2")
                    ' When checked, each quantity becomes text from tafket2 instead of a number;
                    ' for example, 27 with sub1 = 12 becomes 2-unite2 3-unite1.
                    If CheckBox1.Checked Then
                        Dim am, p0, p1, p2, p3, p4, p5, p6, p7, p8, p9, p10, p11, p12, p13, p14, p15, p17, p18, p19 As Decimal
                        am = Val(data_row("amo")) : p0 = Val(data_row("place")) : p1 = Val(data_row("place1"))
                        p2 = Val(data_row("place2")) : p3 = Val(data_row("place3")) : p4 = Val(data_row("place4")) : p5 = Val(data_row("place5")) : p6 = Val(data_row("place6")) : p7 = Val(data_row("place7")) : p8 = Val(data_row("place8")) : p9 = Val(data_row("place9")) : p10 = Val(data_row("place10")) : p11 = Val(data_row("place11")) : p12 = Val(data_row("place12")) : p13 = Val(data_row("place13")) : p14 = Val(data_row("place14")) : p15 = Val(data_row("place15")) : p17 = Val(data_row("place17")) : p18 = Val(data_row("place18")) : p19 = Val(data_row("place19"))
                        update_record_i("inven", data_row3("mname"), tafket2(am, un1, un2, sub1), data_row3("unite2"), tafket2(p0, un1, un2, sub1), tafket2(p1, un1, un2, sub1), tafket2(p2, un1, un2, sub1), tafket2(p3, un1, un2, sub1), tafket2(p4, un1, un2, sub1), tafket2(p5, un1, un2, sub1), tafket2(p6, un1, un2, sub1), tafket2(p7, un1, un2, sub1), tafket2(p8, un1, un2, sub1), tafket2(p9, un1, un2, sub1), tafket2(p10, un1, un2, sub1), tafket2(p11, un1, un2, sub1), tafket2(p12, un1, un2, sub1), tafket2(p13, un1, un2, sub1), tafket2(p14, un1, un2, sub1), tafket2(p15, un1, un2, sub1), tafket2(p17, un1, un2, sub1), tafket2(p18, un1, un2, sub1), tafket2(p19, un1, un2, sub1), data_row("serial"))
                    Else
                        ' A zero factor is replaced by 1 so the divisions below cannot divide by
                        ' zero; those quantities are then written back only reformatted.
                        If sub1 = 0 Then sub1 = 1
                        Dim am, p0, p1, p2, p3, p4, p5, p6, p7, p8, p9, p10, p11, p12, p13, p14, p15, p17, p18, p19 As Decimal
                        ' Each nonzero value is divided by sub1 and passed through Format with the
                        ' count pattern, and the string result is converted back to Decimal; 30
                        ' with sub1 = 12 gives 2.5 before formatting, and zero stays 0.
                        am = Val(data_row("amo")) : If am <> 0 Then am = Val(data_row("amo")) / sub1 : am = Format(am, count) Else am = 0
                        p0 = Val(data_row("place")) : If p0 <> 0 Then p0 = p0 / sub1 : p0 = Format(p0, count) Else p0 = 0
                        p1 = Val(data_row("place1")) : If p1 <> 0 Then p1 = p1 / sub1 : p1 = Format(p1, count) Else p1 = 0
                        p2 = Val(data_row("place2")) : If p2 <> 0 Then p2 = p2 / sub1 : p2 = Format(p2, count) Else p2 = 0
                        p3 = Val(data_row("place3")) : If p3 <> 0 Then p3 = p3 / sub1 : p3 = Format(p3, count) Else p3 = 0
                        p4 = Val(data_row("place4")) : If p4 <> 0 Then p4 = p4 / sub1 : p4 = Format(p4, count) Else p4 = 0
                        p5 = Val(data_row("place5")) : If p5 <> 0 Then p5 = p5 / sub1 : p5 = Format(p5, count) Else p5 = 0
                        p6 = Val(data_row("place6")) : If p6 <> 0 Then p6 = p6 / sub1 : p6 = Format(p6, count) Else p6 = 0
                        p7 = Val(data_row("place7")) : If p7 <> 0 Then p7 = p7 / sub1 : p7 = Format(p7, count) Else p7 = 0
                        p8 = Val(data_row("place8")) : If p8 <> 0 Then p8 = p8 / sub1 : p8 = Format(p8, count) Else p8 = 0
                        p9 = Val(data_row("place9")) : If p9 <> 0 Then p9 = p9 / sub1 : p9 = Format(p9, count) Else p9 = 0
                        p10 = Val(data_row("place10")) : If p10 <> 0 Then p10 = p10 / sub1 : p10 = Format(p10, count) Else p10 = 0
                        p11 = Val(data_row("place11")) : If p11 <> 0 Then p11 = p11 / sub1 : p11 = Format(p11, count) Else p11 = 0
                        p12 = Val(data_row("place12")) : If p12 <> 0 Then p12 = p12 / sub1 : p12 = Format(p12, count) Else p12 = 0
                        p13 = Val(data_row("place13")) : If p13 <> 0 Then p13 = p13 / sub1 : p13 = Format(p13, count) Else p13 = 0
                        p14 = Val(data_row("place14")) : If p14 <> 0 Then p14 = p14 / sub1 : p14 = Format(p14, count) Else p14 = 0
                        p15 = Val(data_row("place15")) : If p15 <> 0 Then p15 = p15 / sub1 : p15 = Format(p15, count) Else p15 = 0
                        p17 = Val(data_row("place17")) : If p17 <> 0 Then p17 = p17 / sub1 : p17 = Format(p17, count) Else p17 = 0
                        p18 = Val(data_row("place18")) : If p18 <> 0 Then p18 = p18 / sub1 : p18 = Format(p18, count) Else p18 = 0
                        p19 = Val(data_row("place19")) : If p19 <> 0 Then p19 = p19 / sub1 : p19 = Format(p19, count) Else p19 = 0

                        ' Same argument order as the text branch, so both branches update the same
                        ' columns.
                        update_record_i("inven", data_row3("mname"), am, data_row3("unite2"), p0, p1, p2, p3, p4, p5, p6, p7, p8, p9, p10, p11, p12, p13, p14, p15, p17, p18, p19, data_row("serial"))
                    End If
                End If
                i += 1
            End While
        Catch ex As Exception
            ' The Try wraps the whole loop, so the first failing row ends processing, while rows
            ' already updated keep their changes.
            MsgBox(ex.Message, 48, "DorroRio - A2217")
            MsgBox(mn, 10, "تنبيه")
        End Try
    End Sub

    ''' <summary>
    ''' Splits t1 into whole multiples of ut2, labelled un2, and a remainder, labelled un1; the
    ''' string parameters are compared with numbers through implicit conversion.
    ''' </summary>
    Function tafket2(ByVal t1 As String, ByVal un1 As String, ByVal un2 As String, ByVal ut2 As String)
        Try
            ' "---------قيمة الارقام ما عدا الصفر مع تحديد وحدة المواد "
            Dim mysum, mysum2 As Decimal
            Dim mysum3 As String
            ' The sign is dropped here and added back when the text is built, so the division
            ' works on the magnitude.
            If t1 < 0 Then
                mysum = t1 * -1
            ElseIf t1 = 0 Then
                ' Zero returns early with a space separator, unlike the hyphens used in the other
                ' results.
                mysum3 = "0 " & un2
                Return mysum3
            ElseIf t1 > 0 Then
                mysum = t1
            End If
            Dim v1 As Integer
            mysum2 = 0
            ' Repeated subtraction leaves the quotient in mysum2 and the remainder in mysum: for
            ' t1 = 27 and ut2 = 12 the value goes 27, 15, 3, giving mysum2 = 2 and mysum = 3.
            For v1 = 0 To 1000000000
                If v1 = 0 Then
                    ' A zero ut2 is caught on the first pass, so the whole value stays as the
                    ' remainder instead of being reduced by zero on every pass.
                    If ut2 = 0 Then
                        mysum2 = 0 : mysum = mysum : Exit For
                    ElseIf mysum < ut2 Then
                        mysum2 = 0 : mysum = mysum : Exit For
                    Else
                        mysum = mysum - ut2
                        mysum2 = mysum2 + 1
                    End If
                Else
                    If mysum < ut2 Then
                        Exit For
                    Else
                        mysum = mysum - ut2
                        mysum2 = mysum2 + 1
                    End If
                End If
            Next

            ' Negative input gets a leading hyphen: -5 with ut2 = 12 gives -5-un1, and -24 gives
            ' -2-un2 0-un1 because this branch does not test for a zero remainder.
            If t1 < 0 Then
                If mysum2 = 0 Then
                    mysum3 = "-" & mysum & "" & "-" & un1
                Else
                    mysum3 = "-" & mysum2 & "-" & un2 & " " & mysum & "-" & un1
                End If
            ElseIf mysum = 0 Then
                ' Exact multiples omit the un1 part; 24 with ut2 = 12 gives 2-un2.
                mysum3 = mysum2 & "-" & un2
            ElseIf mysum > 0 Then
                If mysum2 = 0 Then
                    mysum3 = mysum & "-" & un1
                Else
                    mysum3 = mysum2 & "-" & un2 & " " & mysum & "-" & un1
                End If
            End If

            Return mysum3
        Catch ex As Exception
            ' After the message the function returns Nothing, and ra15 passes that on to
            ' update_record_i.
            MsgBox(ex.Message, 48, "DorroRio - A2211")
        End Try
    End Function

End Class
