' Builds report data by walking rows of treetable1 and passing each row's fields, together with
' values from the caller, to gmat or gmat1. It then recomputes running totals from the inven
' table. The public gp methods differ mainly in how they pick treetable1 rows: a substring match
' on mcom (gp6, gp2), an mfraction prefix taken from a parent row (gp3), every row of the chosen
' kinds (gp4), or the materials billed to an account (gp5). Each method ends by resetting tot,
' tot_d and tot_c and summing sumprice over inven rows whose place24 equals tarkhname. Treetable1
' and bill are read through CSUD, and inven through CSQD.
Imports Microsoft.Reporting.WinForms
Imports Microsoft.VisualBasic.DateAndTime
Imports zxing

Imports System.Data.SqlClient
Imports System.Drawing.Imaging

Partial Public Class Form39
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Holds the mcom of the row being handed to gmat1, so that gp4's error message can name the
    ''' row that failed.
    ''' </summary>
    Dim test_name22 As String
    ''' <summary>
    ''' Holds the mcom of the row gp3 is processing, so that its error message can show it in front
    ''' of the exception text.
    ''' </summary>
    Dim lap_name As String

    ''' <summary>
    ''' Runs gmat1 for each treetable1 row of kind 1 or 6 whose mcom contains mmm, in mfraction
    ''' order, passing mot, price1 and sss through, then rebuilds the inven totals.
    ''' </summary>
    Public Sub gp6(ByVal mot As Integer, ByVal price1 As String, ByVal sss As String, _
                  ByVal mmm As String, ByVal ggg As String, ByVal mouu As String)

        Try
            Dim ds As New DataSet
            Dim dr As DataRow
            Dim A, No22, No223 As String
            Dim jmc1, jmc2 As Integer


            Dim dssj As New DataSet
            Dim drsj As DataRow

            ' AND binds tighter than OR, so this reads as (mcom matches and mchek = 1) or (mcom
            ' matches and mchek = 6), with both halves using the same parameter.
            A = "select * from treetable1 where mcom like @mmm" _
            & " and mchek = 1 or mcom like @mmm and mchek = 6 order by mfraction "

            Dim Da As New SqlClient.SqlDataAdapter(A, CSUD)
            ' Wrapping mmm in % makes this a substring match, so an empty mmm matches every
            ' non-null mcom.
            Da.SelectCommand.Parameters.AddWithValue("@mmm", "%" & mmm & "%")
            ds = New DataSet
            Da.Fill(ds)
            jmc1 = ds.Tables(0).Rows.Count - 1

            ' When no rows come back, jmc1 is -1 and the loop body never runs, so no separate
            ' empty check is needed.
            For irow As Integer = 0 To jmc1
                dr = ds.Tables(0).Rows(irow)

                test_name22 = dr("mcom")
                gmat1(dr("mcom"), dr("unite1"), dr("pro1"), dr("pro2"), dr("pro3"), _
                      dr("pro4"), dr("pro5"), dr("pro6"), mot, price1, sss, dr("mnumber"), dr("mname"))

                ' Sppr receives the current index and the last index, and the resulting ppr is
                ' copied to the progress bar after each row.
                Sppr(irow, jmc1)
                ProgressBar1.Value = ppr
            Next

            ' The totals are reset rather than added to, so each call reflects the inven table as
            ' it is now and not the results of earlier calls.
            tot = 0 : tot_d = 0 : tot_c = 0
            No223 = "select * from inven where place24 = @place24 "
            Dim DaSJ As New SqlClient.SqlDataAdapter(No223, CSQD)
            ' Concatenating with an empty string turns a Nothing tarkhname into an empty string
            ' before it becomes the parameter value.
            DaSJ.SelectCommand.Parameters.AddWithValue("@place24", tarkhname & "")
            dssj = New DataSet

            DaSJ.Fill(dssj)
            jmc2 = dssj.Tables(0).Rows.Count - 1

            If jmc2 >= 0 Then
                For jrow As Integer = 0 To jmc2

                    drsj = dssj.Tables(0).Rows(jrow)

                    ' Non-negative amounts go to tot_d, negative ones to tot_c, and tot gets both.
                    ' For sumprice values 100, -40 and 0 this gives tot_d = 100, tot_c = -40 and
                    ' tot = 60. Val returns 0 for text that does not start with a number, so such
                    ' rows are counted in tot_d.
                    If Val(drsj("sumprice")) >= 0 Then
                        tot_d = tot_d + Val(drsj("sumprice"))
                    Else
                        tot_c = tot_c + Val(drsj("sumprice"))
                    End If

                    tot = tot + Val(drsj("sumprice"))
                Next
            End If

        Catch ex As Exception
            ' Any exception from the queries or from gmat1 lands here. Rows already processed stay
            ' processed, and if the failure came before the inven query, the totals keep their
            ' previous values.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "DorroRio - A4936")
        End Try
    End Sub

    ''' <summary>
    ''' Follows the same flow as gp6 but also includes kind 5 rows and calls gmat without sss.
    ''' </summary>
    Public Sub gp2(ByVal mot As Integer, ByVal price1 As String, ByVal mmm As String)

        Try

            Dim ds As New DataSet
            Dim dr As DataRow
            Dim A, No22, No223 As String
            Dim jmc1, jmc2 As Integer
            Dim dssj As New DataSet
            Dim drsj As DataRow

            ' Three AND pairs joined by OR select mchek 1, 5 or 6 among the rows whose mcom
            ' contains mmm.
            A = "select * from treetable1 where mcom like @mmm" _
            & " and mchek = 1 or mcom like @mmm and mchek = 5" & _
            " or mcom like @mmm and mchek = 6 order by mfraction "

            Dim Da As New SqlClient.SqlDataAdapter(A, CSUD)
            Da.SelectCommand.Parameters.AddWithValue("@mmm", "%" & mmm & "%")
            ds = New DataSet
            Da.Fill(ds)
            jmc1 = ds.Tables(0).Rows.Count - 1

            If jmc1 >= 0 Then

                For irow As Integer = 0 To jmc1
                    dr = ds.Tables(0).Rows(irow)

                    gmat(dr("mcom"), dr("unite1"), dr("pro1"), dr("pro2"), dr("pro3"), _
                          dr("pro4"), dr("pro5"), dr("pro6"), mot, price1, dr("mnumber"), dr("mname"))
                    Sppr(irow, jmc1)
                    ProgressBar1.Value = ppr
                Next
            End If

            tot = 0 : tot_d = 0 : tot_c = 0
            No223 = "select * from inven where place24 = @place24 "
            Dim DaSJ As New SqlClient.SqlDataAdapter(No223, CSQD)
            DaSJ.SelectCommand.Parameters.AddWithValue("@place24", tarkhname & "")
            dssj = New DataSet

            DaSJ.Fill(dssj)
            jmc2 = dssj.Tables(0).Rows.Count - 1

            If jmc2 >= 0 Then
                For jrow As Integer = 0 To jmc2

                    drsj = dssj.Tables(0).Rows(jrow)

                    If Val(drsj("sumprice")) >= 0 Then
                        tot_d = tot_d + Val(drsj("sumprice"))
                    Else
                        tot_c = tot_c + Val(drsj("sumprice"))
                    End If

                    tot = tot + Val(drsj("sumprice"))
                Next
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "DorroRio - A4343")
        End Try
    End Sub

    ''' <summary>
    ''' Finds the parent entry for ggg, then runs gmat over every kind 1 or kind 6 row under it,
    ''' found by mfraction prefix, and rebuilds the inven totals.
    ''' </summary>
    Public Sub gp3(ByVal mot As Integer, ByVal price1 As String, ByVal ggg As String)
        Try

            Dim ds As New DataSet
            Dim dr As DataRow
            Dim A, No22, No223, mf, mm, gat_name, gat_test As String
            Dim jmc1, jmc2, go, jm As Integer


            Dim dssj As New DataSet
            Dim drsj As DataRow

            ' Only kinds 2 and 3 are searched here, and the ascending order puts the largest
            ' mfraction last.
            A = "select * from treetable1 where mcom like@ggg and mchek = 2 or mcom like" + _
                "@ggg and mchek = 3 order by mfraction asc"

            Dim Da As New SqlClient.SqlDataAdapter(A, CSUD)
            Da.SelectCommand.Parameters.AddWithValue("@ggg", "%" & ggg & "%")
            ds = New DataSet
            Da.Fill(ds)
            jmc1 = ds.Tables(0).Rows.Count - 1
            If jmc1 >= 0 Then
                ' Takes the last row, which has the greatest mfraction among the matches, as the
                ' parent whose mfraction becomes the prefix for the next query.
                dr = ds.Tables(0).Rows(jmc1)
                mf = dr("mfraction")
                A = "select * from treetable1 where mchek = 1 and mfraction like@mf or mchek = 6 and mfraction like@mf order by mfraction"
                Dim DA1 As New SqlClient.SqlDataAdapter(A, CSUD)
                ' The % is only at the end, so this is a prefix match: a parent mfraction of 0115
                ' selects 0115, 011501 and 0115ab, but not 20115.
                DA1.SelectCommand.Parameters.AddWithValue("@mf", mf & "%")
                ds = New DataSet
                DA1.Fill(ds)
                jmc1 = ds.Tables(0).Rows.Count - 1

                For irow As Integer = 0 To jmc1
                    dr = ds.Tables(0).Rows(irow)
                    ' Set before gmat is called so the catch block can name the row that raised
                    ' the error.
                    lap_name = dr("mcom")
                    If dr("mnumber") = "01150036" Then lap_name = dr("mcom")
                    gmat(dr("mcom"), dr("unite1"), dr("pro1"), dr("pro2"), dr("pro3"), _
                          dr("pro4"), dr("pro5"), dr("pro6"), mot, price1, dr("mnumber"), dr("mname"))

                    Sppr(irow, jmc1)
                    ProgressBar1.Value = ppr
                Next
            End If

            ' Reached even when no parent matched ggg, so the totals are refreshed either way.
            tot = 0 : tot_d = 0 : tot_c = 0
            No223 = "select * from inven where place24 = @place24 "
            Dim DaSJ As New SqlClient.SqlDataAdapter(No223, CSQD)
            DaSJ.SelectCommand.Parameters.AddWithValue("@place24", tarkhname & "")
            dssj = New DataSet

            DaSJ.Fill(dssj)
            jmc2 = dssj.Tables(0).Rows.Count - 1

            If jmc2 >= 0 Then
                For jrow As Integer = 0 To jmc2

                    drsj = dssj.Tables(0).Rows(jrow)

                    If Val(drsj("sumprice")) >= 0 Then
                        tot_d = tot_d + Val(drsj("sumprice"))
                    Else
                        tot_c = tot_c + Val(drsj("sumprice"))
                    End If

                    tot = tot + Val(drsj("sumprice"))
                Next
            End If


        Catch ex As Exception
            ' The name shown is the last row reached. If the failure happened before the loop, it
            ' is whatever value an earlier call left.
            MsgBox(lap_name & " " & ex.Message(), MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "DorroRio - A4646")

        End Try
    End Sub

    ''' <summary>
    ''' Runs gmat1 over every kind 1 and kind 6 row of treetable1, with no name filter, in ascending
    ''' mfraction order, then rebuilds the inven totals.
    ''' </summary>
    Public Sub gp4(ByVal mot As Integer, ByVal price1 As String, ByVal sss As String, _
                     ByVal mmm As String, ByVal ggg As String, ByVal mouu As String)

        Try

            Dim ds As New DataSet
            Dim dr As DataRow
            Dim A, No22, No223 As String
            Dim jmc1, jmc2 As Integer


            Dim dssj As New DataSet
            Dim drsj As DataRow
            A = "select * from treetable1 where mchek = 1 or mchek = 6 order by mfraction asc"
            Dim Da As New SqlClient.SqlDataAdapter(A, CSUD)
            ds = New DataSet

            Da.Fill(ds)

            jmc1 = ds.Tables(0).Rows.Count - 1

            For irow As Integer = 0 To jmc1
                dr = ds.Tables(0).Rows(irow)

                ' Recorded before gmat1 is called so the error message below can append the name
                ' of the row being processed.
                test_name22 = dr("mcom")
                gmat1(dr("mcom"), dr("unite1"), dr("pro1"), dr("pro2"), dr("pro3"), _
                      dr("pro4"), dr("pro5"), dr("pro6"), mot, price1, sss, dr("mnumber"), dr("mname"))

                Sppr(irow, jmc1)
                ProgressBar1.Value = ppr
            Next

            tot = 0 : tot_d = 0 : tot_c = 0
            No223 = "select * from inven where place24 = @place24 "
            Dim DaSJ As New SqlClient.SqlDataAdapter(No223, CSQD)
            DaSJ.SelectCommand.Parameters.AddWithValue("@place24", tarkhname & "")
            dssj = New DataSet

            DaSJ.Fill(dssj)
            jmc2 = dssj.Tables(0).Rows.Count - 1

            If jmc2 >= 0 Then
                For jrow As Integer = 0 To jmc2

                    drsj = dssj.Tables(0).Rows(jrow)

                    If Val(drsj("sumprice")) >= 0 Then
                        tot_d = tot_d + Val(drsj("sumprice"))
                    Else
                        tot_c = tot_c + Val(drsj("sumprice"))
                    End If

                    tot = tot + Val(drsj("sumprice"))
                Next
            End If

        Catch ex As Exception
            MsgBox(ex.Message & test_name22, MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "DorroRio - A1131")
        End Try
    End Sub

    ''' <summary>
    ''' Runs gmat over the kind 1 treetable1 rows whose mcom contains each material billed to
    ''' account mouu, then rebuilds the inven totals.
    ''' </summary>
    Public Sub gp5(ByVal mot As Integer, ByVal price1 As String, ByVal mouu As String)
        Try
            Dim dsbill As New DataSet
            Dim Abill, mmat, gat_name As String
            Dim jmcbill As Integer

            Dim ds As New DataSet
            Dim dr As DataRow
            Dim A, No22, No223 As String
            Dim jmc1, jmc2 As Integer


            Dim dssj As New DataSet
            Dim drsj As DataRow
            ' Ordering by material puts equal materials next to each other, which the duplicate
            ' check in the else branch relies on.
            Abill = "select * from bill where acount = @acount " _
                          & "order by material"
            Dim Dabill As New SqlClient.SqlDataAdapter(Abill, CSUD)
            ' As with tarkhname, concatenating with an empty string turns a Nothing mouu into an
            ' empty parameter value.
            Dabill.SelectCommand.Parameters.AddWithValue("@acount", mouu & "")
            dsbill = New DataSet
            Dabill.Fill(dsbill)
            For ibill As Integer = 0 To dsbill.Tables(0).Rows.Count - 1
                mmat = dsbill.Tables(0).Rows(ibill).Item("material")
                ' When i is 0, each bill row is queried, including repeated materials, and the
                ' progress bar is not advanced. Otherwise, repeats of the material just processed
                ' are skipped.
                If i = 0 Then
                    gat_name = mmat
                    A = "select * from treetable1 where mcom like @mat" _
             & " and mchek = 1 order by mfraction "
                    Dim Da As New SqlClient.SqlDataAdapter(A, CSUD)
                    Da.SelectCommand.Parameters.AddWithValue("@mat", "%" & mmat & "%")
                    ds = New DataSet
                    Da.Fill(ds)
                    jmc1 = ds.Tables(0).Rows.Count - 1

                    If jmc1 >= 0 Then

                        For irow As Integer = 0 To jmc1
                            dr = ds.Tables(0).Rows(irow)
                            gmat(dr("mcom"), dr("unite1"), dr("pro1"), dr("pro2"), dr("pro3"), _
                                  dr("pro4"), dr("pro5"), dr("pro6"), mot, price1, dr("mnumber"), dr("mname"))

                        Next
                    End If
                Else
                    ' For bill materials A, A and B, A is queried once, the second A is skipped,
                    ' and B is queried next.
                    If gat_name = mmat Then
                        ' Label 100 sits just before Next, so this jump moves straight on to the
                        ' next bill row.
                        GoTo 100
                    Else
                        A = "select * from treetable1 where mcom like @mat" _
                & " and mchek = 1 order by mfraction "
                        Dim Da As New SqlClient.SqlDataAdapter(A, CSUD)
                        Da.SelectCommand.Parameters.AddWithValue("@mat", "%" & mmat & "%")
                        ds = New DataSet
                        Da.Fill(ds)
                        jmc1 = ds.Tables(0).Rows.Count - 1
                        If jmc1 >= 0 Then

                            For irow As Integer = 0 To jmc1
                                dr = ds.Tables(0).Rows(irow)
                                gmat(dr("mcom"), dr("unite1"), dr("pro1"), dr("pro2"), dr("pro3"), _
                                      dr("pro4"), dr("pro5"), dr("pro6"), mot, price1, dr("mnumber"), dr("mname"))
                                Sppr(irow, jmc1)
                                ProgressBar1.Value = ppr

                            Next
                        End If
                        ' Recorded after the query so the next bill row can be compared against
                        ' this material.
                        gat_name = mmat

                    End If
                End If
100:
            Next
            tot = 0 : tot_d = 0 : tot_c = 0
            No223 = "select * from inven where place24 = @place24 "
            Dim DaSJ As New SqlClient.SqlDataAdapter(No223, CSQD)
            DaSJ.SelectCommand.Parameters.AddWithValue("@place24", tarkhname & "")
            dssj = New DataSet

            DaSJ.Fill(dssj)
            jmc2 = dssj.Tables(0).Rows.Count - 1


            If jmc2 >= 0 Then
                For jrow As Integer = 0 To jmc2

                    drsj = dssj.Tables(0).Rows(jrow)

                    If Val(drsj("sumprice")) >= 0 Then
                        tot_d = tot_d + Val(drsj("sumprice"))
                    Else
                        tot_c = tot_c + Val(drsj("sumprice"))
                    End If

                    tot = tot + Val(drsj("sumprice"))
                Next
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "DorroRio - A1133")
        End Try
    End Sub

End Class
