' Form167 fills its drop-down lists from SQL Server tables over the connection string CSUD, and
' checks the store names typed into DataGridView1. Each loader clears its box, fills a new DataSet
' through a SqlDataAdapter, and adds one column of every row. It may then set a default text from
' shared values such as bas354, bas350 or bas351. Failures show the exception message with a code
' in the title. The store check puts in the store shown in ComboBox2, which lode_comb2 fills and
' selects, so it gives the intended store only after that loader has run.
Imports System.Data.SqlClient
Partial Public Class Form167
    Inherits System.Windows.Forms.Form

    Sub chek_store()
        Dim st2 As String
        Dim st3 As String
        Dim dss As New DataSet
        Dim ck3 As Integer
        Dim das3 As SqlDataAdapter

        ' Uses the shared counter j and walks grid rows 0 through cr11 inclusive. A null cell is
        ' sent as an empty name.
        j = 0
        While (j <= cr11)

            st2 = DataGridView1.Rows(j).Cells("Column10").Value
            st3 = "select * from stores1 where sname = @sname "

            das3 = New SqlDataAdapter(st3, CSUD)
            das3.SelectCommand.Parameters.AddWithValue("@sname", If(st2, ""))
            dss = New DataSet
            das3.Fill(dss)
            ' ck3 is the match count minus one, so only a name matching exactly one store is kept.
            ' With no match (ck3 = -1) or two matches (ck3 = 1), the cell is overwritten with the
            ' trimmed ComboBox2 text.
            ck3 = dss.Tables(0).Rows.Count - 1
            If ck3 <> 0 Then
                DataGridView1.Rows(j).Cells("Column10").Value = ComboBox2.Text.Trim

            Else
            End If
            j = j + 1
        End While
    End Sub

    Private Sub ToolStripButton5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton5.Click
        Close()

    End Sub

    Sub lode_comb3()
        Try


            ComboBox3.Items.Clear()
            strSQL = "select * from currency "
            data_adapter = New SqlDataAdapter(strSQL, CSUD)
            data_set = New DataSet
            data_adapter.Fill(data_set)
            kk = data_set.Tables(0).Rows.Count - 1
            For i As Integer = 0 To kk
                data_row = data_set.Tables(0).Rows(i)

                ComboBox3.Items.Add(data_row("cname"))
            Next i
            ' The shown currency comes from bas354 when it is set, otherwise from bas42, whether
            ' or not it is in the list.
            If bas354 = "" Then
                ComboBox3.Text = bas42
            Else
                ComboBox3.Text = bas354
            End If
        Catch EX As Exception
            MsgBox(EX.Message, MsgBoxStyle.Exclamation, "DorroRio - A2489")
        End Try
    End Sub
    Sub ToolStripCombo2()
        Try

            ToolStripComboBox2.Items.Clear()
            query13 = "select * from drarador026 "
            data_adapter13 = New SqlDataAdapter(query13, CSUD)
            data_set13 = New DataSet
            data_adapter13.Fill(data_set13)
            kk13 = data_set13.Tables(0).Rows.Count - 1
            For i As Integer = 0 To kk13
                data_row13 = data_set13.Tables(0).Rows(i)
                ' close_lan picks the column: "1" or "3" uses taa01 and "2" uses taa02. Any other
                ' value leaves the list empty.
                If close_lan = "1" Or close_lan = "3" Then
                    ToolStripComboBox2.Items.Add(data_row13("taa01"))
                ElseIf close_lan = "2" Then
                    ToolStripComboBox2.Items.Add(data_row13("taa02"))
                End If
            Next i
            ' An empty bas350 leaves the box's current text unchanged.
            If bas350 <> "" Then
                ToolStripComboBox2.Text = bas350
            End If
        Catch EX As Exception
            MsgBox(EX.Message, MsgBoxStyle.Exclamation, "DorroRio - A3225")
        End Try
    End Sub
    Sub lode_comb5()
        Try

            ComboBox5.Items.Clear()
            strSQL1 = "select * from treetable1 where mchek = 3 order by mfraction asc"
            ' Reassigns the shared field data_adapter2, which lode_comb2 also uses.
            data_adapter2 = New SqlDataAdapter(strSQL1, CSUD)
            data_set1 = New DataSet
            data_adapter2.Fill(data_set1)
            kk1 = data_set1.Tables(0).Rows.Count - 1
            ' The leading blank entry lets the user choose no item.
            ComboBox5.Items.Add(" ")
            For i = 0 To kk1
                data_row1 = data_set1.Tables(0).Rows(i)
                ComboBox5.Items.Add(data_row1("mcom"))
            Next i

        Catch EX As Exception
            MsgBox(EX.Message, MsgBoxStyle.Exclamation, "DorroRio - A1124")
        End Try
    End Sub
    Sub lode_comb2()
        Try

            ComboBox2.Items.Clear()
            ComboBox13.Items.Clear()
            strSQL2 = "select * from stores1 order by sdef asc"
            data_adapter2 = New SqlDataAdapter(strSQL2, CSUD)
            data_set2 = New DataSet
            data_adapter2.Fill(data_set2)
            kk2 = data_set2.Tables(0).Rows.Count - 1
            ' With no stores defined, this form closes and Form62 opens with stor set to 1. Exit
            ' Sub stops the code below from reading a row from the empty table.
            If kk2 < 0 Then
                MsgBox("عذراً يجب تعريف مستودعات ", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
                Dim f62 As New Form62
                Me.Close()
                stor = 1
                f62.Show()
                Exit Sub
            Else

                ' ComboBox2 and ComboBox13 get sname and sname1 from the same row, so their item
                ' indexes stay matched.
                For i = 0 To kk2
                    data_row2 = data_set2.Tables(0).Rows(i)
                    ComboBox2.Items.Add(data_row2("sname"))
                    ComboBox13.Items.Add(data_row2("sname1"))

                Next i
                ' Takes the last row in sdef order, which is the highest sdef.
                data_row2 = data_set2.Tables(0).Rows(kk2)
                selp167 = data_row2("sname")
                ' When that row's name is blank, both boxes show that last row's names and no
                ' second lookup runs.
                If selp167.Trim = "" Then
                    ComboBox2.Text = selp167
                    ComboBox13.Text = data_row2("sname1")
                Else
                    ' bas351 stays shown unless exactly one warehouse has the name bas351 (selp167
                    ' when bas351 is empty). In that case, both boxes take that row's names.
                    ComboBox2.Text = bas351
                    strSQL2 = "select * from stores1 where sname = @sname"
                    data_adapter2 = New SqlDataAdapter(strSQL2, CSUD)
                    data_adapter2.SelectCommand.Parameters.AddWithValue("@sname", If(bas351 <> "", bas351, selp167))
                    data_set2 = New DataSet
                    data_adapter2.Fill(data_set2)
                    kk2 = data_set2.Tables(0).Rows.Count - 1
                    If kk2 = 0 Then
                        data_row2 = data_set2.Tables(0).Rows(kk2)
                        ComboBox2.Text = data_row2("sname")
                        ComboBox13.Text = data_row2("sname1")

                    End If
                End If


            End If


        Catch EX As Exception
            MsgBox(EX.Message, MsgBoxStyle.Exclamation, "DorroRio - A2492")
        End Try
    End Sub
    Sub lode_comb20()
        Try

            ToolStripComboBox3.Items.Clear()
            query4 = "select * from employee where agent = 1 "
            data_adapter4 = New SqlDataAdapter(query4, CSUD)
            data_set4 = New DataSet
            data_adapter4.Fill(data_set4)
            kk4 = data_set4.Tables(0).Rows.Count - 1
            For ii = 0 To kk4
                data_row4 = data_set4.Tables(0).Rows(ii)
                ' The blank first entry is added inside the loop, so when no employee has agent =
                ' 1 the box ends up with no items at all.
                If ii = 0 Then
                    ToolStripComboBox3.Items.Add("")

                End If
                ToolStripComboBox3.Items.Add(data_row4("ename"))
            Next ii

        Catch EX As Exception
            MsgBox(EX.Message, MsgBoxStyle.Exclamation, "DorroRio - A2491")
        End Try
    End Sub
End Class
