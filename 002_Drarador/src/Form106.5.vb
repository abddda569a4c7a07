' Runs SQL Server work for Form106 through the connection string CSUD. Two delete routines each
' open a new connection, run one delete, close the connection in Finally and show any error in a
' message box. Two label clicks fill and reveal a list box from one column of a query. They use
' the shared query20, data_adapter20, data_set20 and data_row20 fields. A grid double-click stores
' the row's number in number and opens a form chosen by the row's transaction type.
Imports System.Data.SqlClient

Partial Public Class Form106
    Inherits System.Windows.Forms.Form

    Sub delet_caltevik(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String)
        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSUD)
        oCmd.Connection.Open()
        Dim deletSql As String
        Dim myDeleteCommand As SqlCommand

        deletSql = "delete from " & table_name & " where " & t1 & " = @t2"
        myDeleteCommand = New SqlCommand(deletSql, oCmd.Connection)
        myDeleteCommand.Parameters.AddWithValue("@t2", t2)
        Try
            myDeleteCommand.ExecuteNonQuery()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2795")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Removes every row of table_name, because the statement has no where clause.
    ''' </summary>
    Sub delet_hamzaphp(ByVal table_name As String)
        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSUD)
        oCmd.Connection.Open()
        Dim deletSql As String
        Dim myDeleteCommand As SqlCommand

        deletSql = "delete from " & table_name
        myDeleteCommand = New SqlCommand(deletSql, oCmd.Connection)
        Try
            myDeleteCommand.ExecuteNonQuery()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4620")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub

    Private Sub Label10_Click(sender As Object, e As EventArgs) Handles Label10.Click
        Try
            Dim mpalnce As String
            mpalnce = TextBox1.Text.Trim

            ListBox1.Items.Clear()

            query20 = "select * from treetable1 where mchek = 2 or mchek =3 order by mfraction asc"
            data_adapter20 = New SqlDataAdapter(query20, CSUD)
            data_set20 = New DataSet
            data_adapter20.Fill(data_set20)

            ' This is the last row index. An empty result gives -1, so the loop is skipped and the
            ' list is shown empty.
            kk20 = data_set20.Tables(0).Rows.Count - 1

            Dim mcom As String

            For i = 0 To kk20
                data_row20 = data_set20.Tables(0).Rows(i)
                ' A null mcom cannot convert to String, so it ends in the Catch.
                mcom = data_row20("mcom")

                ListBox1.Items.Add(mcom)
            Next

            ListBox1.Visible = True
            ListBox1.BringToFront()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2787")
        End Try
    End Sub

    Private Sub Label6_Click(sender As Object, e As EventArgs) Handles Label6.Click
        Try
            Dim cpalnce As String
            cpalnce = TextBox2.Text.Trim

            ListBox2.Items.Clear()

            ' Follows the same steps as Label10_Click, but reads rows of treetable with cchek 1,
            ' ordered by fraction, and puts acom into ListBox2.
            query20 = "select * from treetable where cchek = 1 order by fraction asc"
            data_adapter20 = New SqlDataAdapter(query20, CSUD)
            data_set20 = New DataSet
            data_adapter20.Fill(data_set20)

            kk20 = data_set20.Tables(0).Rows.Count - 1

            Dim acom As String

            For i = 0 To kk20
                data_row20 = data_set20.Tables(0).Rows(i)
                acom = data_row20("acom")

                ListBox2.Items.Add(acom)
            Next

            ListBox2.Visible = True
            ListBox2.BringToFront()


        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2787")
        End Try
    End Sub

    Private Sub DataGridView1_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridView1.CellDoubleClick
        Try
            Dim ind As Integer
            ind = DataGridView1.CurrentRow.Index.ToString
            ' A row whose column 2 holds the previous-balance label is the opening row and has no
            ' document to open.
            If DataGridView1.Item(2, ind).Value = "الرصيد السابق" Then
                Return
            End If
            Dim mycase As String
            mycase = DataGridView1.Item(1, ind).Value
            Dim mnumber As String
            mnumber = DataGridView1.Item(2, ind).Value

            If mycase = "" Then
                Return
            End If
            ' OrElse keeps empty text out of the numeric comparison. Text that is not numeric
            ' fails the conversion and lands in the Catch.
            If mnumber = "" OrElse mnumber <= 0 Then
                Return
            End If

            ' The value is stored before any form is created. A type that matches no branch still
            ' leaves number changed.
            number = mnumber
            ' Cash and credit variants of the same kind share a form. Purchases open Form115 and
            ' sales open Form103. Both transfer directions open Form66. Purchase returns open
            ' Form241, sale returns Form176 and orders Form143.
            If mycase = "شراء آجل" Then
                Dim fm As New Form115
                fm.Show()
            ElseIf mycase = "مبيع آجل" Then
                Dim fm As New Form103
                fm.Show()
            ElseIf mycase = "شراء نقدي" Then
                Dim fm As New Form115
                fm.Show()
            ElseIf mycase = "مبيع نقدي" Then
                Dim fm As New Form103
                fm.Show()
            ElseIf mycase = "مناقلة إدخال" Or mycase = "مناقلة إخراج" Then
                Dim fm As New Form66
                fm.Show()
            ElseIf mycase = "مرتجع شراء آجل" Then
                Dim fm As New Form241
                fm.Show()
            ElseIf mycase = "مرتجع مبيع آجل" Then
                Dim fm As New Form176
                fm.Show()
            ElseIf mycase = "مرتجع شراء نقدي" Then
                Dim fm As New Form241
                fm.Show()
            ElseIf mycase = "مرتجع مبيع نقدي" Then
                Dim fm As New Form176
                fm.Show()
            ElseIf mycase = "طلبية نقدي" Then
                Dim fm As New Form143
                fm.Show()
            ElseIf mycase = "طلبية آجل" Then
                Dim fm As New Form143
                fm.Show()
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2787")
        End Try
    End Sub
End Class
