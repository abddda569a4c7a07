' Fills list boxes with acom values from the treetable table and recomputes the form's totals from
' three grids. Both click handlers run the same query, each into its own list box. refdata calls
' the row-counting routines before each loop, uses the last-row indexes they leave in shared
' fields, and writes each total to a label.
Imports System.Data.SqlClient
Partial Public Class Form148
    Inherits System.Windows.Forms.Form

    Private Sub Label9_Click(sender As Object, e As EventArgs) Handles Label9.Click
        Try
            ListBox11.Items.Clear()
            ' AND binds tighter than OR, so this picks rows with aend '3' whose cchek is 0 or 1.
            strSQL1 = "select * from treetable where aend = '3' AND cchek = 0 OR aend = '3' AND cchek = 1 order by aname asc"
            data_adapter1 = New SqlDataAdapter(strSQL1, CSUD)
            data_set1 = New DataSet
            data_adapter1.Fill(data_set1)
            kk1 = data_set1.Tables(0).Rows.Count - 1

            For i = 0 To kk1
                data_row1 = data_set1.Tables(0).Rows(i)
                ListBox11.Items.Add(data_row1.Item("acom"))

            Next i
            ListBox11.Visible = True
            ListBox11.BringToFront()
        Catch ex As Exception
            MsgBox(ex.Message, vbExclamation + vbOKOnly, "DorroRio - A2011")
        End Try
    End Sub

    Private Sub Label3_Click(sender As Object, e As EventArgs) Handles Label3.Click
        Try
            ListBox2.Items.Clear()
            strSQL1 = "select * from treetable where aend = '3' AND cchek = 0 OR aend = '3' AND cchek = 1 order by aname asc"
            data_adapter1 = New SqlDataAdapter(strSQL1, CSUD)
            data_set1 = New DataSet
            data_adapter1.Fill(data_set1)
            kk1 = data_set1.Tables(0).Rows.Count - 1

            For i = 0 To kk1
                data_row1 = data_set1.Tables(0).Rows(i)
                ListBox2.Items.Add(data_row1.Item("acom"))

            Next i
            ListBox2.Visible = True
            ListBox2.BringToFront()
        Catch ex As Exception
            MsgBox(ex.Message, vbExclamation + vbOKOnly, "DorroRio - A2012")
        End Try
    End Sub

    Sub lap_datagridveiw1()
        Try
            ' cr11 ends at the last row before one whose cells 0 and 6 are both empty (Nothing
            ' equals "" here), or -1 if row 0 is empty. Indexing past the last row throws, and the
            ' empty Catch stops the count there.
            cr11 = -1
            For i11 = 0 To 10000000
                With DataGridView1
                    Dim nn1 As String = .Rows(i11).Cells(0).Value
                    Dim nn2 As String = .Rows(i11).Cells(6).Value


                    If nn1 = "" And nn2 = "" Then Exit For

                    cr11 = cr11 + 1
                End With

            Next i11

        Catch ex As Exception

        End Try
    End Sub

    Sub refdata()
        lap_datagridveiw1()
        tot1 = 0
        For li1 = 0 To cr11
            tot1 += Val(DataGridView1.Rows(li1).Cells("Column5").Value)
        Next


        ' Rounds to two places, then the Double becomes text again, so trailing zeros drop: 10.50
        ' shows as 10.5.
        Label15.Text = CDbl(Format(tot1, "n2"))
        totv = 0
        lap_datagridveiw3()

        totv = 0
        For ir = 0 To cr13
            With DataGridView3
                totvw = .Rows(ir).Cells(2).Value
                totv = totv + totvw
            End With
        Next


        Label13.Text = CDbl(Format(totv, "n2"))
        lap_datagridveiw4()
        Dim antal As Decimal


        ' The current column picks the recalculation direction. With no current cell this is -1,
        ' so columns 4 and 5 keep their values.
        zx = If(DataGridView4.CurrentCell Is Nothing, -1, DataGridView4.CurrentCell.ColumnIndex())

        tot4 = 0
        For li1 = 0 To cr14

            antal = Val(DataGridView4.Item(2, li1).Value)
            ' A zero or blank entry in column 2 becomes 1, which also keeps the division below off
            ' zero.
            If antal = 0 Then antal = 1
            DataGridView4.Item(2, li1).Value = antal

            ' Column 4 current: column 5 = column 4 × column 2 (2.5 × 4 gives 10). Column 5
            ' current: column 4 = column 5 ÷ column 2 (12 ÷ 4 gives 3), formatted with countn.
            If zx = 4 Then
                DataGridView4.Item(5, li1).Value = DataGridView4.Item(4, li1).Value * DataGridView4.Item(2, li1).Value
            ElseIf zx = 5 Then

                Dim aaa As Decimal
                aaa = DataGridView4.Item(5, li1).Value / DataGridView4.Item(2, li1).Value
                DataGridView4.Item(4, li1).Value = aaa.ToString(countn)


            End If

            tot4 += Val(DataGridView4.Item(5, li1).Value)

        Next

        Label10.Text = CDbl(Format(tot4, "n2"))

        Dim x, y As Decimal
        ' Reads the rounded label values, so Label16 shows the sum of the two displayed totals.
        x = CDec(Label15.Text) + CDec(Label13.Text)
        y = CDec(Label10.Text)

        Label17.Text = CDbl(Format(y, "n2"))

        Label16.Text = CDbl(Format(x, "n2"))

    End Sub

End Class
