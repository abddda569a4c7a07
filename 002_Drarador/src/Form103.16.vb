' Loads the lookup lists for a form's combo boxes from SQL Server tables and checks the store
' names entered in its grid. Each Lode_ routine clears its boxes, fills a new DataSet through a
' SqlDataAdapter built on CSUD, and adds one column per row, often filling two boxes in the same
' order so that matching indexes line up. ToolStripCombo2 also chooses the current branch pair,
' and Lode_comb2 chooses the default store. Chek_store reads ComboBox2's text, so it depends on
' Lode_comb2 having filled that box first. Exceptions are caught and shown in a message box
' together with a code.
Imports System.Data.SqlClient

Partial Public Class Form103
    Inherits System.Windows.Forms.Form

    Friend WithEvents Column10 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ComboBox8 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox7 As System.Windows.Forms.ComboBox

    ''' <summary>
    ''' Adapter, data set, current row and last-row index, used only by ToolStripCombo2 to load the
    ''' branch table.
    ''' </summary>
    Dim data_adapter13 As SqlDataAdapter
    Dim data_set13 As DataSet
    Dim data_row13 As DataRow
    Dim data_row4 As DataRow
    Dim kk13 As Integer
    ''' <summary>
    ''' Name from the last store row read by Lode_comb2, which becomes the default when selp is
    ''' blank.
    ''' </summary>
    Dim selp1 As String
    Dim query13 As String
    ''' <summary>
    ''' Loop index shared by Lode_comb19 and Lode_comb20, so after either one runs it still holds
    ''' its last value.
    ''' </summary>
    Dim ii As Integer

    ''' <summary>
    ''' Branch name (taa01) and its matching taa02 value, set by ToolStripCombo2.
    ''' </summary>
    Dim branch_A, branch_e As String
    ''' <summary>
    ''' Row counter for Chek_store. It is a form field, so it is reset to 0 at the start of every
    ''' call.
    ''' </summary>
    Dim j As Integer

    ''' <summary>
    ''' Looks up each grid row's Column11 store name in stores1. A name that matches exactly one
    ''' store is left unchanged, and a name that matches none or several is replaced with the store
    ''' selected in ComboBox2.
    ''' </summary>
    Public Sub Chek_store()
        Dim mySelectQuery As String
        Dim dtstor As New DataSet
        Dim w8 As String
        Dim ff7901 As Integer
        j = "0"
        cr11 = DataGridView1.Rows.Count - 1
        While j <= cr11
            w8 = DataGridView1.Rows(j).Cells("Column11").Value
            mySelectQuery = "select * from stores1 where sname = @sname "
            Dim Cmd8 As New SqlDataAdapter(mySelectQuery, CSUD)
            ' A null cell is passed as an empty string, so the parameter always has a value.
            Cmd8.SelectCommand.Parameters.AddWithValue("@sname", If(w8, ""))
            dtstor = New DataSet
            Cmd8.Fill(dtstor)
            ' The row count minus one, so 0 means exactly one match and -1 means none.
            ff7901 = dtstor.Tables(0).Rows.Count - 1
            If ff7901 = 0 Then
                Dim ff7901B As Double
                ff7901B = ff7901
                ff7901B = "0"
            Else
                ' For example, an unknown name gives a count of 0, so ff7901 is -1 and the cell
                ' takes ComboBox2's trimmed text.
                DataGridView1.Rows(j).Cells("Column11").Value = ComboBox2.Text.Trim
            End If
            j = j + 1
        End While
    End Sub

    Private Sub ToolStripButton5_Click(sender As Object, e As EventArgs) Handles ToolStripButton5.Click
        Me.Close()

    End Sub

    ''' <summary>
    ''' Fills ComboBox7 and ComboBox8 with the same acom values in fraction order, so an index means
    ''' the same row in both boxes.
    ''' </summary>
    Public Sub Lode_comb()
        Try
            ComboBox7.Items.Clear()
            ComboBox8.Items.Clear()

            strSQL1 = "select * from treetable where aend = '3' AND cchek = '0' order by fraction "
            data_adapter2 = New SqlDataAdapter(strSQL1, CSUD)
            data_set2 = New DataSet
            data_adapter2.Fill(data_set2)
            kk1 = data_set2.Tables(0).Rows.Count - 1
            For i = "0" To kk1 Step 1
                data_row = data_set2.Tables(0).Rows(i)

                ComboBox7.Items.Add(data_row("acom"))
                ComboBox8.Items.Add(data_row("acom"))

            Next i
        Catch ex As Exception

            MsgBox(ex.Message, 48, "DorroRio - A2488")
        End Try
    End Sub
    Public Sub Lode_comb9()

        Try
            ComboBox9.Items.Clear()
            ComboBox10.Items.Clear()
            ComboBox15.Items.Clear()
            ComboBox22.Items.Clear()

            ' AND binds tighter than OR, so this returns rows with aend 3 and cchek 0, plus rows
            ' with aend 1 and cchek 0 or 1.
            strSQL1 = "select * from treetable where aend = '3' AND cchek = '0' or aend = '1' AND cchek = '0' or aend = '1' AND cchek = '1' order by fraction "
            data_adapter2 = New SqlDataAdapter(strSQL1, CSUD)
            data_set2 = New DataSet
            data_adapter2.Fill(data_set2)
            kk1 = data_set2.Tables(0).Rows.Count - 1
            For i = "0" To kk1 Step 1
                data_row = data_set2.Tables(0).Rows(i)
                ComboBox9.Items.Add(data_row("acom"))
                ComboBox10.Items.Add(data_row("acom"))
                ComboBox15.Items.Add(data_row("acom"))
                ComboBox22.Items.Add(data_row("acom"))

            Next i
        Catch ex As Exception
            MsgBox(ex.Message, 48, "DorroRio - A2555")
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
            For j As Integer = "0" To kk Step 1
                data_row = data_set.Tables(0).Rows(j)
                ComboBox3.Items.Add(data_row("cname"))
                ComboBox11.Items.Add(data_row("unite"))
            Next j
            ' bas61 is used when it is non-empty, and bas42 otherwise. ComboBox11 follows the same
            ' rule with bas377 and bas376.
            If bas61 = "" Then
                Me.ComboBox3.Text = bas42
            Else
                Me.ComboBox3.Text = bas61
            End If
            If bas377 = "" Then
                Me.ComboBox11.Text = bas376
            Else
                Me.ComboBox11.Text = bas377
            End If
        Catch ex As Exception
            MsgBox(ex.Message, 48, "DorroRio - A2489")
        End Try
    End Sub

    ''' <summary>
    ''' Fills the two branch tool-strip boxes in parallel from drarador026 (taa01 and taa02) and
    ''' fills ComboBox23 for filtering. It then selects bas245's branch, or the first row when
    ''' bas245 is empty, and copies that choice into branch_A and branch_e.
    ''' </summary>
    Public Sub ToolStripCombo2()
        Dim xmdz As String
        Try
            Me.ToolStripComboBox2.Items.Clear()
            ToolStripComboBox4.Items.Clear()
            ComboBox23.Items.Clear()
            query13 = "select * from drarador026 "
            data_adapter13 = New SqlDataAdapter(query13, CSUD)
            data_set13 = New DataSet
            data_adapter13.Fill(data_set13)
            kk13 = data_set13.Tables(0).Rows.Count - 1
            For i As Integer = 0 To kk13 Step 1
                data_row13 = data_set13.Tables(0).Rows(i)
                ToolStripComboBox2.Items.Add(data_row13("taa01"))
                If i = 0 Then
                    ComboBox23.Items.Add("كل الفروع")
                End If
                ComboBox23.Items.Add(data_row13("taa01"))
                ToolStripComboBox4.Items.Add(data_row13("taa02"))
                ' Keeps the taa02 of the row whose taa01 equals bas245. If no row matches, xmdz
                ' stays Nothing and ToolStripComboBox4 gets no real selection.
                If data_row13("taa01") = bas245 Then
                    xmdz = data_row13("taa02")
                End If
            Next i
            ComboBox23.Text = "كل الفروع"
            If bas245 <> "" Then
                ToolStripComboBox2.Text = bas245
                branch_A = bas245
                ToolStripComboBox4.Text = xmdz
                branch_e = xmdz
            Else
                ' When the table is empty, Items(0) throws, the catch shows A3225, and branch_A
                ' and branch_e keep their earlier values.
                ToolStripComboBox2.Text = ToolStripComboBox2.Items(0)
                branch_A = ToolStripComboBox2.Items(0)
                ToolStripComboBox4.Text = ToolStripComboBox4.Items(0)
                branch_e = ToolStripComboBox4.Items(0)
            End If
        Catch ex As Exception
            MsgBox(ex.Message, 48, "DorroRio - A3225")
        End Try
    End Sub

    ''' <summary>
    ''' Fills ComboBox5 with a single-space entry first, then the mcom values of treetable1 rows
    ''' with mchek 3, in mfraction order.
    ''' </summary>
    Public Sub Lode_comb5()
        Try
            Me.ComboBox5.Items.Clear()
            strSQL1 = "select * from treetable1 where mchek = 3 order by mfraction asc"
            data_adapter2 = New SqlDataAdapter(strSQL1, CSUD)
            data_set1 = New DataSet
            data_adapter2.Fill(data_set1)
            kk1 = data_set1.Tables(0).Rows.Count - 1
            Me.ComboBox5.Items.Add(" ")
            For i = "0" To kk1 Step 1
                data_row1 = data_set1.Tables(0).Rows(i)
                Me.ComboBox5.Items.Add(data_row1("mcom"))
            Next i
        Catch ex As Exception
            MsgBox(ex.Message, 48, "DorroRio - A1124")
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
            ' When no store is defined, the user is warned, this form is closed, stor is set to 1,
            ' Form62 is opened, and no boxes are filled.
            If kk2 < 0 Then
                MsgBox("عذراً يجب تعريف مستودعات ", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
                Dim mk89 As New Form62
                Me.Close()
                stor = 1
                mk89.Show()
                Exit Sub
            Else
                For i = "0" To kk2 Step 1
                    data_row2 = data_set2.Tables(0).Rows(i)
                    ComboBox2.Items.Add(data_row2("sname"))
                    ComboBox13.Items.Add(data_row2("sname1"))
                Next i
                ' The query sorts sdef in ascending order, so the last row, the one with the
                ' highest sdef, supplies the default store.
                data_row2 = data_set2.Tables(0).Rows(kk2)
                selp1 = data_row2("sname")
                If selp.Trim = "" Then
                    Me.ComboBox2.Text = selp1
                    Me.ComboBox13.Text = data_row2("sname1")

                Else
                    Me.ComboBox2.Text = selp
                    ' Looks selp up again. Only an exact single match sets both boxes. With no
                    ' match, ComboBox2 keeps selp and ComboBox13 is not set.
                    strSQL2 = "select * from stores1 where sname = @sname"
                    data_adapter2 = New SqlDataAdapter(strSQL2, CSUD)
                    data_adapter2.SelectCommand.Parameters.AddWithValue("@sname", selp)
                    data_set2 = New DataSet
                    data_adapter2.Fill(data_set2)
                    kk2 = data_set2.Tables(0).Rows.Count - 1
                    If kk2 = "0" Then
                        data_row2 = data_set2.Tables(0).Rows(kk2)
                        Me.ComboBox2.Text = data_row2("sname")
                        Me.ComboBox13.Text = data_row2("sname1")
                    End If
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message, 48, "DorroRio - A2492")
        End Try
    End Sub
    ''' <summary>
    ''' Fills ComboBox19 with mklfa2 and ComboBox20 with mklfa10 from mklfa rows with mklfa8 = 1,
    ''' keeping both lists in the same order.
    ''' </summary>
    Public Sub Lode_comb19()
        Try
            ComboBox19.Items.Clear()
            combobox20.items.clear()
            strSQL2 = "select * from mklfa where mklfa8 =1 order by mklfa2 asc"
            data_adapter2 = New SqlDataAdapter(strSQL2, CSUD)
            data_set2 = New DataSet
            data_adapter2.Fill(data_set2)
            kk2 = data_set2.Tables(0).Rows.Count - 1
            For ii = "0" To kk2 Step 1
                data_row2 = data_set2.Tables(0).Rows(ii)
                ' The blank entry is added only on the first row, so an empty result leaves both
                ' lists empty with no blank entry.
                If ii = 0 Then

                    ComboBox19.Items.Add("")
                    ComboBox20.Items.Add("")
                End If
                ComboBox19.Items.Add(data_row2("mklfa2"))
                ComboBox20.Items.Add(data_row2("mklfa10"))

            Next ii


        Catch ex As Exception
            MsgBox(ex.Message, 48, "DorroRio - A2490")
        End Try
    End Sub
    Public Sub Lode_comb20()
        Try
            ToolStripComboBox3.Items.Clear()
            ' Through AND/OR precedence, this returns agents whose taa82 is the current branch,
            ' the all-branches entry, or an empty string.
            strSQL4 = "select * from employee where taa82 = @taa82 and agent = '1' or taa82 ='كل الفروع' and agent = '1' or taa82 ='' and agent = '1' "
            data_adapter4 = New SqlDataAdapter(strSQL4, CSUD)
            ' A null reselbox is passed as an empty string, which then matches only the agents
            ' with an empty taa82.
            data_adapter4.SelectCommand.Parameters.AddWithValue("@taa82", If(reselbox, ""))
            data_set4 = New DataSet
            data_adapter4.Fill(data_set4)
            kk4 = data_set4.Tables(0).Rows.Count - 1
            For ii = "0" To kk4 Step 1
                data_row4 = data_set4.Tables(0).Rows(ii)
                If ii = 0 Then

                    ToolStripComboBox3.Items.Add("")
                End If
                ToolStripComboBox3.Items.Add(data_row4("ename"))

            Next ii

        Catch ex As Exception
            MsgBox(ex.Message, 48, "DorroRio - A2491")
        End Try
    End Sub
End Class
