' Loads lookup lists from SQL Server into this form's combo boxes and checks the store names in
' the grid against the stores1 table. Each loader clears its target boxes, fills a DataSet through
' a SqlDataAdapter on the CSUD connection string, walks the rows from index 0 to Count - 1, and
' shows any exception in a message box with its own code. Several loaders reuse the same shared
' adapter, DataSet, row and counter fields (data_adapter2, data_set2, kk1, kk2), so each call
' overwrites what the previous one left there. Chek_store reads ComboBox2.Text, which Lode_comb2
' sets, so the store list should be loaded before the grid check runs.
Imports System.Data.SqlClient
Partial Public Class Form263
    Inherits System.Windows.Forms.Form

    Dim data_adapter13 As SqlDataAdapter
    Dim data_row13 As DataRow
    Dim data_row4 As DataRow
    ''' <summary>
    ''' Last row index from drarador026. It is -1 when the table is empty, so the fill loop runs no
    ''' times.
    ''' </summary>
    Dim kk13 As Integer
    Dim selp1 As String
    Dim query13 As String
    Dim ii As Integer
    ''' <summary>
    ''' Branch name and its paired taa02 value chosen by ToolStripCombo2, kept so they stay
    ''' available after the boxes change.
    ''' </summary>
    Dim branch_A As String
    Dim branch_e As String
    Dim j As Integer
    ''' <summary>
    ''' Replaces a row's Column11 store with the store shown in ComboBox2 unless exactly one stores1
    ''' row has that name. It runs one query per grid row, from row 0 through row cr11, so cr11 must
    ''' be a valid last row index.
    ''' </summary>
    Sub Chek_store()
        Dim se As New DataSet
        Dim yr As String
        Dim yr1 As String
        Dim kop As Integer
        For j = "0" To cr11
            yr = DataGridView1.Rows(j).Cells("Column11").Value

            yr1 = "select * from stores1 where sname = @sname "


            Dim DA As New SqlDataAdapter(yr1, CSUD)
            ' A null cell is sent as an empty string rather than as a null parameter.
            DA.SelectCommand.Parameters.AddWithValue("@sname", If(yr, ""))
            se = New DataSet : DA.Fill(se)
            ' kop is the match count minus one. No match gives -1 and two matches give 1, and both
            ' overwrite the cell; one match gives 0 and leaves the cell unchanged.
            kop = se.Tables(0).Rows.Count - 1
            If kop <> 0 Then
                DataGridView1.Rows(j).Cells("Column11").Value = ComboBox2.Text.Trim
            Else
                Dim hi As Double = kop : hi = "0"
            End If

        Next j


    End Sub


    Private Sub ToolStripButton5_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ToolStripButton5.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Fills two boxes with the same acom list, ordered by fraction, from treetable rows with aend
    ''' 3 and cchek 0.
    ''' </summary>
    Sub Lode_comb()
        Try
            ComboBox7.Items.Clear()
            ComboBox8.Items.Clear()


            strSQL1 = "select * from treetable where aend = '3' AND cchek = '0' order by fraction "
            data_adapter2 = New SqlDataAdapter(strSQL1, CSUD)
            data_set2 = New DataSet
            data_adapter2.Fill(data_set2)

            ' With no rows kk1 is -1 and the loop below adds nothing, leaving both boxes empty.
            kk1 = data_set2.Tables(0).Rows.Count - 1


            For i = "0" To kk1
                data_row = data_set2.Tables(0).Rows(i)
                ComboBox7.Items.Add(data_row("acom"))
                ComboBox8.Items.Add(data_row("acom"))


            Next i

        Catch ex As Exception
            ' Style 48 shows the exclamation icon, and the code in the title tells which loader
            ' failed.
            MsgBox(ex.Message, 48 + 0, "DorroRio - A2488")
        End Try
    End Sub


    Sub Lode_comb9()
        Try
            ComboBox9.Items.Clear()
            ComboBox10.Items.Clear()


            ' AND binds before OR in SQL, so this reads as (aend 3, cchek 0) or (aend 1, cchek 0)
            ' or (aend 1, cchek 1).
            strSQL1 = "select * from treetable where aend = '3' AND cchek = '0' or aend = '1' AND cchek = '0' or aend = '1' AND cchek = '1' order by fraction "
            data_adapter2 = New SqlDataAdapter(strSQL1, CSUD)
            data_set2 = New DataSet
            data_adapter2.Fill(data_set2)

            kk1 = data_set2.Tables(0).Rows.Count - 1


            For i = "0" To kk1
                data_row = data_set2.Tables(0).Rows(i)
                ComboBox9.Items.Add(data_row("acom"))
                ComboBox10.Items.Add(data_row("acom"))


            Next i

        Catch ex As Exception
            MsgBox(ex.Message, 48 + 0, "DorroRio - A2555")
        End Try
    End Sub
    ''' <summary>
    ''' Fills ComboBox3 with currency names and ComboBox11 with units from the same rows, so both
    ''' lists share indexes.
    ''' </summary>
    Sub Lode_comb3()
        Try
            ComboBox3.Items.Clear()
            ComboBox11.Items.Clear()

            strSQL = "select * from currency "
            data_adapter = New SqlDataAdapter(strSQL, CSUD)
            data_set = New DataSet
            data_adapter.Fill(data_set)

            kk = data_set.Tables(0).Rows.Count - 1


            For i As Integer = "0" To kk
                data_row = data_set.Tables(0).Rows(i)
                ComboBox3.Items.Add(data_row("cname"))
                ComboBox11.Items.Add(data_row("unite"))


            Next i

            ' A non-empty bas61 or bas377 takes priority; otherwise the bas42 and bas376 values
            ' are shown.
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
            MsgBox(ex.Message, 48 + 0, "DorroRio - A2489")
        End Try
    End Sub

    ''' <summary>
    ''' Fills the branch boxes from drarador026, putting taa01 in ToolStripComboBox2 and ComboBox23
    ''' and the matching taa02 in ToolStripComboBox4, then selects a starting branch.
    ''' </summary>
    Sub ToolStripCombo2()

        Dim kk As String

        Try

            ToolStripComboBox2.Items.Clear()
            ToolStripComboBox4.Items.Clear()
            ComboBox23.Items.Clear()

            query13 = "select * from drarador026 "
            data_adapter13 = New SqlDataAdapter(query13, CSUD)
            data_set13 = New DataSet
            data_adapter13.Fill(data_set13)

            kk13 = data_set13.Tables(0).Rows.Count - 1


            For i As Integer = "0" To kk13
                data_row13 = data_set13.Tables(0).Rows(i)
                ToolStripComboBox2.Items.Add(data_row13("taa01"))
                ' The all-branches entry goes in only once, ahead of the first branch, and only
                ' when at least one row exists.
                If i = 0 Then
                    ComboBox23.Items.Add("كل الفروع")
                End If
                ComboBox23.Items.Add(data_row13("taa01"))
                ToolStripComboBox4.Items.Add(data_row13("taa02"))
                ' Remembers the taa02 of the row whose taa01 equals bas245; if no row matches, kk
                ' keeps its initial value.
                If data_row13("taa01") = bas245 Then
                    kk = data_row13("taa02")
                End If

            Next i
            ' This text is set even when the list is empty.
            ComboBox23.Text = "كل الفروع"
            If bas245 <> "" Then
                ToolStripComboBox2.Text = bas245
                branch_A = bas245
                ToolStripComboBox4.Text = kk
                branch_e = kk
            Else
                ' With no drarador026 rows, Items(0) throws and the Catch below shows the message.
                ToolStripComboBox2.Text = ToolStripComboBox2.Items(0)
                branch_A = ToolStripComboBox2.Items(0)
                ToolStripComboBox4.Text = ToolStripComboBox4.Items(0)
                branch_e = ToolStripComboBox4.Items(0)
            End If

        Catch ex As Exception
            MsgBox(ex.Message, 48 + 0, "DorroRio - A3225")
        End Try
    End Sub

    Sub Lode_comb5()
        Try
            ComboBox5.Items.Clear()
            strSQL1 = "select * from treetable1 where mchek = 3 order by mfraction asc"
            data_adapter2 = New SqlDataAdapter(strSQL1, CSUD)
            data_set1 = New DataSet
            data_adapter2.Fill(data_set1)

            kk1 = data_set1.Tables(0).Rows.Count - 1
            ' A single space is added first as the blank choice, so real entries start at index 1.
            ComboBox5.Items.Add(" ")

            For i = "0" To kk1
                data_row1 = data_set1.Tables(0).Rows(i)
                ComboBox5.Items.Add(data_row1("mcom"))


            Next i

        Catch ex As Exception
            MsgBox(ex.Message, 48 + 0, "DorroRio - A1124")
        End Try
    End Sub
    ''' <summary>
    ''' Loads store names and their sname1 values in sdef order and picks the store to show: selp
    ''' when it is set, otherwise the last store listed.
    ''' </summary>
    Sub Lode_comb2()
        Try
            ComboBox2.Items.Clear()
            ComboBox13.Items.Clear()
            strSQL2 = "select * from stores1 order by sdef asc"
            data_adapter2 = New SqlDataAdapter(strSQL2, CSUD)
            data_set2 = New DataSet
            data_adapter2.Fill(data_set2)

            kk2 = data_set2.Tables(0).Rows.Count - 1
            ' With no store rows, the form closes, stor is set to "1" and Form62 opens, and Exit
            ' Try skips the rest.
            If (kk2 < 0) Then
                MsgBox("عذراً يجب تعريف مستودعات ", MsgBoxStyle.MsgBoxRight + MsgBoxStyle.Information, "تنبيه")
                Dim no As New Form62
                Me.Close()
                stor = "1"
                no.Show()

                Exit Try
            End If

            For i = "0" To kk2
                data_row2 = data_set2.Tables(0).Rows(i)
                ComboBox2.Items.Add(data_row2("sname"))
                ComboBox13.Items.Add(data_row2("sname1"))

            Next i
            ' Because rows are sorted ascending by sdef, the last row has the highest sdef. With
            ' sdef 1, 2 and 3, kk2 is 2 and the store with sdef 3 becomes the default.
            data_row2 = data_set2.Tables(0).Rows(kk2)
            selp1 = data_row2("sname")
            If selp.Trim = "" Then
                ComboBox2.Text = selp1
                ComboBox13.Text = data_row2("sname1")
            Else
                ComboBox2.Text = selp
                strSQL2 = "select * from stores1 where sname = @sname"
                data_adapter2 = New SqlDataAdapter(strSQL2, CSUD)
                data_adapter2.SelectCommand.Parameters.AddWithValue("@sname", selp)
                data_set2 = New DataSet
                data_adapter2.Fill(data_set2)
                kk2 = data_set2.Tables(0).Rows.Count - 1
                ' Only an exact single match updates both boxes; with no match ComboBox2 keeps
                ' selp and ComboBox13 keeps its earlier text.
                If kk2 = "0" Then
                    data_row2 = data_set2.Tables(0).Rows(kk2)
                    ComboBox2.Text = data_row2("sname")
                    ComboBox13.Text = data_row2("sname1")
                End If
            End If


        Catch ex As Exception
            MsgBox(ex.Message, 48 + 0, "DorroRio - A2492")
        End Try
    End Sub

    Sub Lode_comb19()
        Try
            ComboBox19.Items.Clear()
            ComboBox20.Items.Clear()


            strSQL2 = "select * from mklfa where mklfa8 =1 order by mklfa2 asc"
            data_adapter2 = New SqlDataAdapter(strSQL2, CSUD)
            data_set2 = New DataSet
            data_adapter2.Fill(data_set2)

            kk2 = data_set2.Tables(0).Rows.Count - 1


            For ii = "0" To kk2
                data_row2 = data_set2.Tables(0).Rows(ii)
                ' A blank entry heads both lists, placed only when rows exist, which keeps mklfa2
                ' and mklfa10 at the same index.
                If ii = "0" Then
                    ComboBox19.Items.Add("")
                    ComboBox20.Items.Add("")
                End If
                ComboBox19.Items.Add(data_row2("mklfa2"))
                ComboBox20.Items.Add(data_row2("mklfa10"))


            Next ii

        Catch ex As Exception
            MsgBox(ex.Message, 48 + 0, "DorroRio - A2490")
        End Try
    End Sub

    Sub Lode_comb20()
        Try
            ToolStripComboBox3.Items.Clear()

            ' AND binds before OR, so an employee with agent '1' is listed when taa82 is the given
            ' branch, the all-branches value, or empty.
            strSQL4 = "select * from employee where taa82 = @branch and agent = '1' or taa82 ='كل الفروع' and agent = '1' or taa82 ='' and agent = '1' "

            data_adapter4 = New SqlDataAdapter(strSQL4, CSUD)
            ' A null reselbox is sent as an empty string.
            data_adapter4.SelectCommand.Parameters.AddWithValue("@branch", If(reselbox, ""))
            data_set4 = New DataSet
            data_adapter4.Fill(data_set4)

            kk4 = data_set4.Tables(0).Rows.Count - 1


            For ii = "0" To kk4
                data_row4 = data_set4.Tables(0).Rows(ii)
                If ii = "0" Then
                    ToolStripComboBox3.Items.Add("")
                End If
                ToolStripComboBox3.Items.Add(data_row4("ename"))

            Next ii

        Catch ex As Exception
            MsgBox(ex.Message, 48 + 0, "DorroRio - A2491")
        End Try
    End Sub

End Class
