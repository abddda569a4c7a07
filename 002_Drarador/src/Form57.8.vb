' Copies rows from bill9, bond3, bond2 and bond1 over the CSSD connection into matching
' destination tables, row by row, reporting progress on ProgressBar1. Each method follows the same
' path: build a select from the option buttons (all rows by RadioButton18, or a date range by
' RadioButton19 bound to strtdate and enddate), fill a DataSet, optionally call a clearing routine
' when RadioButton23 is checked, then pass every column as text to an insert_record routine. The
' methods share the form-level adapters, data sets and counters, so one run must finish before
' another reuses the same fields. sandkid can also renumber bnumber values as it copies.
Imports System.Data.SqlClient
Partial Public Class Form57
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' RadioButton14 and RadioButton22 decide in sandkid whether the bond1 rows with bon4 = 'k1' or
    ''' with bon4 = 'k2' are copied and cleared.
    ''' </summary>
    Friend WithEvents RadioButton14 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton22 As System.Windows.Forms.RadioButton

    '****المتغيرات المستخدمة في برنامج النسخ الاحتياطي
    Dim data_adapter21 As SqlDataAdapter
    ''' <summary>
    ''' These fields are used only by sandkabd; the other methods work through the *22 and *20
    ''' fields.
    ''' </summary>
    Dim data_set21 As DataSet
    Dim data_row21 As DataRow
    Dim strSQL21 As String
    Dim kk21 As Integer

    ''' <summary>
    ''' Copies bill9 rows, 78 columns from bill901 to bill978, through insert_record514, with one
    ''' progress step per row.
    ''' </summary>
    Public Sub inv_04()
        Try

            ' strSQL22 is a form field, so if neither RadioButton18 nor RadioButton19 is checked,
            ' the query string from the previous run stays in effect.
            If RadioButton18.Checked = True Then
                strSQL22 = "select * from bill9 order by serial"
            ElseIf RadioButton19.Checked = True Then
                strSQL22 = "select * from bill9 where bill908 >= @strtdate and bill908 <= @enddate order by serial"
            End If
            data_adapter22 = New SqlDataAdapter(strSQL22, CSSD)
            ' Both parameters are added even for the unfiltered query, which simply leaves them
            ' unused; a Nothing date becomes an empty string rather than a null value.
            data_adapter22.SelectCommand.Parameters.AddWithValue("@strtdate", If(strtdate, String.Empty))
            data_adapter22.SelectCommand.Parameters.AddWithValue("@enddate", If(enddate, String.Empty))
            data_set22 = New DataSet
            data_adapter22.Fill(data_set22)
            ' kk22 is the last row index, so an empty result gives -1 and the For loop below runs
            ' zero times.
            kk22 = data_set22.Tables(0).Rows.Count - 1
            ' Old backup rows are removed only when RadioButton23 is checked and at least one
            ' row was read, so an empty selection leaves the bill9 backup as it was.
            If RadioButton23.Checked = True AndAlso kk22 >= 0 Then Call delet_record1("bill9")
            ' The clearing call happens before any insert, so if an exception stops the loop
            ' midway, only the rows inserted so far are in the destination.
            For i5 = 0 To kk22
                data_row22 = data_set22.Tables(0).Rows(i5)
                ' Sppr gets the current index and the last index; ppr is read right after it to
                ' move the bar.
                Call Sppr(i5, kk22)
                ProgressBar1.Value = ppr
                ' Each value is sent as text; a DBNull column turns into an empty string through
                ' ToString.
                Call insert_record514("bill9", data_row22.Item("bill901").ToString, data_row22.Item("bill902").ToString, data_row22.Item("bill903").ToString, data_row22.Item("bill904").ToString, data_row22.Item("bill905").ToString, data_row22.Item("bill906").ToString, data_row22.Item("bill907").ToString, data_row22.Item("bill908").ToString, data_row22.Item("bill909").ToString, data_row22.Item("bill910").ToString, data_row22.Item("bill911").ToString, data_row22.Item("bill912").ToString, data_row22.Item("bill913").ToString, data_row22.Item("bill914").ToString, data_row22.Item("bill915").ToString, data_row22.Item("bill916").ToString, data_row22.Item("bill917").ToString, data_row22.Item("bill918").ToString, data_row22.Item("bill919").ToString, data_row22.Item("bill920").ToString, data_row22.Item("bill921").ToString, data_row22.Item("bill922").ToString, data_row22.Item("bill923").ToString, data_row22.Item("bill924").ToString, data_row22.Item("bill925").ToString, data_row22.Item("bill926").ToString, data_row22.Item("bill927").ToString, data_row22.Item("bill928").ToString, data_row22.Item("bill929").ToString, data_row22.Item("bill930").ToString, data_row22.Item("bill931").ToString, data_row22.Item("bill932").ToString, data_row22.Item("bill933").ToString, data_row22.Item("bill934").ToString, data_row22.Item("bill935").ToString, data_row22.Item("bill936").ToString, data_row22.Item("bill937").ToString, data_row22.Item("bill938").ToString, data_row22.Item("bill939").ToString, data_row22.Item("bill940").ToString, data_row22.Item("bill941").ToString, data_row22.Item("bill942").ToString, data_row22.Item("bill943").ToString, data_row22.Item("bill944").ToString, data_row22.Item("bill945").ToString, data_row22.Item("bill946").ToString, data_row22.Item("bill947").ToString, data_row22.Item("bill948").ToString, data_row22.Item("bill949").ToString, data_row22.Item("bill950").ToString, data_row22.Item("bill951").ToString, data_row22.Item("bill952").ToString, data_row22.Item("bill953").ToString, data_row22.Item("bill954").ToString, data_row22.Item("bill955").ToString, data_row22.Item("bill956").ToString, data_row22.Item("bill957").ToString, data_row22.Item("bill958").ToString, data_row22.Item("bill959").ToString, data_row22.Item("bill960").ToString, data_row22.Item("bill961").ToString, data_row22.Item("bill962").ToString, data_row22.Item("bill963").ToString, data_row22.Item("bill964").ToString, data_row22.Item("bill965").ToString, data_row22.Item("bill966").ToString, data_row22.Item("bill967").ToString, data_row22.Item("bill968").ToString, data_row22.Item("bill969").ToString, data_row22.Item("bill970").ToString, data_row22.Item("bill971").ToString, data_row22.Item("bill972").ToString, data_row22.Item("bill973").ToString, data_row22.Item("bill974").ToString, data_row22.Item("bill975").ToString, data_row22.Item("bill976").ToString, data_row22.Item("bill977").ToString, data_row22.Item("bill978").ToString)
            Next i5
            ' The reset runs only on success; after an exception the bar keeps its last value.
            ProgressBar1.Value = 0
        Catch ex As Exception
            ' Any failure in the query, clearing or inserts ends here, and the message box code
            ' identifies which copy method raised it.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A5202")
        End Try
    End Sub
    ''' <summary>
    ''' Copies bond3, ordered by bnumber for the full table but by dedate for a date range, using
    ''' insert_record7 with 35 columns.
    ''' </summary>
    Public Sub sanddaf()
        Try
            If RadioButton18.Checked = True Then
                strSQL22 = "select * from bond3 order by bnumber"
            ElseIf RadioButton19.Checked = True Then
                strSQL22 = "select * from bond3 where dedate >= @strtdate and dedate <= @enddate order by dedate"
            End If
            data_adapter22 = New SqlDataAdapter(strSQL22, CSSD)
            data_adapter22.SelectCommand.Parameters.AddWithValue("@strtdate", If(strtdate, String.Empty))
            data_adapter22.SelectCommand.Parameters.AddWithValue("@enddate", If(enddate, String.Empty))
            data_set22 = New DataSet
            data_adapter22.Fill(data_set22)
            kk22 = data_set22.Tables(0).Rows.Count - 1
            ' The nested If has the same effect as the combined condition in inv_04: the existing
            ' rows are cleared only when something was read.
            If RadioButton23.Checked = True Then
                If kk22 >= 0 Then Call delet_record1("bond3")
            End If

            For i5 = 0 To kk22
                data_row22 = data_set22.Tables(0).Rows(i5)
                Call Sppr(i5, kk22)
                ProgressBar1.Value = ppr
                ' The column list is the same as in sandkabd, so both bond tables must share this
                ' column layout.
                insert_record7("bond3", data_row22.Item("debt").ToString, data_row22.Item("credit").ToString, data_row22.Item("acount").ToString, data_row22.Item("declaration").ToString, data_row22.Item("dedate").ToString, data_row22.Item("bnumber").ToString, data_row22.Item("bkind").ToString, data_row22.Item("bnote").ToString, data_row22.Item("gacount").ToString, data_row22.Item("bal1").ToString, data_row22.Item("bal2").ToString, data_row22.Item("bname").ToString, data_row22.Item("brank").ToString, data_row22.Item("carde").ToString, data_row22.Item("orderz").ToString, data_row22.Item("bon1").ToString, data_row22.Item("bon2").ToString, data_row22.Item("bon3").ToString, data_row22.Item("bon4").ToString, data_row22.Item("bon5").ToString, data_row22.Item("bon6").ToString, data_row22.Item("bon7").ToString, data_row22.Item("bon8").ToString, data_row22.Item("bon9").ToString, data_row22.Item("bon10").ToString, data_row22.Item("bon11").ToString, data_row22.Item("bon12").ToString, data_row22.Item("bon13").ToString, data_row22.Item("bon14").ToString, data_row22.Item("bon15").ToString, data_row22.Item("bon16").ToString, data_row22.Item("bon17").ToString, data_row22.Item("bon18").ToString, data_row22.Item("bon19").ToString, data_row22.Item("bon20").ToString)
            Next i5
            ProgressBar1.Value = 0
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1587")
        End Try
    End Sub

    ''' <summary>
    ''' Same flow as sanddaf, applied to bond2 and using its own *21 fields.
    ''' </summary>
    Public Sub sandkabd()
        Try
            If RadioButton18.Checked = True Then
                strSQL21 = "select * from bond2 order by bnumber"
            ElseIf RadioButton19.Checked = True Then
                strSQL21 = "select * from bond2 where dedate >= @strtdate and dedate <= @enddate order by dedate"
            End If
            data_adapter21 = New SqlDataAdapter(strSQL21, CSSD)
            data_adapter21.SelectCommand.Parameters.AddWithValue("@strtdate", If(strtdate, String.Empty))
            data_adapter21.SelectCommand.Parameters.AddWithValue("@enddate", If(enddate, String.Empty))
            data_set21 = New DataSet
            data_adapter21.Fill(data_set21)
            ' When the result is empty, kk21 = -1 skips both the clearing call and the loop.
            kk21 = data_set21.Tables(0).Rows.Count - 1
            If RadioButton23.Checked = True Then
                If kk21 >= 0 Then Call delet_record1("bond2")
            End If

            For i5 = 0 To kk21
                data_row21 = data_set21.Tables(0).Rows(i5)
                Call Sppr(i5, kk21)
                ProgressBar1.Value = ppr
                Call insert_record7("bond2", data_row21.Item("debt").ToString, data_row21.Item("credit").ToString, data_row21.Item("acount").ToString, data_row21.Item("declaration").ToString, data_row21.Item("dedate").ToString, data_row21.Item("bnumber").ToString, data_row21.Item("bkind").ToString, data_row21.Item("bnote").ToString, data_row21.Item("gacount").ToString, data_row21.Item("bal1").ToString, data_row21.Item("bal2").ToString, data_row21.Item("bname").ToString, data_row21.Item("brank").ToString, data_row21.Item("carde").ToString, data_row21.Item("orderz").ToString, data_row21.Item("bon1").ToString, data_row21.Item("bon2").ToString, data_row21.Item("bon3").ToString, data_row21.Item("bon4").ToString, data_row21.Item("bon5").ToString, data_row21.Item("bon6").ToString, data_row21.Item("bon7").ToString, data_row21.Item("bon8").ToString, data_row21.Item("bon9").ToString, data_row21.Item("bon10").ToString, data_row21.Item("bon11").ToString, data_row21.Item("bon12").ToString, data_row21.Item("bon13").ToString, data_row21.Item("bon14").ToString, data_row21.Item("bon15").ToString, data_row21.Item("bon16").ToString, data_row21.Item("bon17").ToString, data_row21.Item("bon18").ToString, data_row21.Item("bon19").ToString, data_row21.Item("bon20").ToString)
            Next i5
            ProgressBar1.Value = 0
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1586")
        End Try
    End Sub
    ''' <summary>
    ''' Copies bond1 rows of one bon4 kind through insert_record15 with 54 arguments, optionally
    ''' replacing bnumber with a new sequence.
    ''' </summary>
    Public Sub sandkid()
        Try
            ' Only the k1 kind honours the date range; when RadioButton22 is checked, the k2 query
            ' always takes every k2 row.
            If RadioButton14.Checked = True Then
                If RadioButton18.Checked = True Then
                    strSQL20 = "select * from bond1 where bon4 ='k1' order by dedate, bnumber"
                ElseIf RadioButton19.Checked = True Then
                    strSQL20 = "select * from bond1 where bon4 ='k1' and dedate >= @strtdate and dedate <= @enddate order by dedate, bnumber"
                End If
            ElseIf RadioButton22.Checked = True Then
                strSQL20 = "select * from bond1 where bon4 ='k2' order by bnumber"

            End If
            data_adapter20 = New SqlDataAdapter(strSQL20, CSSD)
            data_adapter20.SelectCommand.Parameters.AddWithValue("@strtdate", If(strtdate, String.Empty))
            data_adapter20.SelectCommand.Parameters.AddWithValue("@enddate", If(enddate, String.Empty))
            data_set20 = New DataSet
            data_adapter20.Fill(data_set20)
            kk20 = data_set20.Tables(0).Rows.Count - 1
            ' The clearing call is limited to the same bon4 kind that was read, so rows of the
            ' other kind are left untouched.
            If RadioButton23.Checked = True Then
                If RadioButton14.Checked = True Then
                    If kk20 >= 0 Then Call delet_record2("bond1", "bon4", "k1")
                ElseIf RadioButton22.Checked = True Then
                    If kk20 >= 0 Then Call delet_record2("bond1", "bon4", "k2")
                End If
            End If

            ' intt1 is the bnumber written out, intt2 is the source bnumber of the current row,
            ' and inty is the source bnumber of the previous row.
            Dim intt1, intt2, inty As Integer
            ' Val reads the leading number of the text, so text that is empty or not a number
            ' gives 0.
            intt1 = Val(TextBox2.Text.Trim)
            ' A start of zero or below becomes 1.
            If intt1 <= 0 Then intt1 = 1
            For i5 = 0 To kk20
                data_row20 = data_set20.Tables(0).Rows(i5)
                ' With RadioButton34 checked, rows are renumbered: a new number is issued each
                ' time the source bnumber changes from the previous row. For example, start 5 and
                ' source numbers 12, 12, 15, 20, 20 give 5, 5, 6, 7, 7.
                If RadioButton34.Checked = True Then
                    If i5 = 0 Then
                        intt2 = data_row20.Item("bnumber")
                        inty = intt2
                        intt1 = intt1
                    Else
                        intt2 = data_row20.Item("bnumber")
                        ' Rows that share a bnumber keep the same new number, but only when they
                        ' are adjacent in the query order (dedate then bnumber for k1).
                        If inty = intt2 Then

                        Else
                            intt1 = intt1 + 1
                            inty = intt2
                        End If

                    End If
                Else
                    ' Without renumbering, the source bnumber is copied as it is, and the TextBox2
                    ' start value is ignored.
                    intt1 = data_row20.Item("bnumber")
                End If


                ' intt1 replaces the source bnumber in the sixth argument; all other columns pass
                ' through as text.
                insert_record15("bond1", data_row20.Item("debt").ToString, data_row20.Item("credit").ToString, data_row20.Item("acount").ToString, data_row20.Item("declaration").ToString, data_row20.Item("dedate").ToString, intt1, data_row20.Item("bkind").ToString, data_row20.Item("bnote").ToString, data_row20.Item("gacount").ToString, data_row20.Item("bal1").ToString, data_row20.Item("bal2").ToString, data_row20.Item("bname").ToString, data_row20.Item("brank").ToString, data_row20.Item("carde").ToString, data_row20.Item("orderz").ToString, data_row20.Item("bon1").ToString, data_row20.Item("bon2").ToString, data_row20.Item("bon3").ToString, data_row20.Item("bon4").ToString, data_row20.Item("bon5").ToString, data_row20.Item("bon6").ToString, data_row20.Item("bon7").ToString, data_row20.Item("bon8").ToString, data_row20.Item("bon9").ToString, data_row20.Item("bon10").ToString, data_row20.Item("bon11").ToString, data_row20.Item("bon12").ToString, data_row20.Item("bon13").ToString, data_row20.Item("bon14").ToString, data_row20.Item("bon15").ToString, data_row20.Item("bon16").ToString, data_row20.Item("bon17").ToString, data_row20.Item("bon18").ToString, data_row20.Item("bon19").ToString, data_row20.Item("bon20").ToString, data_row20.Item("bon21").ToString, data_row20.Item("bon22").ToString, data_row20.Item("bon23").ToString, data_row20.Item("bon24").ToString, data_row20.Item("bon25").ToString, data_row20.Item("bon26").ToString, data_row20.Item("bon27").ToString, data_row20.Item("bon28").ToString, data_row20.Item("bon29").ToString, data_row20.Item("bon30").ToString, data_row20.Item("bon31").ToString, data_row20.Item("bon32").ToString, data_row20.Item("bon33").ToString, data_row20.Item("bon34").ToString, data_row20.Item("bon35").ToString, data_row20.Item("bon36").ToString, data_row20.Item("bon37").ToString, data_row20.Item("bon38").ToString, data_row20.Item("bon39").ToString, data_row20.Item("bon40").ToString)
                ' Here progress is updated after the insert, whereas the other methods update it
                ' before.
                Call Sppr(i5, kk20)
                ProgressBar1.Value = ppr
            Next i5
            ProgressBar1.Value = 0
        Catch ex As Exception
            ' A bnumber that cannot be converted to Integer, such as DBNull, raises an exception
            ' that is reported here and stops the copy.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1585")
        End Try
    End Sub

End Class
