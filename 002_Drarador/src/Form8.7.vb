' Drives a record form over the bond2 table: lood_doc looks up the rows sharing one bon12 value,
' fills the header controls from the last of them, totals their credit column into the balance
' labels and binds all the rows to DataGrid1, or resets the controls to defaults for a new entry
' when none match. Setting Label9 during that load fires Label9_TextChanged, which derives Label31
' from the total. A batch menu command walks each distinct bnumber, loading it through
' TextBox1_Leave and, when the grid shows data, running Label25_Click and then Button5_Click. The
' remaining handlers forward menu items to label click handlers, hide controls or open another
' form.
Imports System.Data.SqlClient
Partial Public Class Form8
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Working state of the batch command in ToolStripMenuItem06_Click, kept at class level, so
    ''' values such as n23 outlive one run.
    ''' </summary>
    Private data_adapter35 As SqlDataAdapter
    Private data_set35 As DataSet
    Private data_row35 As DataRow
    Private kk35 As Integer
    ''' <summary>
    ''' n22 is the current row's bnumber and n23 the last one processed.
    ''' </summary>
    Private n22 As Integer
    Private n23 As Integer
    Private rj As Integer
    Private f As Integer
    Private query35 As String

    Friend WithEvents TextBox6 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox11 As System.Windows.Forms.TextBox
    Friend WithEvents ListBox2 As System.Windows.Forms.ListBox

    ''' <summary>
    ''' Describes one column: its database and display names, a delimiter, whether it takes part in
    ''' selecting and in display, and its text alignment. The constructor copies each argument into
    ''' the matching field.
    ''' </summary>
    Private Class FieldInfo
        Public DbName As String
        Public DisplayName As String
        Public Delimiter As String
        Public IsSelectField As Boolean
        Public IsDisplayField As Boolean
        Public FieldAlignment As HorizontalAlignment
        Public Sub New(ByVal db_name As String, ByVal display_name As String, ByVal field_delimiter As String, ByVal is_select_field As Boolean, ByVal is_display_field As Boolean, ByVal field_alignment As HorizontalAlignment)
            DbName = db_name
            DisplayName = display_name
            Delimiter = field_delimiter
            IsSelectField = is_select_field
            IsDisplayField = is_display_field
            FieldAlignment = field_alignment
        End Sub
    End Class


    ''' <summary>
    ''' Moving over Label86 sets Label84 and Label85 to regular 14-point Traditional Arabic,
    ''' creating new Font objects on every mouse-move event.
    ''' </summary>
    Private Sub Label86_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Label86.MouseMove
        Label84.Font = New Font("Traditional Arabic", 14, FontStyle.Regular)
        Label85.Font = New Font("Traditional Arabic", 14, FontStyle.Regular)
    End Sub

    ''' <summary>
    ''' Clicking any of these labels clears and hides ListBox2.
    ''' </summary>
    Private Sub Label3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label4.Click, Label5.Click, Label8.Click, Label3.Click, Label78.Click,
        Label79.Click, Label12.Click, Label11.Click, Label10.Click, Label9.Click, Label18.Click, Label17.Click, Label23.Click, Label207.Click
        ListBox2.Items.Clear()
        ListBox2.Visible = False
    End Sub

    Private Sub Button51_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button51.Click
        ' Each click creates and shows a separate, non-modal Form59 instance.
        Dim q As New Form59
        q.Show()
    End Sub

    Private Sub Button52_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button52.Click
        GroupBox23.Visible = False
    End Sub

    ''' <summary>
    ''' Menu items forward to the label handlers with the same sender and arguments, so both entry
    ''' points share one code path and lood_doc enables or disables each pair together.
    ''' </summary>
    Private Sub ToolStripMenuItem01_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem01.Click
        Label21_Click(sender, e)
    End Sub

    Private Sub ToolStripMenuItem06_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem06.Click
        Try
            ' Ordering by bnumber puts equal numbers next to each other, which lets the loop
            ' process each distinct number once by comparing only with the previous row; e.g. 3,
            ' 3, 5 loads 3 and then 5.
            query35 = "select * from bond2 order by bnumber"
            data_adapter35 = New SqlDataAdapter(query35, CSUD)
            data_set35 = New DataSet
            data_adapter35.Fill(data_set35)
            kk35 = data_set35.Tables(0).Rows.Count - 1
            If kk35 >= 0 Then
                For rj = 0 To kk35
                    data_row35 = data_set35.Tables(0).Rows(rj)
                    ' Val turns a non-numeric bnumber into 0.
                    n22 = Val(data_row35.Item("bnumber"))
                    ' The first row is handled on its own because n23 is a field that may still
                    ' hold the last number of an earlier run; without this, a first number equal
                    ' to it would be skipped.
                    If rj = 0 Then
                        n23 = n22
                        TextBox1.Text = n23
                        ' TextBox1_Leave is called directly to load the number, and DoEvents then
                        ' lets pending UI messages run before the grid's first cell is checked.
                        TextBox1_Leave(sender, e)
                        Application.DoEvents()
                        ' Only a grid whose first cell has text gets Label25_Click followed by
                        ' Button5_Click.
                        If DataGrid1.Item(0, 0).ToString <> "" Then
                            Label25_Click(sender, e)
                            Button5_Click(sender, e)
                        End If
                    ElseIf n22 <> n23 Then
                        n23 = n22
                        TextBox1.Text = n23
                        TextBox1_Leave(sender, e)
                        Application.DoEvents()
                        If DataGrid1.Item(0, 0).ToString <> "" Then
                            Label25_Click(sender, e)
                            Button5_Click(sender, e)
                        End If
                    End If
                Next
            End If
        Catch ex As Exception
            ' Any exception ends the whole pass, so numbers after the failing one are not
            ' processed.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1851")
        End Try
    End Sub

    Private Sub ToolStripMenuItem03_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem03.Click
        Label24_Click(sender, e)
    End Sub

    Private Sub ToolStripMenuItem02_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem02.Click
        Label25_Click(sender, e)
    End Sub

    Private Sub ToolStripMenuItem04_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem04.Click
        Label26_Click(sender, e)
    End Sub


    Private Sub ToolStripMenuItem07_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem07.Click
        Label27_Click(sender, e)
    End Sub

    Private Sub ToolStripMenuItem05_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem05.Click
        Label37_Click(sender, e)
    End Sub

    Private Sub TextBox9_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox9.KeyPress
        If e.KeyChar = ChrW(13) Then
            ' Val drops trailing text and turns an empty box into 0, which lood_doc then replaces
            ' with 1.
            lood_doc(Val(TextBox9.Text.Trim))
        End If
    End Sub

    Public Sub lood_doc(ByVal t1 As String)
        Try
            Me.Cursor = Cursors.WaitCursor

            new_bond11 = "o"
            ' This compares strings, not numbers: "0", "0.5" and "-3" sort before "1" and become
            ' "1", while "10" does not.
            If t1 = "" Or t1 < "1" Then t1 = "1"
            strSQL6 = "select * from bond2 where bon12 = @bon12 "
            data_adapter6 = New SqlDataAdapter(strSQL6, CSUD)
            data_adapter6.SelectCommand.Parameters.AddWithValue("@bon12", t1)
            data_set6 = New DataSet
            data_adapter6.Fill(data_set6)
            kk6 = data_set6.Tables(0).Rows.Count - 1
            If kk6 >= 0 Then
                ' Several rows may share one bon12. The header controls are filled from the last
                ' row returned, and all rows are used for the credit total below.
                data_row6 = data_set6.Tables(0).Rows(kk6)
                Label93.Visible = False

                TextBox1.Text = Val(data_row6.Item("bnumber"))
                old_number = TextBox1.Text
                now_orderz = col_text(data_row6.Item("orderz"))
                TextBox3.Text = col_text(data_row6.Item("gacount"))
                old_name = TextBox3.Text

                TextBox9.Text = data_row6.Item("bon12")

                ComboBox19.Text = col_text(data_row6.Item("bon1"))

                TextBox2.Text = col_text(data_row6.Item("bnote"))
                DomainUpDown1.Text = col_text(data_row6.Item("brank"))
                Label78.Text = col_text(data_row6.Item("bname"))

                Label68.Text = col_text(data_row6.Item("bon20"))
                ComboBox2.Text = col_text(data_row6.Item("bon11"))
                ComboBox3.Text = col_text(data_row6.Item("bon13"))
                DateTimePicker1.Text = col_text(data_row6.Item("dedate"))

                ComboBox11.Text = col_text(data_row6.Item("bon4"))
                TextBox8.Text = col_text(data_row6.Item("bon5"))
                TextBox7.Text = col_text(data_row6.Item("bon8"))
                DateTimePicker3.Text = col_text(data_row6.Item("bon9"))
                ComboBox4.Text = col_text(data_row6.Item("bon10"))
                Label18.Text = col_text(data_row6.Item("bal1"))
                Label17.Text = col_text(data_row6.Item("bal2"))

                ' Mode 1 or 3 adds the summed credit d to the opening balance and keeps the sign.
                ' With bal1 0, bal2 100 and d 30, ff = -100 + 30 = -70, so Label11 shows 0 and
                ' Label12 shows -70.
                If get_exbal = 1 Or get_exbal = 3 Then
                    d = 0
                    For r = 0 To kk6
                        data_row7 = data_set6.Tables(0).Rows(r)
                        d = d + data_row7.Item("credit")
                    Next
                    Label9.Text = d
                    Label63.Text = Label9.Text
                    Label10.Text = 0

                    Dim ff As Decimal
                    If Val(Label18.Text) > 0 Then
                        ff = Val(Label18.Text) + d
                    ElseIf Val(Label17.Text) > 0 Then
                        ff = (Val(Label17.Text) * -1) + d
                    Else
                        ff = Val(Label18.Text) + d
                    End If
                    If ff > 0 Then
                        Label11.Text = ff
                        Label12.Text = 0
                    ElseIf ff < 0 Then
                        Label11.Text = 0
                        Label12.Text = ff
                    Else
                        Label11.Text = 0
                        Label12.Text = 0
                    End If
                ElseIf get_exbal = 2 Then
                    d = 0
                    For r = 0 To kk6
                        data_row7 = data_set6.Tables(0).Rows(r)
                        d = d + Val(data_row7.Item("credit"))
                    Next
                    ' Assigning Label9 fires Label9_TextChanged, which recomputes Label31 from
                    ' this total, but only when the text actually changes.
                    Label9.Text = d
                    Label10.Text = d
                    Label63.Text = 0
                    If Val(Label18.Text) + Val(Label63.Text) - (Val(Label17.Text) + Val(Label10.Text)) > 0 Then
                        Label11.Text = Val(Label18.Text) + Val(Label63.Text) - (Val(Label17.Text) + Val(Label10.Text))
                        Label12.Text = 0
                    ElseIf Val(Label18.Text) + Val(Label63.Text) - (Val(Label17.Text) + Val(Label10.Text)) <> 0 Then
                        Label11.Text = 0
                        Label12.Text = Math.Abs(Val(Label18.Text) + Val(Label63.Text) - (Val(Label17.Text) + Val(Label10.Text)))
                    Else
                        Label11.Text = 0
                        Label12.Text = 0
                    End If
                End If


                ' A found record always disables Label21 and its menu item. The other three pairs
                ' follow ugetd, ugetu and ugetp, where 0 disables the pair.
                Label21.Enabled = False
                ToolStripMenuItem01.Enabled = False

                If ugetd = 0 Then
                    Label24.Enabled = False
                    ToolStripMenuItem03.Enabled = False
                Else
                    Label24.Enabled = True
                    ToolStripMenuItem03.Enabled = True
                End If

                If ugetu = 0 Then
                    Label25.Enabled = False
                    ToolStripMenuItem02.Enabled = False
                Else
                    Label25.Enabled = True
                    ToolStripMenuItem02.Enabled = True
                End If

                If ugetp = 0 Then
                    Label37.Enabled = False
                    ToolStripMenuItem05.Enabled = False

                Else
                    Label37.Enabled = True
                    ToolStripMenuItem05.Enabled = True
                End If

            Else
                ' With no match, Label93 is shown and the form is reset for a new entry under
                ' number t1. Defaults come from user_name, bas42 and rsdnshow (or reselw when
                ' rsdnshow is empty), balances are zeroed, and each action label and menu item is
                ' disabled.
                Label93.Visible = True
                TextBox1.Text = t1
                old_number = TextBox1.Text
                now_orderz = 0
                TextBox3.Text = ""
                TextBox3.Enabled = True
                old_name = ""
                TextBox9.Text = ""
                ComboBox19.Text = ""
                TextBox2.Text = ""
                DomainUpDown1.Text = "1"
                Label78.Text = user_name
                Label68.Text = ""
                ComboBox2.Text = ""
                ComboBox11.Text = bas42
                TextBox8.Text = 1
                If rsdnshow = "" Then
                    ComboBox3.Text = reselw
                Else
                    ComboBox3.Text = rsdnshow
                End If
                DateTimePicker1.Value = Now
                TextBox7.Text = ""
                DateTimePicker3.Value = Now
                ComboBox4.Text = ""
                Label18.Text = 0
                Label17.Text = 0
                Label9.Text = 0
                Label10.Text = 0
                Label11.Text = 0
                Label12.Text = 0

                Label37.Enabled = False
                Label21.Enabled = False
                ToolStripMenuItem01.Enabled = False
                Label24.Enabled = False
                ToolStripMenuItem03.Enabled = False
                Label25.Enabled = False
                ToolStripMenuItem02.Enabled = False
                Label37.Enabled = False
                ToolStripMenuItem05.Enabled = False
            End If
            ' Runs after either branch, so in the no-match case the grid is bound to the empty
            ' result table.
            DisplayResults6()
            DataGrid1.DataSource = data_set6.Tables(0)

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4675")
        Finally
            ' Finally restores the cursor even when the lookup throws.
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Label31 = Label9 × TextBox11, with Label9 capped at TextBox6 unless TextBox6 is 0. For
    ''' example, Label9 500, TextBox6 300 and TextBox11 0.1 give 30, while TextBox6 0 gives 50. A
    ''' Label9 of zero or less gives 0.
    ''' </summary>
    Private Sub Label9_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label9.TextChanged
        Try
            Dim t As Decimal
            If Val(Label9.Text) > 0 Then
                If Val(TextBox6.Text) = 0 Then
                    t = Val(Label9.Text) * Val(TextBox11.Text)
                Else
                    If Val(Label9.Text) <= Val(TextBox6.Text) Then
                        t = Val(Label9.Text) * Val(TextBox11.Text)
                    ElseIf Val(Label9.Text) > Val(TextBox6.Text) Then
                        t = Val(TextBox6.Text) * Val(TextBox11.Text)
                    End If
                End If
                ' Passing the value through countn (the "n" format with the company's decimal places) rounds t.
                t = t.ToString(countn)
                Label31.Text = t
            Else
                Label31.Text = 0
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A5715")
        End Try
    End Sub


    ''' <summary>
    ''' Delegate signature for handlers that receive a form id and the chosen DataRowView.
    ''' </summary>
    Public Delegate Sub RecordSelectedEventHandler(ByVal form_id As String, ByVal data_row_view As DataRowView)

End Class
