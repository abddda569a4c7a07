' Loads lookup lists from SQL Server tables into the form's combo boxes (accounts, currencies,
' branches, stores, mklfa entries and agent employees) and checks the store names in DataGridView1
' against the stores1 table. The loaders share form-level adapter, dataset, row and counter
' fields, and each call replaces them, so a loader's results must be read before the next loader
' runs. Each loader clears its boxes, fills a DataSet, then walks rows 0 to Rows.Count - 1. Any
' exception is caught and shown in a message box whose caption carries a code unique to that
' loader. Chek_store falls back to ComboBox2's text, which Lode_comb2 fills.
Imports System.Data.SqlClient

Partial Public Class Form251
    Inherits System.Windows.Forms.Form

    Friend WithEvents Column10 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ComboBox8 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox7 As System.Windows.Forms.ComboBox

    ''' <summary>
    ''' Used only by ToolStripCombo2 for the drarador026 query, with query13, data_row13 and kk13.
    ''' </summary>
    Dim data_adapter13 As SqlDataAdapter

    Dim data_row13 As DataRow
    Dim data_row4 As DataRow
    Dim kk13 As Integer
    ''' <summary>
    ''' Set by Lode_comb2 to the sname of the last store row; that row is the one with the highest
    ''' sdef.
    ''' </summary>
    Dim selp1 As String

    Dim query13 As String
    Dim ii As Integer
    ''' <summary>
    ''' branch_A and branch_e hold the taa01 and taa02 values that ToolStripCombo2 preselects.
    ''' </summary>
    Dim branch_A As String
    Dim branch_e As String
    Dim j As Integer

    ''' <summary>
    ''' Each grid row from 0 to cr11 is checked, so the grid must have at least cr11 + 1 rows. Every
    ''' row runs its own parameterized stores1 lookup.
    ''' </summary>
    Public Sub Chek_store()
        Dim data_set As New DataSet
        Dim strSQL As String
        Dim namm As String
        Dim kkl As Integer
        ' The string "0" converts implicitly to the integer 0, so the loop starts at the first
        ' grid row.
        For j = "0" To cr11
            namm = DataGridView1.Rows(j).Cells("Column11").Value
            strSQL = "select * from stores1 where sname = @sname "
            Dim data_adapter As SqlDataAdapter = New SqlDataAdapter(strSQL, CSUD)
            data_adapter.SelectCommand.Parameters.AddWithValue("@sname", If(namm, ""))
            data_set = New DataSet
            data_adapter.Fill(data_set)
            ' kkl is the match count minus one, so 0 means exactly one store has that name.
            kkl = data_set.Tables(0).Rows.Count - 1

            ' Only an exact single match keeps the cell. If there are no matches (kkl = -1) or two
            ' matches (kkl = 1), the cell is overwritten with ComboBox2's trimmed text.
            If kkl = 0 Then
                Dim kkl1 As Double = kkl
                kkl1 = "0"
            Else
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
            ' Takes treetable rows with aend '3' and cchek '0', ordered by fraction, and adds the
            ' same acom value to both boxes. This keeps the two lists index-aligned.
            strSQL1 = "select * from treetable where aend = '3' AND cchek = '0' order by fraction "


            data_adapter2 = New SqlDataAdapter(strSQL1, CSUD)
            data_set2 = New DataSet
            data_adapter2.Fill(data_set2)
            kk1 = data_set2.Tables(0).Rows.Count - 1
            ' With no rows, kk1 is -1 and the loop body never runs, so both boxes stay empty.
            For i = "0" To kk1
                data_row = data_set2.Tables(0).Rows(i)
                ComboBox7.Items.Add(data_row("acom"))
                ComboBox8.Items.Add(data_row("acom"))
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

            ' SQL binds AND tighter than OR. The filter therefore accepts three pairs: (aend 3,
            ' cchek 0), (aend 1, cchek 0) and (aend 1, cchek 1).
            strSQL1 = "select * from treetable where aend = '3' AND cchek = '0' or aend = '1' AND cchek = '0' or aend = '1' AND cchek = '1' order by fraction "


            data_adapter2 = New SqlDataAdapter(strSQL1, CSUD)
            data_set2 = New DataSet
            data_adapter2.Fill(data_set2)
            kk1 = data_set2.Tables(0).Rows.Count - 1
            For i = "0" To kk1
                data_row = data_set2.Tables(0).Rows(i)
                ComboBox9.Items.Add(data_row("acom"))
                ComboBox10.Items.Add(data_row("acom"))
                ComboBox15.Items.Add(data_row("acom"))
                ComboBox22.Items.Add(data_row("acom"))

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
            ' ComboBox3 gets cname and ComboBox11 gets unite from the same row, so equal indexes
            ' in the two boxes refer to one currency.
            For i As Integer = "0" To kk
                data_row = data_set.Tables(0).Rows(i)
                ComboBox3.Items.Add(data_row("cname"))
                ComboBox11.Items.Add(data_row("unite"))
            Next
            ' Each If shows the named value when it is non-empty, otherwise its fallback, and both
            ' write ComboBox3.Text.
            If bas61 = "" Then
                ComboBox3.Text = bas42
            Else
                ComboBox3.Text = bas61
            End If
            If bas377 = "" Then
                ComboBox3.Text = bas376
            Else
                ComboBox3.Text = bas377
            End If


        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2489")
        End Try
    End Sub
    Public Sub ToolStripCombo2()
        Try
            Dim lname As String
            ToolStripComboBox2.Items.Clear()
            ToolStripComboBox4.Items.Clear()
            ComboBox23.Items.Clear()

            query13 = "select * from drarador026 "
            data_adapter13 = New SqlDataAdapter(query13, CSUD)
            data_set13 = New DataSet
            data_adapter13.Fill(data_set13)
            kk13 = data_set13.Tables(0).Rows.Count - 1

            ' ToolStripComboBox2 (taa01) and ToolStripComboBox4 (taa02) are filled in step. Lname
            ' keeps the taa02 of the row whose taa01 equals bas245.
            For i As Integer = "0" To kk13
                data_row13 = data_set13.Tables(0).Rows(i)
                ToolStripComboBox2.Items.Add(data_row13("taa01"))
                ' The fixed literal goes first in ComboBox23, and only when at least one row
                ' exists. Lode_comb20 matches the same literal in employee.taa82.
                If i = 0 Then
                    ComboBox23.Items.Add("كل الفروع")
                End If
                ComboBox23.Items.Add(data_row13("taa01"))
                ToolStripComboBox4.Items.Add(data_row13("taa02"))
                If data_row13("taa01") = bas245 Then
                    lname = data_row13("taa02")
                End If
            Next
            ComboBox23.Text = "كل الفروع"
            ' A non-empty bas245 selects that branch and its taa02 name. Otherwise the first row's
            ' values are used. With no rows, Items(0) raises, and the Catch reports it.
            If bas245 <> "" Then
                ToolStripComboBox2.Text = bas245
                branch_A = bas245
                ToolStripComboBox4.Text = lname
                branch_e = lname
            Else
                ToolStripComboBox2.Text = ToolStripComboBox2.Items(0)
                branch_A = ToolStripComboBox2.Items(0)
                ToolStripComboBox4.Text = ToolStripComboBox4.Items(0)
                branch_e = ToolStripComboBox4.Items(0)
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
            ' A single-space entry always leads the list, even when no treetable1 row has mchek 3.
            ComboBox5.Items.Add(" ")
            For i = "0" To kk1
                data_row1 = data_set1.Tables(0).Rows(i)
                ComboBox5.Items.Add(data_row1("mcom"))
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
            ' With no stores at all, the user is told, stor is set to "1" and Form62 is shown. The
            ' sub exits before any list is filled.
            If kk2 < 0 Then

                MsgBox("عذراً يجب تعريف مستودعات ", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
                Dim form11 As New Form62
                Me.Close()
                stor = "1"
                form11.Show()
                Exit Sub
            End If
            For i = "0" To kk2
                data_row2 = data_set2.Tables(0).Rows(i)
                ComboBox2.Items.Add(data_row2("sname"))
                ComboBox13.Items.Add(data_row2("sname1"))

            Next
            ' The default is the last row of the ascending sdef order. For stores with sdef 1, 2
            ' and 3, the sdef 3 row supplies selp1 and both box texts.
            data_row2 = data_set2.Tables(0).Rows(kk2)
            selp1 = data_row2("sname")
            If selp.Trim = "" Then
                ComboBox2.Text = selp1
                ComboBox13.Text = data_row2("sname1")
            Else
                ' A non-blank selp is shown first, then looked up again. ComboBox13 gets sname1
                ' only when exactly one store matches (kk2 = 0).
                ComboBox2.Text = selp
                strSQL2 = "select * from stores1 where sname = @sname"
                data_adapter2 = New SqlDataAdapter(strSQL2, CSUD)
                data_adapter2.SelectCommand.Parameters.AddWithValue("@sname", selp)
                data_set2 = New DataSet
                data_adapter2.Fill(data_set2)
                kk2 = data_set2.Tables(0).Rows.Count - 1
                If kk2 = "0" Then
                    data_row2 = data_set2.Tables(0).Rows(kk2)
                    ComboBox2.Text = data_row2("sname")
                    ComboBox13.Text = data_row2("sname1")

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
            ' A blank entry is added to both boxes before the first row, so an empty result leaves
            ' them empty. Otherwise index 0 is blank and mklfa2 and mklfa10 stay aligned.
            For ii = "0" To kk2
                data_row2 = data_set2.Tables(0).Rows(ii)
                If ii = "0" Then
                    ComboBox19.Items.Add("")
                    ComboBox20.Items.Add("")
                End If
                ComboBox19.Items.Add(data_row2("mklfa2"))
                ComboBox20.Items.Add(data_row2("mklfa10"))
            Next

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2490")
        End Try
    End Sub
    Public Sub Lode_comb20()
        Try
            ToolStripComboBox3.Items.Clear()
            ' Each OR branch carries agent = '1'. The query returns agents whose taa82 is the
            ' reselbox branch, the fixed all-branches literal, or empty. A Nothing reselbox is
            ' sent as an empty string.
            strSQL4 = "select * from employee where taa82 = @branch and agent = '1' or taa82 ='كل الفروع' and agent = '1' or taa82 ='' and agent = '1' "
            data_adapter4 = New SqlDataAdapter(strSQL4, CSUD)
            data_adapter4.SelectCommand.Parameters.AddWithValue("@branch", If(reselbox, ""))
            data_set4 = New DataSet
            data_adapter4.Fill(data_set4)
            kk4 = data_set4.Tables(0).Rows.Count - 1
            For ii = "0" To kk4
                data_row4 = data_set4.Tables(0).Rows(ii)
                ' The blank lead entry appears only when at least one agent is returned.
                If ii = "0" Then
                    ToolStripComboBox3.Items.Add("")
                End If
                ToolStripComboBox3.Items.Add(data_row4("ename"))

            Next

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2491")
        End Try
    End Sub

End Class
