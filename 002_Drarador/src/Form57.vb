' Lists the databases a user may open, taken from the data_base table, and lets the user pick one.
' It then copies that database's account tree and its drarador027 rows through the insert helpers.
' Form57_Load fills ListView1 once, filtered by tarkhname and the acc_code fields, and TextBox1
' narrows the list to a single dba10 code. Selecting a row builds CSSD from that row's dname, and
' dali_hesab and dali_adress read from CSSD, so a row must be selected before either copy runs.
' The numbered field groups each hold one query's adapter, dataset, current row, SQL text and last
' row index.
Imports System.Data.SqlClient

Partial Public Class Form57
    Inherits Form

    ''' <summary>
    ''' Column 0 holds dname and the first subitem holds comp; ListView1_SelectedIndexChanged reads
    ''' them back by those indexes, so the column order must stay as filled.
    ''' </summary>
    Friend WithEvents ListView1 As ListView
    Friend WithEvents ProgressBar1 As ProgressBar
    Friend WithEvents RadioButton18 As RadioButton
    Friend WithEvents RadioButton19 As RadioButton
    Friend WithEvents DateTimePicker2 As DateTimePicker
    Friend WithEvents DateTimePicker1 As DateTimePicker
    Friend WithEvents RadioButton23 As RadioButton
    Friend WithEvents Label9 As Label
    Friend WithEvents Label8 As Label
    Friend WithEvents RadioButton31 As RadioButton
    Friend WithEvents RadioButton30 As RadioButton
    Friend WithEvents ComboBox5 As ComboBox
    Friend WithEvents TextBox1 As TextBox
    Friend WithEvents TextBox2 As TextBox
    Friend WithEvents RadioButton33 As RadioButton
    Friend WithEvents RadioButton34 As RadioButton

    ''' <summary>
    ''' Holds the ListViewItem added most recently, so that the fill loops can attach its comp
    ''' subitem.
    ''' </summary>
    Dim Item As ListViewItem
    ''' <summary>
    ''' Suffix 10 is the data_base list, 11 the treetable read through CSUD, 12 the treetable read
    ''' through CSSD, 13 drarador027 and 20 drarador026.
    ''' </summary>
    Private data_adapter20 As SqlDataAdapter
    Private data_adapter13 As SqlDataAdapter
    Private data_adapter12 As SqlDataAdapter
    Private data_adapter11 As SqlDataAdapter
    Private data_adapter10 As SqlDataAdapter
    Private data_set20 As DataSet
    Private data_set13 As DataSet
    Private data_set12 As DataSet
    Private data_set11 As DataSet
    Private data_set10 As DataSet
    Private data_row20 As DataRow
    Private data_row13 As DataRow
    Private data_row12 As DataRow
    Private data_row11 As DataRow
    Private data_row10 As DataRow
    ''' <summary>
    ''' Each query is rebuilt before it runs, so these strings keep only the text of the last run of
    ''' their group.
    ''' </summary>
    Private strSQL20 As String
    Private strSQL13 As String
    Private strSQL12 As String
    Private strSQL11 As String
    Private strSQL10 As String
    Dim er1 As String
    Dim er2 As String
    ''' <summary>
    ''' en1 takes the comp subitem and en2 the dname of the selected row; en2 also becomes the
    ''' catalog name in CSSD.
    ''' </summary>
    Dim en1 As String
    Dim en2 As String
    ''' <summary>
    ''' Built only in ListView1_SelectedIndexChanged and separate from CSDD, which the list queries
    ''' use; the copy routines read their source through this one.
    ''' </summary>
    Dim CSSD As String
    ''' <summary>
    ''' Each kk field holds Rows.Count - 1, so an empty table gives -1 and the For loop that uses it
    ''' runs zero times.
    ''' </summary>
    Dim kk20 As Integer
    Dim kk13 As Integer
    Dim kk12 As Integer
    Dim kk11 As Integer
    Dim kk10 As Integer
    ''' <summary>
    ''' One counter shared by the fill loops of both list handlers and both copy routines; none of
    ''' them calls another, so their loops never nest over it.
    ''' </summary>
    Dim i5 As Integer
    ''' <summary>
    ''' Refills ListView1 with the data_base rows whose dba10 equals the trimmed text, after
    ''' checking that the user may see that code.
    ''' </summary>
    Private Sub TextBox1_TextChanged(sender As Object, e As EventArgs) Handles TextBox1.TextChanged
        Try
            ' Only trimmed text longer than five characters triggers a search. For example,
            ' "12345" leaves the list untouched, while "123456" clears it and queries.
            If TextBox1.Text.Trim.Length <= 5 Then Exit Sub
            ListView1.Items.Clear()

            If TextBox1.Text.Trim = "" Then
                If tarkhname = "Master" Or tarkhname = "سامي خليل" Then
                    strSQL10 = "select * from data_base order by dname"
                Else
                    If c_code = 1 Then
                        strSQL10 = "Select * from data_base where dba10 ='" + acc_code + "' order by dname"
                    ElseIf c_code = 2 Then
                        strSQL10 = "Select * from data_base where dba10 ='" + acc_code + "' or dba10 ='" + acc_code1 + "' order by dname"
                    ElseIf c_code = 3 Then
                        strSQL10 = "Select * from data_base where dba10 ='" + acc_code + "' or dba10 ='" + acc_code1 + "' or dba10 ='" + acc_code2 + "' order by dname"
                    ElseIf c_code = 4 Then
                        strSQL10 = "Select * from data_base where dba10 ='" + acc_code + "' or dba10 ='" + acc_code1 + "' or dba10 ='" + acc_code2 + "' or dba10 ='" + acc_code3 + "' order by dname"
                    ElseIf c_code = 5 Then
                        strSQL10 = "Select * from data_base where dba10 ='" + acc_code + "' or dba10 ='" + acc_code1 + "' or dba10 ='" + acc_code2 + "' or dba10 ='" + acc_code3 + "' or dba10 ='" + acc_code4 + "' order by dname"
                    ElseIf c_code = 6 Then
                        strSQL10 = "Select * from data_base where dba10 ='" + acc_code + "' or dba10 ='" + acc_code1 + "' or dba10 ='" + acc_code2 + "' or dba10 ='" + acc_code3 + "' or dba10 ='" + acc_code4 + "' or dba10 ='" + acc_code5 + "' order by dname"
                    ElseIf c_code = 7 Then
                        strSQL10 = "Select * from data_base where dba10 ='" + acc_code + "' or dba10 ='" + acc_code1 + "' or dba10 ='" + acc_code2 + "' or dba10 ='" + acc_code3 + "' or dba10 ='" + acc_code4 + "' or dba10 ='" + acc_code5 + "' or dba10 ='" + acc_code6 + "' order by dname"
                    ElseIf c_code = 8 Then
                        strSQL10 = "Select * from data_base where dba10 ='" + acc_code + "' or dba10 ='" + acc_code1 + "' or dba10 ='" + acc_code2 + "' or dba10 ='" + acc_code3 + "' or dba10 ='" + acc_code4 + "' or dba10 ='" + acc_code5 + "' or dba10 ='" + acc_code6 + "' or dba10 ='" + acc_code7 + "' order by dname"
                    ElseIf c_code = 9 Then
                        strSQL10 = "Select * from data_base where dba10 ='" + acc_code + "' or dba10 ='" + acc_code1 + "' or dba10 ='" + acc_code2 + "' or dba10 ='" + acc_code3 + "' or dba10 ='" + acc_code4 + "' or dba10 ='" + acc_code5 + "' or dba10 ='" + acc_code6 + "' or dba10 ='" + acc_code7 + "' or dba10 ='" + acc_code8 + "' order by dname"
                    ElseIf c_code = 10 Then
                        strSQL10 = "Select * from data_base where dba10 ='" + acc_code + "' or dba10 ='" + acc_code1 + "' or dba10 ='" + acc_code2 + "' or dba10 ='" + acc_code3 + "' or dba10 ='" + acc_code4 + "' or dba10 ='" + acc_code5 + "' or dba10 ='" + acc_code6 + "' or dba10 ='" + acc_code7 + "' or dba10 ='" + acc_code8 + "' order or dba10 ='" + acc_code9 + "' order by dname"

                    End If
                End If
            Else
                ' A user held to account codes finds only the files of the codes that Form57_Load lists for him.
                Dim codes() As String = {acc_code, acc_code1, acc_code2, acc_code3, acc_code4, acc_code5, acc_code6, acc_code7, acc_code8, acc_code9, acc_code10, acc_code11, acc_code12, acc_code13}
                ' The If clamps c_code to 1..14 before Take. For example, c_code = 3 checks
                ' acc_code, acc_code1 and acc_code2, and a c_code of 0 or 20 checks acc_code
                ' alone. A refused code exits after the Clear above, so the list stays empty.
                If tarkhname <> "Master" And tarkhname <> "سامي خليل" And Not codes.Take(If(c_code >= 1 And c_code <= 14, c_code, 1)).Contains(TextBox1.Text.Trim) Then Exit Sub
                ' This is the only query here that carries the @dba10 placeholder; the typed code
                ' is sent as a parameter value, not spliced into the SQL text.
                strSQL10 = "Select * from data_base where dba10 = @dba10 order by dname"
            End If

            data_adapter10 = New SqlDataAdapter(strSQL10, CSDD)
            ' Binds @dba10 only when there is search text, which is the one case that selected the
            ' parameterized query.
            If TextBox1.Text.Trim <> "" Then
                data_adapter10.SelectCommand.Parameters.AddWithValue("@dba10", TextBox1.Text.Trim)
            End If
            data_set10 = New DataSet
            data_adapter10.Fill(data_set10)
            ' With no matching rows, kk10 is -1, and the list stays cleared.
            kk10 = data_set10.Tables(0).Rows.Count - 1

            For i5 = 0 To kk10
                data_row10 = data_set10.Tables(0).Rows(i5)
                er1 = data_row10("dname").ToString.Trim
                er2 = data_row10("comp").ToString.Trim
                ' Each row becomes a two-column entry, dname as the item text and comp as its
                ' subitem.
                Item = ListView1.Items.Add(er1)
                Item.SubItems.Add(er2)
            Next
            Dim rowColor As Integer = 1
            ' Colouring sits in its own Try, so an error there is dropped silently and the rows
            ' already added stay shown. Even indexes get Lavender and odd ones White, so rows 0, 2
            ' and 4 are Lavender.
            Try

                For I = 0 To ListView1.Items.Count - 1 'Loop through listview
                    If rowColor = 1 Then 'if value of color =1
                        ListView1.Items(I).BackColor = Color.Lavender                   'Set the color of alternate line as Lavender
                        rowColor = 2 'Change value of color to 2, then loop again for other item.
                    ElseIf rowColor = 2 Then
                        ListView1.Items(I).BackColor = Color.White                      'Set the color of alternate item to white
                        rowColor = 1
                    End If
                Next
                rowColor = 1
            Catch ex As Exception

            End Try
        Catch ex As Exception
            ' Each handler shows its own caption code (A5212, A1556, A5213, A1558, A1553), which
            ' tells which routine raised the message.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A5212")
        End Try
    End Sub
    ''' <summary>
    ''' Both handlers of this pair test the two buttons' states rather than the sender, so either
    ''' event leaves the same result. If neither button is checked, TextBox2 keeps its current
    ''' enabled state.
    ''' </summary>
    Private Sub RadioButton33_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButton33.CheckedChanged
        If RadioButton33.Checked = True Then
            TextBox2.Enabled = False
        ElseIf RadioButton34.Checked = True Then
            TextBox2.Enabled = True
        End If
    End Sub

    Private Sub RadioButton34_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButton34.CheckedChanged
        If RadioButton33.Checked = True Then
            TextBox2.Enabled = False
            ' When RadioButton33 is on, this handler also writes 1 into TextBox2; the Integer
            ' becomes the text "1" through implicit conversion.
            TextBox2.Text = 1
        ElseIf RadioButton34.Checked = True Then
            TextBox2.Enabled = True
        End If
    End Sub
    ''' <summary>
    ''' The date pickers are enabled only while RadioButton19 is checked; with RadioButton18 checked
    ''' both are disabled together.
    ''' </summary>
    Private Sub RadioButton18_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButton18.CheckedChanged
        If RadioButton18.Checked = True Then
            DateTimePicker1.Enabled = False
            DateTimePicker2.Enabled = False
        ElseIf RadioButton19.Checked = True Then
            DateTimePicker1.Enabled = True
            DateTimePicker2.Enabled = True
        End If
    End Sub
    Private Sub RadioButton19_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButton19.CheckedChanged
        If RadioButton18.Checked = True Then
            DateTimePicker1.Enabled = False
            DateTimePicker2.Enabled = False
        ElseIf RadioButton19.Checked = True Then
            DateTimePicker1.Enabled = True
            DateTimePicker2.Enabled = True
        End If
    End Sub
    ''' <summary>
    ''' ComboBox5 holds the branch list that the selection handler loads, and it can be used only
    ''' while RadioButton31 is checked.
    ''' </summary>
    Private Sub RadioButton30_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButton30.CheckedChanged
        If RadioButton30.Checked = True Then
            ComboBox5.Enabled = False
        ElseIf RadioButton31.Checked = True Then
            ComboBox5.Enabled = True
        End If
    End Sub
    Private Sub RadioButton31_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButton31.CheckedChanged
        If RadioButton30.Checked = True Then
            ComboBox5.Enabled = False
        ElseIf RadioButton31.Checked = True Then
            ComboBox5.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Clearing TextBox1 raises TextChanged, but an empty text is under the six-character limit
    ''' there, so the list currently shown is kept.
    ''' </summary>
    Private Sub Label11_Click(sender As Object, e As EventArgs) Handles Label11.Click
        TextBox1.Text = ""
    End Sub

    ''' <summary>
    ''' Fills ListView1 once when the form opens. It does not clear the list first, relying on the
    ''' list being empty at that point.
    ''' </summary>
    Private Sub Form57_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            ' These two tarkhname values see every data_base row. Every other user is limited to
            ' the dba10 codes in acc_code through acc_code13, chosen by c_code.
            If tarkhname = "Master" Or tarkhname = "سامي خليل" Then
                strSQL10 = "select * from data_base order by dname"
            Else
                ' c_code = n matches the first n codes. For example, c_code = 3 joins acc_code,
                ' acc_code1 and acc_code2 with OR. The code values are concatenated into the SQL
                ' text, not bound as parameters.
                If c_code = 1 Then
                    strSQL10 = "Select * from data_base where dba10 ='" + acc_code + "' order by dname"
                ElseIf c_code = 2 Then
                    strSQL10 = "Select * from data_base where dba10 ='" + acc_code + "' or dba10 ='" + acc_code1 + "' order by dname"
                ElseIf c_code = 3 Then
                    strSQL10 = "Select * from data_base where dba10 ='" + acc_code + "' or dba10 ='" + acc_code1 + "' or dba10 ='" + acc_code2 + "' order by dname"
                ElseIf c_code = 4 Then
                    strSQL10 = "Select * from data_base where dba10 ='" + acc_code + "' or dba10 ='" + acc_code1 + "' or dba10 ='" + acc_code2 + "' or dba10 ='" + acc_code3 + "' order by dname"
                ElseIf c_code = 5 Then
                    strSQL10 = "Select * from data_base where dba10 ='" + acc_code + "' or dba10 ='" + acc_code1 + "' or dba10 ='" + acc_code2 + "' or dba10 ='" + acc_code3 + "' or dba10 ='" + acc_code4 + "' order by dname"
                ElseIf c_code = 6 Then
                    strSQL10 = "Select * from data_base where dba10 ='" + acc_code + "' or dba10 ='" + acc_code1 + "' or dba10 ='" + acc_code2 + "' or dba10 ='" + acc_code3 + "' or dba10 ='" + acc_code4 + "' or dba10 ='" + acc_code5 + "' order by dname"
                ElseIf c_code = 7 Then
                    strSQL10 = "Select * from data_base where dba10 ='" + acc_code + "' or dba10 ='" + acc_code1 + "' or dba10 ='" + acc_code2 + "' or dba10 ='" + acc_code3 + "' or dba10 ='" + acc_code4 + "' or dba10 ='" + acc_code5 + "' or dba10 ='" + acc_code6 + "' order by dname"
                ElseIf c_code = 8 Then
                    strSQL10 = "Select * from data_base where dba10 ='" + acc_code + "' or dba10 ='" + acc_code1 + "' or dba10 ='" + acc_code2 + "' or dba10 ='" + acc_code3 + "' or dba10 ='" + acc_code4 + "' or dba10 ='" + acc_code5 + "' or dba10 ='" + acc_code6 + "' or dba10 ='" + acc_code7 + "' order by dname"
                ElseIf c_code = 9 Then
                    strSQL10 = "Select * from data_base where dba10 ='" + acc_code + "' or dba10 ='" + acc_code1 + "' or dba10 ='" + acc_code2 + "' or dba10 ='" + acc_code3 + "' or dba10 ='" + acc_code4 + "' or dba10 ='" + acc_code5 + "' or dba10 ='" + acc_code6 + "' or dba10 ='" + acc_code7 + "' or dba10 ='" + acc_code8 + "' order by dname"
                ElseIf c_code = 10 Then
                    strSQL10 = "Select * from data_base where dba10 ='" + acc_code + "' or dba10 ='" + acc_code1 + "' or dba10 ='" + acc_code2 + "' or dba10 ='" + acc_code3 + "' or dba10 ='" + acc_code4 + "' or dba10 ='" + acc_code5 + "' or dba10 ='" + acc_code6 + "' or dba10 ='" + acc_code7 + "' or dba10 ='" + acc_code8 + "' or dba10 ='" + acc_code9 + "' order by dname"
                ElseIf c_code = 11 Then
                    strSQL10 = "Select * from data_base where dba10 ='" + acc_code + "' or dba10 ='" + acc_code1 + "' or dba10 ='" + acc_code2 + "' or dba10 ='" + acc_code3 + "' or dba10 ='" + acc_code4 + "' or dba10 ='" + acc_code5 + "' or dba10 ='" + acc_code6 + "' or dba10 ='" + acc_code7 + "' or dba10 ='" + acc_code8 + "' or dba10 ='" + acc_code9 + "' or dba10 ='" + acc_code10 + "' order by dname"
                ElseIf c_code = 12 Then
                    strSQL10 = "Select * from data_base where dba10 ='" + acc_code + "' or dba10 ='" + acc_code1 + "' or dba10 ='" + acc_code2 + "' or dba10 ='" + acc_code3 + "' or dba10 ='" + acc_code4 + "' or dba10 ='" + acc_code5 + "' or dba10 ='" + acc_code6 + "' or dba10 ='" + acc_code7 + "' or dba10 ='" + acc_code8 + "' or dba10 ='" + acc_code9 + "' or dba10 ='" + acc_code10 + "' or dba10 ='" + acc_code11 + "' order by dname"
                ElseIf c_code = 13 Then
                    strSQL10 = "Select * from data_base where dba10 ='" + acc_code + "' or dba10 ='" + acc_code1 + "' or dba10 ='" + acc_code2 + "' or dba10 ='" + acc_code3 + "' or dba10 ='" + acc_code4 + "' or dba10 ='" + acc_code5 + "' or dba10 ='" + acc_code6 + "' or dba10 ='" + acc_code7 + "' or dba10 ='" + acc_code8 + "' or dba10 ='" + acc_code9 + "' or dba10 ='" + acc_code10 + "' or dba10 ='" + acc_code11 + "' or dba10 ='" + acc_code12 + "'order by dname"
                ElseIf c_code = 14 Then
                    strSQL10 = "Select * from data_base where dba10 ='" + acc_code + "' or dba10 ='" + acc_code1 + "' or dba10 ='" + acc_code2 + "' or dba10 ='" + acc_code3 + "' or dba10 ='" + acc_code4 + "' or dba10 ='" + acc_code5 + "' or dba10 ='" + acc_code6 + "' or dba10 ='" + acc_code7 + "' or dba10 ='" + acc_code8 + "' or dba10 ='" + acc_code9 + "' or dba10 ='" + acc_code10 + "' or dba10 ='" + acc_code11 + "' or dba10 ='" + acc_code12 + "' or dba10 ='" + acc_code13 + "'order by dname"
                Else
                    ' Any c_code outside 1..14, such as 0 or 15, falls back to acc_code alone, so
                    ' a non-privileged user always gets at least that filter.
                    strSQL10 = "Select * from data_base where dba10 ='" + acc_code + "' order by dname"
                End If
            End If
            ' Uses CSDD, not CSSD, because no database has been selected when the form loads.
            data_adapter10 = New SqlDataAdapter(strSQL10, CSDD)
            data_set10 = New DataSet
            data_adapter10.Fill(data_set10)
            kk10 = data_set10.Tables(0).Rows.Count - 1

            For i5 = 0 To kk10
                data_row10 = data_set10.Tables(0).Rows(i5)
                er1 = data_row10("dname").ToString.Trim
                er2 = data_row10("comp").ToString.Trim
                Item = ListView1.Items.Add(er1)
                Item.SubItems.Add(er2)
            Next
            Dim rowColor As Integer = 1
            Try

                For I = 0 To ListView1.Items.Count - 1 'Loop through listview
                    If rowColor = 1 Then 'if value of color =1
                        ListView1.Items(I).BackColor = Color.Lavender                   'Set the color of alternate line as Lavender
                        rowColor = 2 'Change value of color to 2, then loop again for other item.
                    ElseIf rowColor = 2 Then
                        ListView1.Items(I).BackColor = Color.White                      'Set the color of alternate item to white
                        rowColor = 1
                    End If
                Next
                rowColor = 1
            Catch ex As Exception

            End Try
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1556")
        End Try
    End Sub

    ''' <summary>
    ''' Picks the database to copy from. It sets the two labels, builds CSSD and reloads the branch
    ''' list from that database's drarador026.
    ''' </summary>
    Private Sub ListView1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ListView1.SelectedIndexChanged
        Try
            ' With several rows selected, the last one in SelectedItems wins. With none selected,
            ' en1 and en2 keep the previous values, so the same database is reopened.
            For Each items As ListViewItem In ListView1.SelectedItems
                en1 = items.SubItems.Item(1).Text.Trim
                en2 = items.SubItems.Item(0).Text.Trim
            Next
            Label8.Text = en2
            Label9.Text = en1
            ' Uses Windows authentication against server_name, with the dname of the row as the
            ' catalog and a 50-second connect timeout.
            CSSD = "Data Source=" + server_name + ";Integrated Security=SSPI;Initial Catalog=" + en2 + ";;connect timeout = 50"
            ' Cleared before the query runs, so a failed query leaves the combo empty rather than
            ' showing the old database's branches.
            ComboBox5.Items.Clear()
            strSQL20 = "select * from drarador026 "
            data_adapter20 = New SqlDataAdapter(strSQL20, CSSD)
            data_set20 = New DataSet
            data_adapter20.Fill(data_set20)
            kk20 = data_set20.Tables(0).Rows.Count - 1
            For i As Integer = 0 To kk20
                data_row20 = data_set20.Tables(0).Rows(i)
                ' The "all branches" entry ("كل الفروع") is added only when the table has at least
                ' one row; an empty drarador026 leaves ComboBox5 with no items.
                If i = 0 Then
                    ComboBox5.Items.Add("كل الفروع")
                End If
                ' Each row adds its taa01 value as one branch entry, after the "all branches"
                ' entry.
                ComboBox5.Items.Add(data_row20("taa01"))
            Next

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A5213")
        End Try
    End Sub
    ''' <summary>
    ''' Replaces the local account tree with the one in the selected database. It reads both
    ''' treetables, removes what each local acom value names through delet_tabel, empties treetable,
    ''' then recreates and inserts one entry per source row.
    ''' </summary>
    Private Sub dali_hesab()
        Try
            ' The source is read first, so a failed read drops no local account table.
            strSQL12 = "select * from treetable"
            data_adapter12 = New SqlDataAdapter(strSQL12, CSSD)
            data_set12 = New DataSet
            data_adapter12.Fill(data_set12)
            ' Both datasets are filled before anything is deleted. Each loop then works on its
            ' in-memory snapshot, not on the live tables.
            kk12 = data_set12.Tables(0).Rows.Count - 1
            strSQL11 = "select * from treetable"
            data_adapter11 = New SqlDataAdapter(strSQL11, CSUD)
            data_set11 = New DataSet
            data_adapter11.Fill(data_set11)
            kk11 = data_set11.Tables(0).Rows.Count - 1

            ' The acom names come from the local snapshot, so each one that existed before the
            ' copy is passed to delet_tabel, even once treetable itself is emptied.
            For i5 = 0 To kk11
                data_row11 = data_set11.Tables(0).Rows(i5)
                delet_tabel(data_row11("acom").ToString.Trim)
                Call Sppr(i5, kk11)
                ' ProgressBar1.Value throws if ppr falls outside the bar's Minimum..Maximum. The
                ' outer Catch then stops the copy partway, and this method wraps no transaction to
                ' undo earlier steps.
                ProgressBar1.Value = ppr
            Next
            ' Runs after the per-row loop and before any insert, so the local treetable is empty
            ' when the source rows go in.
            delet_record1("treetable")

            For i5 = 0 To kk12
                data_row12 = data_set12.Tables(0).Rows(i5)
                ' acom is passed through Modify_table three times, each pass taking the previous
                ' result. Only the final string goes to insert_table.
                Dim n As String = Modify_table(data_row12("acom").ToString.Trim)
                n = Modify_table(n)
                n = Modify_table(n)
                insert_table(n)
                ' The record keeps the unmodified acom. Every field, including tdate and the
                ' numeric-looking ones, is passed as trimmed text.
                insert_record("treetable", data_row12("anumber").ToString.Trim, data_row12("aname").ToString.Trim, data_row12("aprim").ToString.Trim, data_row12("aend").ToString.Trim, data_row12("acom").ToString.Trim, data_row12("fraction").ToString.Trim, data_row12("flength").ToString.Trim, data_row12("tdate").ToString.Trim, data_row12("cchek").ToString.Trim, data_row12("firm").ToString.Trim, data_row12("head").ToString.Trim, data_row12("emp1").ToString.Trim, data_row12("emp2").ToString.Trim, data_row12("phon1").ToString.Trim, data_row12("phon2").ToString.Trim, data_row12("phon3").ToString.Trim, data_row12("phon4").ToString.Trim, data_row12("fax1").ToString.Trim, data_row12("fax2").ToString.Trim, data_row12("mob1").ToString.Trim, data_row12("mob2").ToString.Trim, data_row12("mob3").ToString.Trim, data_row12("depo").ToString.Trim, data_row12("credeb").ToString.Trim, data_row12("trea1").ToString.Trim, data_row12("trea2").ToString.Trim, data_row12("trea3").ToString.Trim, data_row12("trea4").ToString.Trim, data_row12("trea5").ToString.Trim, data_row12("trea6").ToString.Trim, data_row12("trea7").ToString.Trim, data_row12("trea8").ToString.Trim, data_row12("trea9").ToString.Trim, data_row12("trea10").ToString.Trim, data_row12("trea11").ToString.Trim, data_row12("trea12").ToString.Trim, data_row12("trea13").ToString.Trim, data_row12("trea14").ToString.Trim, data_row12("trea15").ToString.Trim, data_row12("trea16").ToString.Trim, data_row12("trea17").ToString.Trim, data_row12("trea18").ToString.Trim, data_row12("trea19").ToString.Trim, data_row12("trea20").ToString.Trim, data_row12("trea21").ToString.Trim, data_row12("trea22").ToString.Trim, data_row12("trea23").ToString.Trim, data_row12("trea24").ToString.Trim, data_row12("trea25").ToString.Trim, data_row12("trea26").ToString.Trim, data_row12("trea27").ToString.Trim, data_row12("trea28").ToString.Trim, data_row12("trea29").ToString.Trim, data_row12("trea30").ToString.Trim)

                Call Sppr(i5, kk12)
                ProgressBar1.Value = ppr
            Next
            ' Reached only on success; after an error the bar keeps its last value.
            ProgressBar1.Value = 0

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1558")
        End Try
    End Sub
    ''' <summary>
    ''' Copies drarador027 rows from the selected database, clearing the local rows first only when
    ''' RadioButton23 is checked.
    ''' </summary>
    Private Sub dali_adress()
        Try

            strSQL13 = "select * from drarador027"
            data_adapter13 = New SqlDataAdapter(strSQL13, CSSD)
            data_set13 = New DataSet
            data_adapter13.Fill(data_set13)
            ' The clear comes after the source Fill, so a failed read leaves local rows intact.
            ' With RadioButton23 off, the source rows are added on top of the existing ones.
            If RadioButton23.Checked = True Then
                delet_record1("drarador027")
            End If
            kk13 = data_set13.Tables(0).Rows.Count - 1
            For i5 = 0 To kk13
                data_row13 = data_set13.Tables(0).Rows(i5)
                ' Only taa08 goes through Val, which reads leading digits and yields a Double. For
                ' example, "12.5kg" gives 12.5, and empty text gives 0. All other columns pass as
                ' trimmed text.
                insert_record_drarador027("drarador027", data_row13("taa01").ToString.Trim, data_row13("taa02").ToString.Trim, data_row13("taa03").ToString.Trim, data_row13("taa04").ToString.Trim, data_row13("taa05").ToString.Trim, data_row13("taa06").ToString.Trim, data_row13("taa07").ToString.Trim, Val(data_row13("taa08").ToString.Trim), data_row13("taa09").ToString.Trim, data_row13("taa10").ToString.Trim, data_row13("taa11").ToString.Trim, data_row13("taa12").ToString.Trim, data_row13("taa13").ToString.Trim, data_row13("taa14").ToString.Trim, data_row13("taa15").ToString.Trim, data_row13("taa16").ToString.Trim, data_row13("taa17").ToString.Trim, data_row13("taa18").ToString.Trim, data_row13("taa19").ToString.Trim, data_row13("taa20").ToString.Trim, data_row13("taa21").ToString.Trim, data_row13("taa22").ToString.Trim, data_row13("taa23").ToString.Trim, data_row13("taa24").ToString.Trim, data_row13("taa25").ToString.Trim, data_row13("taa26").ToString.Trim, data_row13("taa27").ToString.Trim, data_row13("taa28").ToString.Trim, data_row13("taa29").ToString.Trim, data_row13("taa30").ToString.Trim, data_row13("taa31").ToString.Trim, data_row13("taa32").ToString.Trim, data_row13("taa33").ToString.Trim, data_row13("taa34").ToString.Trim, data_row13("taa35").ToString.Trim, data_row13("taa36").ToString.Trim, data_row13("taa37").ToString.Trim, data_row13("taa38").ToString.Trim, data_row13("taa39").ToString.Trim, data_row13("taa40").ToString.Trim, data_row13("taa41").ToString.Trim, data_row13("taa42").ToString.Trim, data_row13("taa43").ToString.Trim, data_row13("taa44").ToString.Trim, data_row13("taa45").ToString.Trim, data_row13("taa46").ToString.Trim, data_row13("taa47").ToString.Trim, data_row13("taa48").ToString.Trim, data_row13("taa49").ToString.Trim, data_row13("taa50").ToString.Trim, data_row13("taa51").ToString.Trim, data_row13("taa52").ToString.Trim, data_row13("taa53").ToString.Trim, data_row13("taa54").ToString.Trim, data_row13("taa55").ToString.Trim, data_row13("taa56").ToString.Trim, data_row13("taa57").ToString.Trim, data_row13("taa58").ToString.Trim, data_row13("taa59").ToString.Trim, data_row13("taa60").ToString.Trim, data_row13("taa61").ToString.Trim, data_row13("taa62").ToString.Trim, data_row13("taa63").ToString.Trim, data_row13("taa64").ToString.Trim, data_row13("taa65").ToString.Trim, data_row13("taa66").ToString.Trim, data_row13("taa67").ToString.Trim, data_row13("taa68").ToString.Trim, data_row13("taa69").ToString.Trim, data_row13("taa70").ToString.Trim, data_row13("taa71").ToString.Trim, data_row13("taa72").ToString.Trim, data_row13("taa73").ToString.Trim, data_row13("taa74").ToString.Trim, data_row13("taa75").ToString.Trim, data_row13("taa76").ToString.Trim, data_row13("taa77").ToString.Trim, data_row13("taa78").ToString.Trim, data_row13("taa79").ToString.Trim, data_row13("taa80").ToString.Trim, data_row13("taa81").ToString.Trim, data_row13("taa82").ToString.Trim, data_row13("taa83").ToString.Trim, data_row13("taa84").ToString.Trim, data_row13("taa85").ToString.Trim, data_row13("taa86").ToString.Trim, data_row13("taa87").ToString.Trim, data_row13("taa88").ToString.Trim, data_row13("taa89").ToString.Trim, data_row13("taa90").ToString.Trim, data_row13("taa91").ToString.Trim, data_row13("taa92").ToString.Trim, data_row13("taa93").ToString.Trim, data_row13("taa94").ToString.Trim, data_row13("taa95").ToString.Trim, data_row13("taa96").ToString.Trim, data_row13("taa97").ToString.Trim, data_row13("taa98").ToString.Trim, data_row13("taa99").ToString.Trim, data_row13("taa100").ToString.Trim)
                Call Sppr(i5, kk13)
                ' Same progress step as in dali_hesab; an out-of-range ppr ends the copy through
                ' the Catch below, keeping the rows already inserted.
                ProgressBar1.Value = ppr
            Next
            ProgressBar1.Value = 0
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1553")
        End Try
    End Sub
End Class
