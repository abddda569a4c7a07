' Gives keyboard users the same hover highlight and click actions as the mouse: each button's
' Enter, Leave and Click handlers call the matching label handlers, so both paths run the same
' code. It also runs database lookups against table drarador005 through the CSUD connection. Those
' lookups put a bnumber into TextBox1 and then call TextBox1_Leave, which must fill DataGrid1
' before the grid's first cell is checked. The lookup handlers share class-level fields (query35,
' data_adapter35, data_set35, kk35, data_row35, n22, n23), so each call overwrites what the
' previous one left there.
Imports System.Data.SqlClient
Partial Public Class Form90
    Inherits System.Windows.Forms.Form

    '===========================================================================================================================
    Public Delegate Sub RecordSelectedEventHandler(ByVal form_id As String, ByVal data_row_view As DataRowView)
    ''' <summary>
    ''' Holds one column's settings: its database name, display caption, delimiter, alignment, and
    ''' two flags. One flag says whether the column goes into the selected row, the other whether it
    ''' shows in the grid.
    ''' </summary>
    Private Class FieldInfo

        Public DbName As String
        Public DisplayName As String
        Public Delimiter As String
        Public IsSelectField As Boolean     ' True if displayed field will be in the resulting row.
        Public IsDisplayField As Boolean    ' True if field is displayed in the grid
        Public FieldAlignment As HorizontalAlignment

        ''' <summary>
        ''' Copies each argument into the field of the same meaning, with no checks, so empty or
        ''' null names are stored as given.
        ''' </summary>
        Public Sub New(ByVal db_name As String, ByVal display_name As String, ByVal field_delimiter As String, ByVal is_select_field As Boolean, ByVal is_display_field As Boolean, ByVal field_alignment As HorizontalAlignment)
            DbName = db_name
            DisplayName = display_name
            Delimiter = field_delimiter
            IsSelectField = is_select_field
            IsDisplayField = is_display_field
            FieldAlignment = field_alignment
        End Sub

    End Class
    '===========================================================================================================================
    Private Sub Button12_Enter(sender As Object, e As EventArgs) Handles Button12.Enter
        ' Calls the group's Label47 handler first and then highlights Label42, so the paired label
        ' ends up styled. Nothing is passed as the mouse arguments, so the called handlers must
        ' not depend on e.
        Label47_MouseMove(sender, Nothing)
        Label42_MouseMove(sender, Nothing)
    End Sub
    ''' <summary>
    ''' Leave calls only the Label47 handler, the same call that comes before the highlight on
    ''' Enter.
    ''' </summary>
    Private Sub Button12_Leave(sender As Object, e As EventArgs) Handles Button12.Leave
        Label47_MouseMove(sender, Nothing)
    End Sub
    Private Sub Button13_Enter(sender As Object, e As EventArgs) Handles Button13.Enter
        Label47_MouseMove(sender, Nothing)
        Label43_MouseMove(sender, Nothing)
    End Sub
    Private Sub Button13_Leave(sender As Object, e As EventArgs) Handles Button13.Leave
        Label47_MouseMove(sender, Nothing)
    End Sub

    Private Sub Button14_Enter(sender As Object, e As EventArgs) Handles Button14.Enter
        Label47_MouseMove(sender, Nothing)
        Label41_MouseMove(sender, Nothing)
    End Sub
    Private Sub Button14_Leave(sender As Object, e As EventArgs) Handles Button14.Leave
        Label47_MouseMove(sender, Nothing)
    End Sub

    ''' <summary>
    ''' Click goes to the label's Click handler so button and label share one action; inside that
    ''' handler sender is the button, not the label.
    ''' </summary>
    Private Sub Button15_Click(sender As Object, e As EventArgs) Handles Button15.Click
        Label35_Click(sender, e)
    End Sub
    Private Sub Button16_Click(sender As Object, e As EventArgs) Handles Button16.Click
        Label36_Click(sender, e)
    End Sub

    Private Sub Button15_Enter(sender As Object, e As EventArgs) Handles Button15.Enter
        Label46_MouseMove(sender, Nothing)
        Label35_MouseMove(sender, Nothing)
    End Sub
    Private Sub Button15_Leave(sender As Object, e As EventArgs) Handles Button15.Leave
        Label46_MouseMove(sender, Nothing)
    End Sub

    Private Sub Button16_Enter(sender As Object, e As EventArgs) Handles Button16.Enter
        Label46_MouseMove(sender, Nothing)
        Label36_MouseMove(sender, Nothing)
    End Sub
    Private Sub Button16_Leave(sender As Object, e As EventArgs) Handles Button16.Leave
        Label46_MouseMove(sender, Nothing)
    End Sub

    Private Sub Button17_Click(sender As Object, e As EventArgs) Handles Button17.Click
        Label30_Click(sender, e)
    End Sub
    Private Sub Button18_Click(sender As Object, e As EventArgs) Handles Button18.Click
        Label29_Click(sender, e)
    End Sub

    ''' <summary>
    ''' The same Enter/Leave pairing, with Label1 as the group handler and Label30 as the label to
    ''' highlight.
    ''' </summary>
    Private Sub Button17_Enter(sender As Object, e As EventArgs) Handles Button17.Enter
        Label1_MouseMove(sender, Nothing)
        Label30_MouseMove(sender, Nothing)
    End Sub
    Private Sub Button17_Leave(sender As Object, e As EventArgs) Handles Button17.Leave
        Label1_MouseMove(sender, Nothing)
    End Sub

    Private Sub Button18_Enter(sender As Object, e As EventArgs) Handles Button18.Enter
        Label1_MouseMove(sender, Nothing)
        Label29_MouseMove(sender, Nothing)
    End Sub
    Private Sub Button18_Leave(sender As Object, e As EventArgs) Handles Button18.Leave
        Label1_MouseMove(sender, Nothing)
    End Sub
    '===================================================================================
    Private Sub Button19_Click(sender As Object, e As EventArgs) Handles Button19.Click
        Label75_Click(sender, e)
    End Sub
    Private Sub Button19_Enter(sender As Object, e As EventArgs) Handles Button19.Enter
        Label75_MouseMove(sender, Nothing)
    End Sub
    Private Sub Button19_Leave(sender As Object, e As EventArgs) Handles Button19.Leave
        Label76_MouseMove(sender, Nothing)
    End Sub

    ''' <summary>
    ''' Shows a new Form72 without waiting, then closes this form right away.
    ''' </summary>
    Private Sub Label75_Click(sender As Object, e As EventArgs) Handles Label75.Click
        Dim f As New Form72
        f.Show()
        Me.Close()
    End Sub
    ''' <summary>
    ''' Each mouse move creates a new Font object to set the bold underlined highlight.
    ''' </summary>
    Private Sub Label75_MouseMove(sender As Object, e As MouseEventArgs) Handles Label75.MouseMove
        Label75.Font = New Font("Traditional Arabic", 14, FontStyle.Bold Or FontStyle.Underline)
    End Sub
    ''' <summary>
    ''' Moving over Label76 returns Label75 to regular style; Button19_Leave reuses this to clear
    ''' the highlight that Button19_Enter set.
    ''' </summary>
    Private Sub Label76_MouseMove(sender As Object, e As MouseEventArgs) Handles Label76.MouseMove
        Label75.Font = New Font("Traditional Arabic", 14, FontStyle.Regular)
    End Sub
    '===================================================================================
    Private Sub Label81_Click(sender As Object, e As EventArgs) Handles Label81.Click
        ' Hides GroupBox11 without clearing any of its contents.
        GroupBox11.Visible = False
    End Sub
    Private Sub Label81_MouseMove(sender As Object, e As MouseEventArgs) Handles Label81.MouseMove
        Label81.Font = New Font("Traditional Arabic", 14, FontStyle.Bold Or FontStyle.Underline)
    End Sub
    Private Sub Label82_MouseMove(sender As Object, e As MouseEventArgs) Handles Label82.MouseMove
        Label81.Font = New Font("Traditional Arabic", 14, FontStyle.Regular)
    End Sub

    Private Sub Button20_Click(sender As Object, e As EventArgs) Handles Button20.Click
        Label81_Click(sender, e)
    End Sub
    Private Sub Button20_Enter(sender As Object, e As EventArgs) Handles Button20.Enter
        Label81_MouseMove(sender, Nothing)
    End Sub
    Private Sub Button20_Leave(sender As Object, e As EventArgs) Handles Button20.Leave
        Label82_MouseMove(sender, Nothing)
    End Sub
    '===================================================================================
    Private Sub Button21_Click(sender As Object, e As EventArgs) Handles Button21.Click
        Label84_Click(sender, e)
    End Sub
    Private Sub Button22_Click(sender As Object, e As EventArgs) Handles Button22.Click
        Label85_Click(sender, e)
    End Sub

    Private Sub Button21_Enter(sender As Object, e As EventArgs) Handles Button21.Enter
        Label86_MouseMove(sender, Nothing)
        Label84_MouseMove(sender, Nothing)
    End Sub
    Private Sub Button21_Leave(sender As Object, e As EventArgs) Handles Button21.Leave
        Label86_MouseMove(sender, Nothing)
    End Sub
    Private Sub Button22_Enter(sender As Object, e As EventArgs) Handles Button22.Enter
        Label86_MouseMove(sender, Nothing)
        Label85_MouseMove(sender, Nothing)
    End Sub
    Private Sub Button22_Leave(sender As Object, e As EventArgs) Handles Button22.Leave
        Label86_MouseMove(sender, Nothing)
    End Sub

    ''' <summary>
    ''' Clears both label highlights, hides GroupBox12 and brings GroupBox2 to the front. It then
    ''' copies TextBox3's text into TextBox4 for use there.
    ''' </summary>
    Private Sub Label84_Click(sender As Object, e As EventArgs) Handles Label84.Click
        Label86_MouseMove(sender, Nothing)
        GroupBox12.Visible = False
        GroupBox2.Visible = True
        GroupBox2.BringToFront()
        TextBox4.Text = TextBox3.Text
    End Sub
    ''' <summary>
    ''' Resets acount_exist1 to 0, then empties TextBox2 and gives it focus so a value can be typed
    ''' again.
    ''' </summary>
    Private Sub Label85_Click(sender As Object, e As EventArgs) Handles Label85.Click
        Label86_MouseMove(sender, Nothing)
        GroupBox12.Visible = False
        acount_exist1 = 0
        TextBox2.Text = ""
        TextBox2.Focus()
    End Sub

    Private Sub Label84_MouseMove(sender As Object, e As MouseEventArgs) Handles Label84.MouseMove
        ' Resets both Label84 and Label85 first, so only the label under the pointer stays bold.
        Label86_MouseMove(sender, e)
        Label84.Font = New Font("Traditional Arabic", 14, FontStyle.Bold Or FontStyle.Underline)
    End Sub
    Private Sub Label85_MouseMove(sender As Object, e As MouseEventArgs) Handles Label85.MouseMove
        Label86_MouseMove(sender, e)
        Label85.Font = New Font("Traditional Arabic", 14, FontStyle.Bold Or FontStyle.Underline)
    End Sub

    Private Sub Label86_MouseMove(sender As Object, e As MouseEventArgs) Handles Label86.MouseMove
        Label84.Font = New Font("Traditional Arabic", 14, FontStyle.Regular)
        Label85.Font = New Font("Traditional Arabic", 14, FontStyle.Regular)
    End Sub
    '==================================================================================================================
    Private Sub Label3_Click(sender As Object, e As EventArgs) Handles Label12.Click, Label11.Click, Label10.Click, Label9.Click, Label8.Click, Label6.Click, Label5.Click, Label4.Click, Label3.Click, Label17.Click, Label18.Click, Label23.Click, Label207.Click, Label78.Click, Label79.Click
        ' ===========================================
        ListBox2.Items.Clear()
        ' Any of the fifteen labels in the Handles list empties ListBox2 and hides it, so it does
        ' not reappear with stale items.
        ListBox2.Visible = False
    End Sub
    Private Sub Label31_Click(sender As Object, e As EventArgs) Handles Label34.Click, Label33.Click, Label32.Click, Label31.Click, Label44.Click, Label46.Click, Label83.Click
        ' ===========================================
        ListBox3.Items.Clear()
        ' The seven listed labels do the same for ListBox3.
        ListBox3.Visible = False
    End Sub
    '===================================================================================
    Private Sub MenuItem8_Click(sender As Object, e As EventArgs) Handles MenuItem8.Click
        ' The menu item runs the same code as a click on Label37.
        Label37_Click(sender, e)
    End Sub

    Private Sub CheckBox1_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox1.CheckedChanged
        ' All five labels are made visible and then hidden again when the box is unchecked, so
        ' each label's final visibility always equals CheckBox1.Checked.
        Label17.Visible = True
        Label18.Visible = True
        Label8.Visible = True
        Label11.Visible = True
        Label12.Visible = True
        If CheckBox1.Checked = False Then
            Label17.Visible = False
            Label18.Visible = False
            Label8.Visible = False
            Label11.Visible = False
            Label12.Visible = False
        End If
    End Sub
    Private Sub MenuItem9_Click(sender As Object, e As EventArgs) Handles MenuItem9.Click
        ' Loads every drarador005 row sorted by bnumber. The first row and each row whose bnumber
        ' differs from the previous one loads that number through TextBox1_Leave. If the grid then
        ' has a non-empty first cell, Label25_Click and Button5_Click run. For bnumbers 1,1,2,5,5
        ' this runs for 1, 2 and 5 only. Sorting keeps equal numbers together, so each distinct
        ' value is handled once.
        Try
            query35 = "select * from drarador005 order by bnumber"
            data_adapter35 = New SqlDataAdapter(query35, CSUD)
            data_set35 = New DataSet
            data_adapter35.Fill(data_set35)
            ' kk35 is the last row index; an empty table gives -1, which skips the loop.
            kk35 = data_set35.Tables(0).Rows.Count - 1
            If kk35 >= 0 Then
                For rj = 0 To kk35
                    data_row35 = data_set35.Tables(0).Rows(rj)
                    n22 = Val(data_row35.Item("bnumber"))
                    If rj = 0 Then
                        n23 = n22
                        TextBox1.Text = n23
                        TextBox1_Leave(sender, e)
                        ' An exception anywhere in the loop, including reading this cell, jumps to
                        ' the Catch. That ends the whole run, so the remaining numbers are not
                        ' processed.
                        If DataGrid1.Item(0, 0).ToString <> "" Then
                            Label25_Click(sender, e)
                            Button5_Click(sender, e)
                        End If
                    Else
                        ' n23 holds the last number processed; n22 is the current row's number
                        ' after Val, so non-numeric values count as 0.
                        If n22 <> n23 Then
                            n23 = n22
                            TextBox1.Text = n23
                            TextBox1_Leave(sender, e)
                            If DataGrid1.Item(0, 0).ToString <> "" Then
                                Label25_Click(sender, e)
                                Button5_Click(sender, e)
                            End If
                        End If
                    End If
                Next
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1851")
        End Try
    End Sub
    Private Sub TextBox8_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextBox8.KeyPress
        Try
            ' Only the Enter key (character 13) starts the lookup early; Leave runs it again when
            ' focus later moves away.
            If e.KeyChar = ChrW(13) Then
                TextBox8_Leave(sender, e)
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1862")
        End Try
    End Sub
    Private Sub TextBox8_Leave(sender As Object, e As EventArgs) Handles TextBox8.Leave
        Dim ss As String
        Try
            ' Val reads the leading number and gives 0 for text without one; "12ab" becomes 12 and
            ' is stored as the string "12".
            ss = Val(TextBox8.Text.Trim)
            query35 = "select * from drarador005 where orderz = @orderz "
            data_adapter35 = New SqlDataAdapter(query35, CSUD)
            ' The value is passed as a parameter instead of being joined into the SQL text.
            data_adapter35.SelectCommand.Parameters.AddWithValue("@orderz", ss)
            data_set35 = New DataSet
            data_adapter35.Fill(data_set35)
            kk35 = data_set35.Tables(0).Rows.Count - 1
            If kk35 >= 0 Then
                ' When several rows match, only the last one returned (index kk35) is used; with
                ' no match nothing changes.
                data_row35 = data_set35.Tables(0).Rows(kk35)
                n23 = Val(data_row35.Item("bnumber"))
                ' A bnumber of 0, including a non-numeric value turned into 0 by Val, is replaced
                ' with 1.
                If n23 = 0 Then
                    n23 = 1
                End If
                TextBox1.Text = n23
                ' Runs TextBox1's lookup with TextBox8 as sender, the same path used when the user
                ' leaves TextBox1.
                TextBox1_Leave(sender, e)
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1863")
        End Try
    End Sub
    Private Sub TextBox8_TextChanged(sender As Object, e As EventArgs) Handles TextBox8.TextChanged
    End Sub

    Private Sub Button51_Click(sender As Object, e As EventArgs) Handles Button51.Click
        Dim f As Form59
        ' Opens Form59 without waiting; unlike Label75_Click, this form stays open.
        f = New Form59
        f.Show()
    End Sub
    Private Sub Button52_Click(sender As Object, e As EventArgs) Handles Button52.Click
        ' Hides GroupBox23 and leaves its controls as they are.
        GroupBox23.Visible = False
    End Sub
    Private Sub TextBox1_TextChanged(sender As Object, e As EventArgs) Handles TextBox1.TextChanged
    End Sub
    Private Sub DataGrid1_KeyUp(sender As Object, e As KeyEventArgs) Handles DataGrid1.KeyUp
    End Sub
    Private Sub DataGrid1_Navigate(sender As Object, ne As NavigateEventArgs) Handles DataGrid1.Navigate
    End Sub
    Private Sub ListBox1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ListBox1.SelectedIndexChanged
    End Sub
End Class
