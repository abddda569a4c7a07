' Provides two type-ahead pickers over the acom column of treetable, and a routine that copies the
' form's option controls into shared flag fields. Typing in TextBox23 or TextBox22 runs a live
' substring search that fills a dropdown list (ListBox10 or ListBox26). Pressing Enter or leaving
' the box resolves the text: a single match is written into the box and into a shared field (mony
' or m_fm), several matches move focus to the list, and no match selects the text for retyping.
' Clicking a label next to an empty box lists every eligible row. The handlers share form-level
' fields declared outside this code: query1, data_adapter1, data_set1, data_row, k, l and the nfff
' flag that gates live search.
Imports System.Data.SqlClient
Partial Public Class Form72
    Inherits Form

    ''' <summary>
    ''' Records the chosen ListBox1 entry in the shared userg field and in Label2, and passes it to
    ''' Lod_vale1. It then calls the ListBox6 selection handler directly with the same sender and
    ''' arguments, after userg has been set.
    ''' </summary>
    Private Sub ListBox1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ListBox1.SelectedIndexChanged
        userg = ListBox1.SelectedItem
        Label2.Text = userg
        Lod_vale1(userg)
        ListBox6_SelectedIndexChanged(sender, e)
    End Sub
    ''' <summary>
    ''' Clicking Label73 while TextBox23 is empty lists every eligible acom in ListBox10. If the box
    ''' has text, the click defers to the live filter in TextBox23_TextChanged. In both cases focus
    ''' returns to the box with the caret at the end.
    ''' </summary>
    Private Sub Label73_Click(sender As Object, e As EventArgs) Handles Label73.Click
        If TextBox23.Text.Trim = "" Then
            ListBox10.Items.Clear()
            ' SQL AND binds tighter than OR, so this condition reads (aend='1' AND cchek='0') OR
            ' (aend='1' AND cchek='1'). That is the same row set the typed searches use for
            ' ListBox10.
            query1 = "select * from treetable where aend = '1' AND cchek = '0' OR aend = '1' AND cchek = '1' order by aname asc"
            data_adapter1 = New SqlDataAdapter(query1, CSUD)
            data_set1 = New DataSet
            data_adapter1.Fill(data_set1)
            ' k is the last row index. With no rows it is -1, the loop body never runs, and
            ' ListBox10 stays empty with its visibility untouched, because Visible is only set
            ' inside the loop.
            k = data_set1.Tables(0).Rows.Count - 1
            ListBox10.Items.Clear()
            ' The "0" string is converted to a number under loose typing. The loop variable l is a
            ' shared field rather than a local.
            For l = "0" To k
                data_row = data_set1.Tables(0).Rows(l)
                ListBox10.Items.Add(data_row("acom"))
                ListBox10.Visible = True
            Next
        Else
            TextBox23_TextChanged(sender, e)
        End If
        TextBox23.Focus()
        TextBox23.SelectionStart = TextBox23.Text.Length
        TextBox23.SelectionLength = "0"
    End Sub

    ''' <summary>
    ''' Works like the Label73 click, but for TextBox22 and ListBox26, and only for rows with aend
    ''' '3' and cchek '0'. The list is also brought to the front so it draws over neighbouring
    ''' controls.
    ''' </summary>
    Private Sub Label71_Click(sender As Object, e As EventArgs) Handles Label71.Click
        If TextBox22.Text.Trim = "" Then
            ListBox26.Items.Clear()
            query1 = "select * from treetable where aend = '3' AND cchek = '0' order by aname asc"
            data_adapter1 = New SqlDataAdapter(query1, CSUD)
            data_set1 = New DataSet
            data_adapter1.Fill(data_set1)
            k = data_set1.Tables(0).Rows.Count - 1
            ListBox26.Items.Clear()
            For l = "0" To k
                data_row = data_set1.Tables(0).Rows(l)
                ListBox26.Items.Add(data_row("acom"))
                ListBox26.Visible = True
                ListBox26.BringToFront()
            Next
        Else
            TextBox22_TextChanged(sender, e)
        End If
        TextBox22.Focus()
        TextBox22.SelectionStart = TextBox22.Text.Length
        TextBox22.SelectionLength = "0"
    End Sub
    ''' <summary>
    ''' Enter runs the same resolve step as leaving the box. Escape hides whichever picker list is
    ''' open, checking ListBox10 first, and then clears the text.
    ''' </summary>
    Private Sub TextBox23_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextBox23.KeyPress
        If e.KeyChar = ChrW(Keys.Enter) Then
            TextBox23_Leave(sender, e)
        End If
        '13 ENTER
        '27 ESC
        If e.KeyChar = ChrW(Keys.Escape) Then
            If ListBox10.Visible = True Then
                ListBox10.Visible = False
            ElseIf ListBox26.Visible = True Then
                ListBox26.Visible = False
            End If
            ' Clearing non-empty text fires TextChanged, which hides ListBox10 for empty input
            ' while nfff is "0".
            TextBox23.Text = ""
        End If
    End Sub
    ''' <summary>
    ''' Enter resolves the text through TextBox22_Leave. Escape hides ListBox26 and clears
    ''' TextBox22.
    ''' </summary>
    Private Sub TextBox22_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextBox22.KeyPress
        If e.KeyChar = ChrW(Keys.Enter) Then
            TextBox22_Leave(sender, e)
        End If
        '13 ENTER
        '27 ESC
        If e.KeyChar = ChrW(Keys.Escape) Then
            If ListBox26.Visible = True Then
                ListBox26.Visible = False
            ElseIf ListBox26.Visible = True Then
                ListBox26.Visible = False
            End If
            TextBox22.Text = ""
        End If
    End Sub
    ''' <summary>
    ''' Resolves the typed text against the ListBox10 row set with a parameterised substring LIKE.
    ''' Zero matches hide the list and select the text for retyping. One match replaces the box text
    ''' with the full acom and stores it in mony. Several matches fill ListBox10 and move focus
    ''' there so the user can pick one.
    ''' </summary>
    Private Sub TextBox23_Leave(sender As Object, e As EventArgs) Handles TextBox23.Leave
        Try
            Dim rowas As Integer
            Dim dss As New DataSet
            Dim serch As String = TextBox23.Text.Trim
            ' Items are cleared before the empty check, so leaving an empty box whose list is
            ' hidden still drops old suggestions.
            ListBox10.Items.Clear()
            ' With empty text and a visible list the query still runs, and '%' + '' + '%' matches
            ' every acom, so the whole list is rebuilt.
            If serch = "" And ListBox10.Visible = False Then Exit Sub
            Dim asqas = "select * from treetable where acom like '%' + @serch + '%' AND aend = '1' AND cchek = '0' OR acom like '%' + @serch + '%' AND aend = '1' AND cchek = '1' order by aname asc"
            Dim adapters As New SqlDataAdapter(asqas, CSUD)
            adapters.SelectCommand.Parameters.AddWithValue("@serch", serch)
            dss = New DataSet
            adapters.Fill(dss)
            rowas = dss.Tables(0).Rows.Count - 1
            ' rowas is the row count minus one: -1 means no match, 0 means exactly one, and above
            ' 0 means several. For example, three matching rows give rowas 2 and loop indices 0 to
            ' 2.
            If rowas < 0 Then  'a tedad éjad nashod
                ListBox10.Visible = False
                TextBox23.Select()  'bayad éntekhab shavad ta tavaste doros enkas bekhorad ve dar delékht tag formar an ta shode
                TextBox23.Focus()
                TextBox23.SelectAll()
                Exit Sub

            ElseIf rowas = "0" Then
                data_row = dss.Tables(0).Rows(rowas)
                ' Setting Text fires TextChanged, which can re-add this single match to ListBox10
                ' and show it. The list is hidden only after the text is written, which keeps it
                ' closed.
                TextBox23.Text = data_row("acom")
                mony = data_row("acom")
                ListBox10.Visible = False
            ElseIf rowas > "0" Then
                For i = "0" To rowas
                    data_row = dss.Tables(0).Rows(i)
                    ListBox10.Items.Add(data_row("acom"))
                Next
                ListBox10.Visible = True
                ListBox10.BringToFront()
                ListBox10.Select()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "DorroRio - A1328")
        End Try
    End Sub
    ''' <summary>
    ''' Mirrors TextBox23_Leave for TextBox22 and ListBox26, limited to aend '3' and cchek '0'. A
    ''' single match is written to the box and to the shared m_fm field.
    ''' </summary>
    Private Sub TextBox22_Leave(sender As Object, e As EventArgs) Handles TextBox22.Leave
        Try
            Dim rowas As Integer
            Dim dss As New DataSet
            Dim serch As String = TextBox22.Text.Trim
            ListBox26.Items.Clear()
            If serch = "" And ListBox26.Visible = False Then Exit Sub
            Dim asqas = "select * from treetable where acom like '%' + @serch + '%' AND aend = '3' AND cchek = '0' order by aname asc"

            Dim adapters As New SqlDataAdapter(asqas, CSUD)
            adapters.SelectCommand.Parameters.AddWithValue("@serch", serch)
            dss = New DataSet
            adapters.Fill(dss)
            rowas = dss.Tables(0).Rows.Count - 1
            If rowas < 0 Then  'a tedad éjad nashod
                ListBox26.Visible = False
                TextBox22.Select()  'bayad éntekhab shavad ta tavaste doros enkas bekhorad ve dar delékht tag formar an ta shode
                TextBox22.Focus()
                TextBox22.SelectAll()
                Exit Sub

            ElseIf rowas = "0" Then
                data_row = dss.Tables(0).Rows(rowas)
                TextBox22.Text = data_row("acom")
                m_fm = data_row("acom")
                ListBox26.Visible = False
            ElseIf rowas > "0" Then
                For i = "0" To rowas
                    data_row = dss.Tables(0).Rows(i)
                    ListBox26.Items.Add(data_row("acom"))
                Next
                ListBox26.Visible = True
                ListBox26.BringToFront()
                ListBox26.Select()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "DorroRio - A1328")
        End Try
    End Sub

    ''' <summary>
    ''' Live filter for TextBox23 that runs only while the shared nfff flag is "0"; any other value
    ''' lets typing pass without a query. Unlike the Leave handler, it never rewrites the box text:
    ''' a single match is only shown in ListBox10. No match hides the list and keeps the caret at
    ''' the end of the typed text.
    ''' </summary>
    Private Sub TextBox23_TextChanged(sender As Object, e As EventArgs) Handles TextBox23.TextChanged
        If nfff = "0" Then
            Try
                Dim rowas As Integer
                Dim dss As New DataSet
                Dim serch As String = TextBox23.Text.Trim
                ListBox10.Items.Clear()
                If serch <> "" Then
                    Dim asqas = "select * from treetable where acom like '%' + @serch + '%' AND aend = '1' AND cchek = '0' OR acom like '%' + @serch + '%' AND aend = '1' AND cchek = '1' order by aname asc"
                    Dim adapters As New SqlDataAdapter(asqas, CSUD)
                    adapters.SelectCommand.Parameters.AddWithValue("@serch", serch)
                    dss = New DataSet
                    adapters.Fill(dss)
                    rowas = dss.Tables(0).Rows.Count - 1
                    If rowas < 0 Then  'a NAME BASE KHOD
                        TextBox23.Focus()
                        TextBox23.SelectionStart = TextBox23.Text.Length
                        TextBox23.SelectionLength = "0"
                        ListBox10.Visible = False
                        Exit Sub
                    ElseIf rowas = "0" Then
                        data_row = dss.Tables(0).Rows(rowas)
                        ListBox10.Items.Add(data_row("acom"))
                        ListBox10.Visible = True
                        ListBox10.BringToFront()
                    ElseIf rowas > "0" Then
                        For i = "0" To rowas
                            data_row = dss.Tables(0).Rows(i)
                            ListBox10.Items.Add(data_row("acom"))
                        Next
                        ListBox10.Visible = True
                        ListBox10.BringToFront()
                    End If
                Else
                    ' Empty input hides the list without querying.
                    ListBox10.Visible = False
                End If
            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "DorroRio - A1329")
            End Try
        End If
    End Sub
    ''' <summary>
    ''' Live filter for TextBox22, with the same gating on nfff and the same three outcomes. Rows
    ''' are limited to aend '3' and cchek '0'.
    ''' </summary>
    Private Sub TextBox22_TextChanged(sender As Object, e As EventArgs) Handles TextBox22.TextChanged
        If nfff = "0" Then
            Try
                Dim rowas As Integer
                Dim dss As New DataSet
                Dim serch As String = TextBox22.Text.Trim
                ListBox26.Items.Clear()
                If serch <> "" Then
                    Dim asqas = "select * from treetable where acom like '%' + @serch + '%' AND aend = '3' AND cchek = '0' order by aname asc"
                    Dim adapters As New SqlDataAdapter(asqas, CSUD)
                    adapters.SelectCommand.Parameters.AddWithValue("@serch", serch)
                    dss = New DataSet
                    adapters.Fill(dss)
                    rowas = dss.Tables(0).Rows.Count - 1
                    If rowas < 0 Then  'a NAME BASE KHOD
                        TextBox22.Focus()
                        TextBox22.SelectionStart = TextBox22.Text.Length
                        TextBox22.SelectionLength = "0"
                        ListBox26.Visible = False
                        Exit Sub
                    ElseIf rowas = "0" Then
                        data_row = dss.Tables(0).Rows(rowas)
                        ListBox26.Items.Add(data_row("acom"))
                        ListBox26.Visible = True
                        ListBox26.BringToFront()
                    ElseIf rowas > "0" Then
                        For i = "0" To rowas
                            data_row = dss.Tables(0).Rows(i)
                            ListBox26.Items.Add(data_row("acom"))
                        Next
                        ListBox26.Visible = True
                        ListBox26.BringToFront()
                    End If
                Else
                    ListBox26.Visible = False
                End If
            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "DorroRio - A1329")
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Copies the checkbox, text box, combo box and radio button states into shared bas* fields,
    ''' either as "1"/"0" strings or as text. It also ensures that at least one of CheckBox189 and
    ''' CheckBox192 ends up checked.
    ''' </summary>
    Sub Ref_chek()
        Try
            ' A checked CheckBox192 sets bas378 to "1" directly. Otherwise, while bas425 is "0",
            ' CheckBox187 decides the result: unchecked turns CheckBox189 on and sets bas378 to
            ' "0", checked turns CheckBox192 on and sets bas378 to "1". Any other bas425 value
            ' forces CheckBox192 and CheckBox204 on and sets bas425 to "1".
            If CheckBox192.Checked = True Then
                bas378 = "1"  'ghablan AFkar داشته RAS351
            Else
                If bas425 = "0" Then
                    If CheckBox192.Checked = False And CheckBox187.Checked = False Then
                        CheckBox189.Checked = True
                        bas378 = "0" 'ghablan AFkar داشته RAS351
                    ElseIf CheckBox192.Checked = False And CheckBox187.Checked = True Then
                        bas378 = "1" 'ghablan AFkar داشته RAS351 اگر اولی تیک خورده باشه
                        CheckBox192.Checked = True
                    End If

                Else
                    CheckBox192.Checked = True
                    bas378 = "1" 'ghablan AFkar داشته RAS351 اگر اولی تیک خورده باشه
                    CheckBox204.Checked = True
                    bas425 = "1"
                End If
            End If
            ' Runs after the block above, so a CheckBox189 ticked there yields bas380 "1". If
            ' CheckBox189 is still unchecked here, CheckBox192 is forced on. Trace: bas425 "0",
            ' with 192 and 187 unchecked, ticks 189, sets bas378 to "0" and then bas380 to "1".
            If CheckBox189.Checked = True Then
                bas380 = "1" 'ghablan CCit DAshTE RAS353
            ElseIf CheckBox189.Checked = False Then
                bas380 = "0" 'ghablan CCit DAshTE RAS353
                CheckBox192.Checked = True
            End If
            ' From here each checkbox maps one-to-one: checked gives "1", unchecked gives "0", and
            ' none of them changes another control.
            If CheckBox172.Checked = True Then
                bas381 = "1" 'ghablan CAso DAshTE RasGR6
            ElseIf CheckBox172.Checked = False Then
                bas381 = "0" 'ghablan CAso DAshTE RasGR6
            End If

            If CheckBox199.Checked = True Then
                bas382 = "1" 'ghablan Fsab DAshTE RasAF4
            ElseIf CheckBox199.Checked = False Then
                bas382 = "0" 'ghablan Fsab DAshTE RasAF4
            End If
            ' The three text values are trimmed before storing, whereas bas406 takes the
            ' ComboBox49 text as it stands.
            bas394 = TextBox155.Text.Trim 'ghablan Fsab_text DAshTE RasAF4_text
            If CheckBox198.Checked = True Then
                bas383 = "1" 'ghablan Fsar DAshTE RasAF5
            ElseIf CheckBox198.Checked = False Then
                bas383 = "0" 'ghablan Fsar DAshTE RasAF5
            End If
            bas395 = TextBox154.Text.Trim 'ghablan Fsar_text DAshTE RasAF5_text
            If CheckBox186.Checked = True Then
                bas384 = "1" 'ghablan TSab DAshTE RasAF9
            ElseIf CheckBox186.Checked = False Then
                bas384 = "0" 'ghablan TSab DAshTE RasAF9
            End If
            bas396 = TextBox151.Text.Trim 'ghablan TSab_text DAshTE RasAF9_text
            If CheckBox185.Checked = True Then
                bas385 = "1" 'ghablan TSar DAshTE RasAF10
            ElseIf CheckBox185.Checked = False Then
                bas385 = "0" 'ghablan TSar DAshTE RasAF10
            End If
            If CheckBox197.Checked = True Then
                bas386 = "1" 'ghablan FSep DAshTE RasAF20
            ElseIf CheckBox197.Checked = False Then
                bas386 = "0" 'ghablan FSep DAshTE RasAF20
            End If

            If CheckBox195.Checked = True Then
                bas387 = "1" 'ghablan TSep DAshTE RasAF30
            ElseIf CheckBox195.Checked = False Then
                bas387 = "0" 'ghablan TSep DAshTE RasAF30
            End If
            If CheckBox196.Checked = True Then
                bas388 = "1" 'ghablan FEsa DAshTE RasAF40
            ElseIf CheckBox196.Checked = False Then
                bas388 = "0" 'ghablan FEsa DAshTE RasAF40
            End If
            If CheckBox188.Checked = True Then
                bas389 = "1" 'ghablan FEin DAshTE RasAF1
            ElseIf CheckBox188.Checked = False Then
                bas389 = "0" 'ghablan FEin DAshTE RasAF1
            End If
            If CheckBox193.Checked = True Then
                bas390 = "1" 'ghablan FEsz DAshTE RasAF7
            ElseIf CheckBox193.Checked = False Then
                bas390 = "0" 'ghablan FEsz DAshTE RasAF7
            End If
            If CheckBox194.Checked = True Then
                bas391 = "1" 'ghablan FFar DAshTE RasAF8
            ElseIf CheckBox194.Checked = False Then
                bas391 = "0" 'ghablan FFar DAshTE RasAF8
            End If
            If CheckBox184.Checked = True Then
                bas392 = "1" 'ghablan FArz DAshTE RasAF2
            ElseIf CheckBox184.Checked = False Then
                bas392 = "0" 'ghablan FArz DAshTE RasAF2
            End If
            If CheckBox177.Checked = True Then
                bas393 = "1" 'ghablan AMud DAshTE RasGR8
            ElseIf CheckBox177.Checked = False Then
                bas393 = "0" 'ghablan AMud DAshTE RasGR8
            End If
            bas406 = ComboBox49.Text
            ' bas432 becomes "1" whenever RadioButton76 is unchecked, whichever other option is
            ' selected.
            If RadioButton76.Checked Then
                bas432 = "0" 'direct print satelite
            Else
                bas432 = "1" 'reject document print satelite
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "DorroRio - A4498")
        End Try
    End Sub

End Class
