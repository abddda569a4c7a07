' Runs a product-style lookup on treetable1 from the text in TextBox10 and fills ListView2 with
' the matches, striped white and LemonChiffon, with the match count in Label31. Process1_Exited
' does the search and is also called again by the radio button handlers whenever the match mode
' changes. In the RadioButton8 mode it first calls go_research, which splits the text into words
' and spells each word several ways in ListBox7, then runs one query per variant. Query text,
' adapter, dataset, row counter, progress value and the drd focus flag are shared variables that
' these methods reuse between calls.
Imports System.Data.SqlClient
Partial Public Class Form66
    Inherits System.Windows.Forms.Form

    Private Sub Process1_Exited(sender As Object, e As EventArgs) Handles Process1.Exited
        Try
            ' The database is searched only while Panel3 is shown; otherwise the method goes
            ' straight to re-striping the existing rows and the focus step.
            If Panel3.Visible Then
                Dim flat7$
                Dim flat8$
                flat7 = ComboBox5.Text.Trim
                flat8 = TextBox10.Text.Trim
                ' A search text of zero or one character after trimming empties the list and
                ' leaves at once. The Finally block still resets the progress bar, but the
                ' striping and the drd focus step are skipped.
                If flat8.Length <= 1 Then
                    ListView2.Items.Clear()
                    Exit Sub
                End If
                ' RadioButton6 is a "contains" match, RadioButton7 a "starts with" match and
                ' RadioButton8 a per-word match with spelling variants; only the LIKE pattern and
                ' the loop differ between them.
                If RadioButton6.Checked = True Then

                    ' With ComboBox5 empty there is no mprime filter; otherwise every mchek branch
                    ' also requires mprime to equal the trimmed ComboBox5 text.
                    If ComboBox5.Text.Trim = "" Then
                        strsql11 = _
                                "select * from treetable1 where mchek = '1' and trem2 like @flat8" & _
                                " or mchek = 4 and trem2 like @flat8" & _
                                " or mchek = 5 and trem2 like @flat8" & _
                       " or mchek = 6 and trem2 like @flat8" & _
                       " order by mfraction"
                    Else
                        strsql11 = _
                            "select * from treetable1 where mchek = '1' and trem2 like @flat8" & _
                            " and mprime = @flat7" & _
                            " or mchek = 4 and trem2 like @flat8" & _
                            " and mprime = @flat7" & _
                       " or mchek = 5 and trem2 like @flat8" & _
                       " and mprime = @flat7" & _
                       " or mchek = 6 and trem2 like @flat8" & _
                       " and mprime = @flat7" & _
                       " order by mfraction"
                    End If
                    data_adapter11 = New SqlDataAdapter(strsql11, CSUD)
                    ' The term is wrapped in wildcards on both sides, so "ab" becomes "%ab%" and
                    ' matches trem2 anywhere in the text.
                    data_adapter11.SelectCommand.Parameters.AddWithValue("@flat8", "%" & flat8 & "%")
                    data_adapter11.SelectCommand.Parameters.AddWithValue("@flat7", flat7)
                    data_set11 = New Global.System.Data.DataSet()
                    data_adapter11.Fill(data_set11)
                    ' kk11 holds the last row index, so it is -1 when nothing matched, and that
                    ' case takes the Else branch.
                    kk11 = data_set11.Tables(0).Rows.Count - 1
                    ListView2.Items.Clear()
                    If kk11 >= 0 Then
                        For t = 0 To kk11
                            data_row11 = data_set11.Tables(0).Rows(t)
                            item = ListView2.Items.Add(CStr(t + 1))
                            ' bas138 picks the text for the second column: 0 shows mname, 1 shows
                            ' trem1. Any other value adds no cell there, so the later cells each
                            ' move one column to the left.
                            If bas138 = 0 Then
                                item.SubItems.Add(data_row11.Item("mname"))
                            ElseIf bas138 = 1 Then
                                item.SubItems.Add(data_row11.Item("trem1"))
                            End If
                            item.SubItems.Add(data_row11.Item("unite1"))
                            item.SubItems.Add(data_row11.Item("mnumber"))
                            item.SubItems.Add(data_row11.Item("unite2"))
                            item.SubItems.Add(data_row11.Item("trem10"))
                            item.SubItems.Add(data_row11.Item("unite3"))
                            item.SubItems.Add(data_row11.Item("trem11"))

                            ' Sppr is given the current and the last index, and the ppr value it
                            ' leaves is shown on ProgressBar2.
                            Sppr(t, kk11)
                            ProgressBar2.Value = ppr
                        Next
                        ' The dataset is cleared once its rows have been copied into the list,
                        ' because the next search creates a new one.
                        data_set11.Reset()
                        Label31.Text = CStr(kk11 + 1)
                    Else
                        Label31.Text = CStr(0)
                    End If
                ElseIf RadioButton7.Checked = True Then
                    If ComboBox5.Text.Trim = "" Then
                        strsql11 = _
                            "select * from treetable1 where mchek = '1' and trem2 like @flat8" & _
                            " or mchek = 4 and trem2 like @flat8" & _
                            " or mchek = 5 and trem2 like @flat8" & _
                            " or mchek = 6 and trem2 like @flat8" & _
                            " order by mfraction"
                    Else
                        strsql11 = _
                            "select * from treetable1 where mchek = '1' and trem2 like @flat8" & _
                            " and mprime = @flat7" & _
                            " or mchek = 4 and trem2 like @flat8" & _
                            " and mprime = @flat7" & _
                            " or mchek = 5 and trem2 like @flat8" & _
                            " and mprime = @flat7" & _
                            " or mchek = 6 and trem2 like @flat8" & _
                            " and mprime = @flat7" & _
                            " order by mfraction"
                    End If
                    data_adapter11 = New SqlDataAdapter(strsql11, CSUD)
                    ' Only a trailing wildcard is added here, so "ab" becomes "ab%" and trem2 must
                    ' begin with the typed text.
                    data_adapter11.SelectCommand.Parameters.AddWithValue("@flat8", flat8 & "%")
                    data_adapter11.SelectCommand.Parameters.AddWithValue("@flat7", flat7)
                    data_set11 = New Global.System.Data.DataSet()
                    data_adapter11.Fill(data_set11)
                    kk11 = data_set11.Tables(0).Rows.Count - 1
                    ListView2.Items.Clear()
                    If kk11 >= 0 Then
                        For t = 0 To kk11
                            data_row11 = data_set11.Tables(0).Rows(t)
                            item = ListView2.Items.Add(CStr(t + 1))
                            If bas138 = 0 Then
                                item.SubItems.Add(data_row11.Item("mname"))
                            ElseIf bas138 = 1 Then
                                item.SubItems.Add(data_row11.Item("trem1"))
                            End If
                            item.SubItems.Add(data_row11.Item("unite1"))
                            item.SubItems.Add(data_row11.Item("mnumber"))
                            item.SubItems.Add(data_row11.Item("unite2"))
                            item.SubItems.Add(data_row11.Item("trem10"))
                            item.SubItems.Add(data_row11.Item("unite3"))
                            item.SubItems.Add(data_row11.Item("trem11"))

                            Sppr(t, kk11)
                            ProgressBar2.Value = ppr
                        Next
                        data_set11.Reset()
                        Label31.Text = CStr(kk11 + 1)
                    Else
                        Label31.Text = CStr(0)
                    End If
                ElseIf RadioButton8.Checked = True Then
                    Dim flat13 As String
                    Dim flat15 As Integer
                    ' go_research fills ListBox7 with every spelling variant of every word in the
                    ' search text.
                    go_research(flat8)
                    ' flat15 counts rows across all variant queries. Starting at -1 makes flat15 +
                    ' 1 equal to the total shown in Label31.
                    flat15 = -1
                    ListView2.Items.Clear()
                    ' One query runs per variant, and its rows are added after the rows already
                    ' listed. A row that matches several variants is therefore listed once for
                    ' each of them.
                    For p = 0 To ListBox7.Items.Count - 1
                        flat13 = ListBox7.Items(p)
                        If ComboBox5.Text.Trim = "" Then
                            strsql11 = _
                                "select * from treetable1 where mchek = '1' and trem2 like @flat13" & _
                                " or mchek = 4 and trem2 like @flat13" & _
                                " or mchek = 5 and trem2 like @flat13" & _
                                " or mchek = 6 and trem2 like @flat13" & _
                                " order by mfraction"
                        Else
                            strsql11 = _
                                "select * from treetable1 where mchek = '1' and trem2 like @flat13" & _
                                " and mprime = @flat7" & _
                                " or mchek = 4 and trem2 like @flat13" & _
                                " and mprime = @flat7" & _
                                " or mchek = 5 and trem2 like @flat13" & _
                                " and mprime = @flat7" & _
                                " or mchek = 6 and trem2 like @flat13" & _
                                " and mprime = @flat7" & _
                                " order by mfraction"
                        End If
                        data_adapter11 = New SqlDataAdapter(strsql11, CSUD)
                        data_adapter11.SelectCommand.Parameters.AddWithValue("@flat13", "%" & flat13 & "%")
                        data_adapter11.SelectCommand.Parameters.AddWithValue("@flat7", flat7)
                        data_set11 = New Global.System.Data.DataSet()
                        data_adapter11.Fill(data_set11)
                        kk11 = data_set11.Tables(0).Rows.Count - 1
                        For t = 0 To kk11
                            data_row11 = data_set11.Tables(0).Rows(t)
                            flat15 = flat15 + 1
                            ' The number in the first column restarts at 1 for each variant, so it
                            ' counts rows within one variant's results, not across the whole list.
                            item = ListView2.Items.Add(CStr(t + 1))
                            If bas138 = 0 Then
                                item.SubItems.Add(data_row11.Item("mname"))
                            ElseIf bas138 = 1 Then
                                item.SubItems.Add(data_row11.Item("trem1"))
                            End If
                            item.SubItems.Add(data_row11.Item("unite1"))
                            item.SubItems.Add(data_row11.Item("mnumber"))
                            item.SubItems.Add(data_row11.Item("unite2"))
                            item.SubItems.Add(data_row11.Item("trem10"))
                            item.SubItems.Add(data_row11.Item("unite3"))
                            item.SubItems.Add(data_row11.Item("trem11"))

                            Sppr(t, kk11)
                            ProgressBar2.Value = ppr
                        Next
                    Next
                    Label31.Text = CStr(flat15 + 1)
                End If
            End If
            ' Rows alternate colours by position: indexes 0, 2, 4 are white and 1, 3, 5 are
            ' LemonChiffon. This pass runs after every search, and also when Panel3 is hidden.
            Dim flat20 = 1
            ' Errors while colouring are swallowed, so a failure here leaves the search results in
            ' place without a message.
            Try
                For yy = 0 To ListView2.Items.Count - 1
                    If flat20 = 1 Then
                        ListView2.Items(yy).BackColor = Color.White
                        flat20 = 2
                    ElseIf flat20 = 2 Then
                        ListView2.Items(yy).BackColor = Color.LemonChiffon
                        flat20 = 1
                    End If
                Next
                flat20 = 1
            Catch ex As Exception

            End Try
            ' drd works as a one-shot flag. When set, focus goes to the first result, or back to
            ' TextBox10 with the caret at the end if nothing matched, and then the flag is
            ' cleared.
            If drd = 1 Then
                If ListView2.Items.Count - 1 >= 0 Then
                    ListView2.Select()
                    ListView2.Items(0).Selected = True
                Else
                    TextBox10.Select()
                    TextBox10.Focus()
                    TextBox10.SelectionStart = TextBox10.Text.Length
                    TextBox10.SelectionLength = 0
                End If
                drd = 0
            End If
        Catch ex As Exception
            ' Any query or display error is shown as a message tagged A1014 instead of being
            ' raised to the caller.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1014")
        Finally
            ' The progress bar is reset on every exit path, including the early Exit Sub for short
            ' input.
            ProgressBar2.Value = 0
        End Try
    End Sub
    ''' <summary>
    ''' Builds ListBox7 in three stages. ListBox5 gets the space-separated words. ListBox6 turns
    ''' each word starting with any alef form into the four forms ا أ إ آ. ListBox7 turns a final ه
    ''' or ة into both, and a final ي or ى into both. For example, "أحمد علي" gives five ListBox6
    ''' entries and then six ListBox7 entries, because "علي" becomes "علي" and "على".
    ''' </summary>
    Private Sub go_research(ByVal t1 As String)
        Try
            Dim flat3, flat4, flat5 As String
            Dim flat1 As Integer
            Dim flat2 As Integer
            flat1 = 1
            flat2 = 0
            ListBox5.Items.Clear()
            ListBox6.Items.Clear()
            ListBox7.Items.Clear()
            ' The added trailing space makes sure the last word is closed by a space and reaches
            ' ListBox5.
            t1 = t1 & " "
            For i = 0 To t1.Length - 1
                flat3 = t1.Substring(i, 1)
                If flat3 = " " Then
                    If flat1 = 1 Then
                        flat4 = t1.Substring(0, i + 1)
                        If flat4.Trim <> "" Then
                            ListBox5.Items.Add(flat4.Trim)
                            flat1 = flat1 + 1
                            flat2 = i + 1
                        End If
                    Else
                        ' flat2 marks where the current word starts, so the slice runs from there
                        ' through this space. Runs of spaces give blank slices, which are skipped
                        ' without moving flat2, and the later Trim removes the extra spaces.
                        flat4 = t1.Substring(flat2, (i + 1) - flat2)
                        If flat4.Trim <> "" Then
                            ListBox5.Items.Add(flat4.Trim)
                            flat1 = flat1 + 1
                            flat2 = i + 1
                        End If
                    End If
                End If
            Next
            For i = 0 To ListBox5.Items.Count - 1
                flat3 = ListBox5.Items(i)
                ' Every ListBox5 entry is non-empty after trimming, so taking the first character
                ' is always in range. A one-letter alef word gives four one-letter variants.
                flat4 = flat3.Substring(0, 1)
                If flat4 = "ا" Or flat4 = "أ" Or flat4 = "إ" Or flat4 = "آ" Then
                    flat5 = flat3.Substring(1, flat3.Length - 1)
                    ListBox6.Items.Add("ا" & flat5)
                    ListBox6.Items.Add("أ" & flat5)
                    ListBox6.Items.Add("إ" & flat5)
                    ListBox6.Items.Add("آ" & flat5)
                Else
                    ListBox6.Items.Add(flat3.Trim)
                End If
            Next
            For i = 0 To ListBox6.Items.Count - 1
                flat3 = ListBox6.Items(i)
                ' The same check is made on the last character of each ListBox6 entry, so a word
                ' can get both a leading and a trailing variation.
                flat4 = flat3.Substring(flat3.Length - 1, 1)
                If flat4 = "ه" Or flat4 = "ة" Then
                    flat5 = flat3.Substring(0, flat3.Length - 1)
                    ListBox7.Items.Add(flat5 & "ة")
                    ListBox7.Items.Add(flat5 & "ه")
                ElseIf flat4 = "ي" Or flat4 = "ى" Then
                    flat5 = flat3.Substring(0, flat3.Length - 1)
                    ListBox7.Items.Add(flat5 & "ي")
                    ListBox7.Items.Add(flat5 & "ى")
                Else
                    ListBox7.Items.Add(flat3.Trim)
                End If
            Next
        Catch ex As Exception
            ' Errors here are reported with tag A5458, and ListBox7 keeps whatever was added
            ' before the failure.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A5458")
        End Try
    End Sub
    Private Sub RadioButton6_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton6.CheckedChanged
        ' Form_Load66 = 1 stops these handlers from saving settings or searching while the form is
        ' still being set up.
        If Form_Load66 = 1 Then Exit Sub
        If RadioButton6.Checked = True Then
            ' The chosen mode, 1, 2 or 3, is saved to the user settings under
            ' Drarador\ranom\flat55 and kept in serch1 as text. All three buttons are checked,
            ' because this event also fires on the button being unchecked, for example when the
            ' user switches to RadioButton8.
            SaveSetting("Drarador", "ranom", "flat55", 1)
            serch1 = "1"
        ElseIf RadioButton7.Checked = True Then
            SaveSetting("Drarador", "ranom", "flat55", 2)
            serch1 = "2"
        ElseIf RadioButton8.Checked = True Then
            SaveSetting("Drarador", "ranom", "flat55", 3)
            serch1 = "3"
        End If
        ' The current search runs again at once in the new mode. One switch can raise both
        ' handlers' events, so the search can run twice.
        Process1_Exited(sender, e)
    End Sub

    Private Sub RadioButton7_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton7.CheckedChanged
        ' Same as the RadioButton6 handler: the event fires for this button both being checked and
        ' being unchecked, so the mode is worked out from whichever button is checked now.
        If Form_Load66 = 1 Then Exit Sub
        If RadioButton6.Checked = True Then
            SaveSetting("Drarador", "ranom", "flat55", 1)
            serch1 = "1"
        ElseIf RadioButton7.Checked = True Then
            SaveSetting("Drarador", "ranom", "flat55", 2)
            serch1 = "2"
        ElseIf RadioButton8.Checked = True Then
            SaveSetting("Drarador", "ranom", "flat55", 3)
            serch1 = "3"
        End If
        Process1_Exited(sender, e)
    End Sub
End Class
