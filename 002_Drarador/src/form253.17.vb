' Fills the form's combo boxes from SQL tables over the CSUD connection string and checks the
' store names in the grid. Each loader clears its boxes, fills a DataSet through a SqlDataAdapter,
' loops from row 0 to the row count minus one, and adds one column to each box. Several loaders
' then pick a default from outside values such as bas245, bas61 or selp. Adapters, datasets and
' counters like data_adapter2, data_set2 and kk1 are not local to the methods, so each call
' overwrites what the previous loader left. Every loader shows failures in a message box with its
' own code instead of rethrowing.
Imports System.Data.SqlClient
Imports DevComponents.DotNetBar
Partial Public Class form253
    Inherits System.Windows.Forms.Form

    Friend WithEvents Column10 As System.Windows.Forms.DataGridViewTextBoxColumn

    ''' <summary>
    ''' The adapter and current row used by ToolStripCombo2; data_row4 is the current employee row
    ''' in Lode_comb20.
    ''' </summary>
    Dim data_adapter13 As SqlDataAdapter
    Dim data_row13 As DataRow
    Dim data_row4 As DataRow

    Dim kk13 As Integer
    Dim selp1 As String


    Dim query13 As String
    ''' <summary>
    ''' Loop counter shared by Lode_comb19 and Lode_comb20.
    ''' </summary>
    Dim ii As Integer

    ''' <summary>
    ''' Set by ToolStripCombo2 to the selected branch code (taa01) and its name (taa02).
    ''' </summary>
    Dim branch_A, branch_e As String
    Dim j As Integer
    Public Sub Chek_store()
        Dim ss As DataSet = New DataSet
        Dim sql1, store As String

        Dim p As Integer

        ' Walks grid rows 0 through cr11 inclusive, so cr11 must not exceed the last row index. j
        ' is a field, so it still holds the last index afterwards.
        For j = 0 To cr11

            store = DataGridView1.Rows(j).Cells("Column11").Value

            sql1 = "select * from stores1 where sname = @sname "

            Dim daps As SqlDataAdapter = New SqlDataAdapter(sql1, CSUD)
            ' A null cell value is sent as an empty string.
            daps.SelectCommand.Parameters.AddWithValue("@sname", If(store, ""))

            ss = New DataSet
            daps.Fill(ss)

            p = ss.Tables(0).Rows.Count - 1

            ' p is the match count minus one, so a cell is kept only when exactly one store has
            ' that name. With 0 matches p is -1, and with 2 matches p is 1; in both cases the cell
            ' is replaced with ComboBox2's trimmed text.
            If p <> 0 Then
                DataGridView1.Rows(j).Cells("Column11").Value = ComboBox2.Text.Trim
            End If

        Next

    End Sub

    Private Sub ToolStripButton5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton5.Click
        Me.Close()
    End Sub
    Public Sub Lode_comb()

        Try

            ComboBox7.Items.Clear()
            ComboBox8.Items.Clear()


            ' Only rows with aend '3' and cchek '0', ordered by fraction, so both boxes get the
            ' same list in the same order.
            strSQL1 = "select * from treetable where aend = '3' AND cchek = '0' order by fraction "

            data_adapter2 = New SqlDataAdapter(strSQL1, CSUD)
            data_set2 = New DataSet
            data_adapter2.Fill(data_set2)

            kk1 = data_set2.Tables(0).Rows.Count - 1


            For i = 0 To kk1
                data_row = data_set2.Tables(0).Rows(i)
                ComboBox7.Items.Add(data_row.Item("acom"))

                ComboBox8.Items.Add(data_row.Item("acom"))

            Next

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2488")


        End Try

    End Sub

    Public Sub Lode_comb9()

        Try

            ComboBox9.Items.Clear()
            ComboBox10.Items.Clear()
            ComboBox15.Items.Clear()
            ComboBox22.Items.Clear()


            ' AND binds tighter than OR, so this selects three pairs: aend 1 with cchek 0, aend 3
            ' with cchek 0, and aend 1 with cchek 1.
            strSQL1 = "select * from treetable where aend = '3' AND cchek = '0' or aend = '1' AND cchek = '0' or aend = '1' AND cchek = '1' order by fraction "

            data_adapter2 = New SqlDataAdapter(strSQL1, CSUD)
            data_set2 = New DataSet
            data_adapter2.Fill(data_set2)

            kk1 = data_set2.Tables(0).Rows.Count - 1


            For i = 0 To kk1
                data_row = data_set2.Tables(0).Rows(i)
                ComboBox9.Items.Add(data_row.Item("acom"))

                ComboBox10.Items.Add(data_row.Item("acom"))
                ComboBox15.Items.Add(data_row.Item("acom"))
                ComboBox22.Items.Add(data_row.Item("acom"))

            Next

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2555")


        End Try

    End Sub

    Public Sub Lode_comb3()

        Try

            ComboBox3.Items.Clear()
            ComboBox11.Items.Clear()

            strSQL = "select * from currency "

            data_adapter = New SqlDataAdapter(strSQL, CSUD)
            data_set = New DataSet
            data_adapter.Fill(data_set)
            kk = data_set.Tables(0).Rows.Count - 1

            ' Both boxes are filled from the same row each pass, so an item index in ComboBox3
            ' matches the same index in ComboBox11.
            For n As Integer = 0 To kk

                data_row = data_set.Tables(0).Rows(n)

                ComboBox3.Items.Add(data_row.Item("cname"))
                ComboBox11.Items.Add(data_row.Item("unite"))


            Next
            ' An empty bas61 falls back to bas42, and below, an empty bas377 falls back to bas376.
            If bas61 = "" Then
                ComboBox3.Text = bas42
            Else
                ComboBox3.Text = bas61
            End If

            If bas377 = "" Then
                ComboBox11.Text = bas376
            Else
                ComboBox11.Text = bas377
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2489")

        End Try

    End Sub

    Public Sub ToolStripCombo2()
        Dim branchName As String
        Try
            ToolStripComboBox2.Items.Clear()
            ToolStripComboBox4.Items.Clear()
            ComboBox23.Items.Clear()

            query13 = "select * from drarador026 "

            data_adapter13 = New SqlDataAdapter(query13, CSUD)
            data_set13 = New DataSet
            data_adapter13.Fill(data_set13)

            kk13 = data_set13.Tables(0).Rows.Count - 1



            For n As Integer = 0 To kk13

                data_row13 = data_set13.Tables(0).Rows(n)

                ToolStripComboBox2.Items.Add(data_row13.Item("taa01"))
                ' The literal entry is added once, before the first branch, so ComboBox23 holds
                ' one more item than the toolbar boxes. That entry is also its default text.
                If n = 0 Then ComboBox23.Items.Add("كل الفروع")

                ComboBox23.Items.Add(data_row13.Item("taa01"))
                ToolStripComboBox4.Items.Add(data_row13.Item("taa02"))
                ' branchName stays Nothing when no row's taa01 equals bas245.
                If data_row13.Item("taa01") = bas245 Then branchName = data_row13.Item("taa02")

            Next
            ComboBox23.Text = "كل الفروع"


            If bas245 <> "" Then
                ToolStripComboBox2.Text = bas245
                branch_A = bas245

                ToolStripComboBox4.Text = branchName
                branch_e = branchName

            Else
                ' With no preset branch, the first row is chosen. If the table is empty,
                ' Items.Item(0) throws and the Catch shows A3225.
                ToolStripComboBox2.Text = ToolStripComboBox2.Items.Item(0)
                branch_A = ToolStripComboBox2.Items.Item(0)
                ToolStripComboBox4.Text = ToolStripComboBox4.Items.Item(0)
                branch_e = ToolStripComboBox4.Items.Item(0)


            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A3225")
        End Try

    End Sub

    Public Sub Lode_comb5()

        Try

            ComboBox5.Items.Clear()


            strSQL1 = "select * from treetable1 where mchek = 3 order by mfraction asc"

            data_adapter2 = New SqlDataAdapter(strSQL1, CSUD)
            data_set1 = New DataSet
            data_adapter2.Fill(data_set1)

            kk1 = data_set1.Tables(0).Rows.Count - 1
            ' A single-space entry always comes first, so ComboBox5 holds the row count plus one
            ' items, even when the query returns nothing.
            ComboBox5.Items.Add(" ")
            For i = 0 To kk1
                data_row1 = data_set1.Tables(0).Rows(i)
                ComboBox5.Items.Add(data_row1.Item("mcom"))

            Next

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1124")
        End Try

    End Sub
    Public Sub Lode_comb2()

        Try

            ComboBox2.Items.Clear()
            ComboBox13.Items.Clear()

            strSQL2 = "select * from stores1 order by sdef asc"

            data_adapter2 = New SqlDataAdapter(strSQL2, CSUD)
            data_set2 = New DataSet
            data_adapter2.Fill(data_set2)
            kk2 = data_set2.Tables(0).Rows.Count - 1
            ' With no stores, the user is told, Form62 is opened and this form is closed. stor is
            ' set to "1" for code outside this form, and Exit Sub skips the filling.
            If kk2 < 0 Then

                MsgBox("عذراً يجب تعريف مستودعات ", MsgBoxStyle.MsgBoxRight + MsgBoxStyle.Information, "تنبيه")
                Dim frm As New Form62
                Me.Close()
                stor = "1"
                frm.Show()

                Exit Sub

            End If


            For i = 0 To kk2

                data_row2 = data_set2.Tables(0).Rows(i)

                ComboBox2.Items.Add(data_row2.Item("sname"))

                ComboBox13.Items.Add(data_row2.Item("sname1"))

            Next

            ' kk2 is the last index and the query sorts by sdef ascending, so the default is the
            ' store with the greatest sdef.
            data_row2 = data_set2.Tables(0).Rows(kk2)
            selp1 = data_row2.Item("sname")


            If selp.Trim = "" Then
                ComboBox2.Text = selp1
                ComboBox13.Text = data_row2.Item("sname1")
            Else

                ' A preset selp is shown at once and then looked up again. Only a single exact
                ' match overwrites both boxes with that row's sname and sname1. Otherwise
                ' ComboBox13 keeps its earlier text.
                ComboBox2.Text = selp

                strSQL2 = "select * from stores1 where sname = @sname"

                data_adapter2 = New SqlDataAdapter(strSQL2, CSUD)
                data_adapter2.SelectCommand.Parameters.AddWithValue("@sname", selp)
                data_set2 = New DataSet
                data_adapter2.Fill(data_set2)
                kk2 = data_set2.Tables(0).Rows.Count - 1
                If kk2 = "0" Then
                    data_row2 = data_set2.Tables(0).Rows(kk2)
                    ComboBox2.Text = data_row2.Item("sname")
                    ComboBox13.Text = data_row2.Item("sname1")
                End If

            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2492")

        End Try

    End Sub

    Public Sub Lode_comb19()

        Try

            ComboBox19.Items.Clear()
            ComboBox20.Items.Clear()

            strSQL2 = "select * from mklfa where mklfa8 =1 order by mklfa2 asc"

            data_adapter2 = New SqlDataAdapter(strSQL2, CSUD)
            data_set2 = New DataSet
            data_adapter2.Fill(data_set2)
            kk2 = data_set2.Tables(0).Rows.Count - 1

            For ii = 0 To kk2

                data_row2 = data_set2.Tables(0).Rows(ii)

                ' The blank entries are added only when ii is 0, which means only if the query
                ' returned at least one row. An empty result leaves both boxes with no items.
                If ii = "0" Then
                    ComboBox19.Items.Add("")
                    ComboBox20.Items.Add("")
                End If
                ComboBox19.Items.Add(data_row2.Item("mklfa2"))
                ComboBox20.Items.Add(data_row2.Item("mklfa10"))

            Next

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2490")

        End Try

    End Sub

    Public Sub Lode_comb20()

        Try

            ToolStripComboBox3.Items.Clear()

            ' Precedence gives three alternatives, each requiring agent '1': taa82 equal to
            ' reselbox, equal to the same literal used for ComboBox23's first entry, or empty. A
            ' null reselbox is sent as an empty string.
            strSQL4 = "select * from employee where taa82 = @taa82 and agent = '1' or taa82 ='كل الفروع' and agent = '1' or taa82 ='' and agent = '1' "

            data_adapter4 = New SqlDataAdapter(strSQL4, CSUD)
            data_adapter4.SelectCommand.Parameters.AddWithValue("@taa82", If(reselbox, ""))
            data_set4 = New DataSet
            data_adapter4.Fill(data_set4)
            kk4 = data_set4.Tables(0).Rows.Count - 1

            For ii = 0 To kk4

                data_row4 = data_set4.Tables(0).Rows(ii)

                ' As in Lode_comb19, the blank first entry appears only when at least one employee
                ' row is returned.
                If ii = "0" Then
                    ToolStripComboBox3.Items.Add("")
                End If
                ToolStripComboBox3.Items.Add(data_row4.Item("ename"))


            Next


        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2491")

        End Try

    End Sub

End Class
