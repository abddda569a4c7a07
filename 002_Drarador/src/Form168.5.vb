' Looks up a record in libraa03 by the number typed into TextBox5 (Enter key or Button1) and
' copies its columns into the form's text boxes, labels, date pickers and choice controls. Loading
' the record sets check boxes and radio buttons, which fires their CheckedChanged handlers: the
' six check boxes clear one another so at most one stays checked, and the radio buttons decide
' whether TextBox15 can be edited. Setting ComboBox3's text fires a second query that fetches that
' employee's phone into Label43. Errors from either query are caught and shown in a message box.
Imports System.Data.SqlClient
Partial Public Class Form168
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Query state kept on the form between calls; lode_contact rebuilds the adapter and data set
    ''' on each call, so they only hold the latest lookup.
    ''' </summary>
    Dim data_adapter6 As SqlDataAdapter
    Dim data_set6 As DataSet
    Dim data_row6 As DataRow
    Dim strSQL6 As String
    ''' <summary>
    ''' Index of the last returned row, or -1 when the query finds nothing.
    ''' </summary>
    Dim kk6 As Integer
    Dim dooo1 As Integer

    ''' <summary>
    ''' Declared WithEvents so the Handles clauses below attach their CheckedChanged and KeyPress
    ''' handlers.
    ''' </summary>
    Friend WithEvents RadioButton1 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton3 As System.Windows.Forms.RadioButton
    Friend WithEvents ListView2 As System.Windows.Forms.ListView
    Friend WithEvents RadioButton4 As System.Windows.Forms.RadioButton

    Private Sub ListView2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ListView2.KeyPress
        ' Enter reuses the double-click handler so the keyboard can pick an item. In a single-line
        ' If, every colon-separated statement after Then is conditional, so only Escape hides the
        ' list and returns focus to TextBox3 with its text selected.
        If e.KeyChar = Chr(13) Then ListView2_DoubleClick(sender, e)
        If e.KeyChar = Chr(27) Then ListView2.Visible = False : TextBox3.Focus() : TextBox3.SelectAll()
    End Sub

    ''' <summary>
    ''' Fills the form from the libraa03 row whose taa01 equals t1, sending the number as a string
    ''' parameter. When several rows match, the last one returned is shown; when none match, no
    ''' field is filled, though focus still moves to TextBox7.
    ''' </summary>
    Sub lode_contact(ByVal t1 As Integer)
        Try
            strSQL6 = "select * from libraa03 where taa01 = @t1 "
            data_adapter6 = New SqlDataAdapter(strSQL6, CSUD)
            data_adapter6.SelectCommand.Parameters.AddWithValue("@t1", CStr(t1))
            data_set6 = New DataSet
            data_adapter6.Fill(data_set6)
            ' For example, two matching rows give kk6 = 1, so Rows(1), the second row, is used.
            kk6 = data_set6.Tables(0).Rows.Count - 1
            If kk6 >= 0 Then
                data_row6 = data_set6.Tables(0).Rows(kk6)
                dooo1 = "1"


                ' A DBNull in any column makes its assignment throw. The Catch below reports it;
                ' controls filled before that column keep their new values, and later ones keep
                ' the previous record's values.
                TextBox1.Text = data_row6.Item("taa04")  ' tabel
                TextBox2.Text = data_row6.Item("taa07")  'jahaa
                dooo1 = "1"
                TextBox3.Text = data_row6.Item("taa06")  ' sharih
                ComboBox2.Text = data_row6.Item("taa08")  ' markz

                Label38.Text = data_row6.Item("taa11")  ' customer code 
                Label16.Text = data_row6.Item("taa12")  ' customer name
                Label34.Text = data_row6.Item("taa13")  ' customer phone
                Label15.Text = data_row6.Item("taa14")  ' customer address
                Label18.Text = data_row6.Item("taa15")  ' customer contractnum
                Label26.Text = data_row6.Item("taa16")  ' customer contractstate
                Label44.Text = data_row6.Item("taa24")

                ' An open contract (عقد مفتوح) re-enables check boxes 4, 2 and 5, and an ended
                ' contract (عقد منتهي) clears and disables them. Any other value leaves them as
                ' the previous record set them.
                If (data_row6.Item("taa16") = "عقد مفتوح") Then

                    Label18.ForeColor = Color.DarkGreen
                    Label26.ForeColor = Color.DarkGreen
                    CheckBox4.Enabled = True
                    CheckBox2.Enabled = True
                    CheckBox5.Enabled = True

                ElseIf (data_row6.Item("taa16") = "عقد منتهي") Then
                    Label18.ForeColor = Color.Red
                    Label26.ForeColor = Color.Red
                    CheckBox4.Checked = False
                    CheckBox4.Enabled = False
                    CheckBox2.Checked = False
                    CheckBox2.Enabled = False
                    CheckBox5.Checked = False
                    CheckBox5.Enabled = False
                End If

                Label71.Text = data_row6.Item("taa17")
                TextBox6.Text = data_row6.Item("taa09")  ' mandub

                ' The column text is parsed into a date. A value that doesn't parse throws and
                ' ends the load in the Catch below.
                DateTimePicker1.Text = data_row6.Item("taa02") ' date eltablegh
                DateTimePicker2.Text = data_row6.Item("taa05") ' date adkhal

                ' Setting this text fires ComboBox3's TextChanged handler, which looks up the
                ' employee's phone.
                ComboBox3.Text = data_row6.Item("taa18")
                ' visitplace


                If (data_row6.Item("taa29") = "هاتف") Then
                    RadioButton1.Checked = True
                ElseIf (data_row6.Item("taa29") = "انترنيت") Then
                    RadioButton2.Checked = True
                ElseIf (data_row6.Item("taa29") = "داخل الشركة") Then
                    RadioButton4.Checked = True
                ElseIf (data_row6.Item("taa29") = "زيارة عميل") Then
                    RadioButton3.Checked = True
                End If

                ' Runs after the contract check, so an installation or training request overrides
                ' it. The matching box is checked, and its handler clears the other five. Then all
                ' six are locked so the request type can't be changed.
                If (data_row6.Item("taa22") = "طلب تركيب") Then
                    CheckBox5.Checked = True
                    CheckBox1.Enabled = False
                    CheckBox4.Enabled = False
                    CheckBox2.Enabled = False
                    CheckBox3.Enabled = False
                    CheckBox5.Enabled = False
                    CheckBox6.Enabled = False
                ElseIf (data_row6.Item("taa22") = "طلب تدريب") Then
                    CheckBox3.Checked = True
                    CheckBox1.Enabled = False
                    CheckBox4.Enabled = False
                    CheckBox2.Enabled = False
                    CheckBox3.Enabled = False
                    CheckBox5.Enabled = False
                    CheckBox6.Enabled = False
                End If

            End If
            ' Runs whether or not a row was found.
            TextBox7.Select()
            TextBox7.Focus()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4276")
        End Try
    End Sub


    ''' <summary>
    ''' Val keeps the leading number in the text, so "12abc" loads 12 and an empty box loads 0. The
    ''' value passes through a String before it is converted back to Integer for lode_contact.
    ''' </summary>
    Private Sub TextBox5_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox5.KeyPress
        If e.KeyChar = Chr(13) Then
            Dim mys As String
            mys = Val(TextBox5.Text.Trim)
            Try
                lode_contact(mys)
            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4276")
            End Try
        End If

    End Sub

    ''' <summary>
    ''' The six CheckedChanged handlers together make the boxes act as one exclusive group. Checking
    ''' any box clears the other five, whose own handlers then do nothing because they are
    ''' unchecked. Unchecking a box leaves all six clear.
    ''' </summary>
    Private Sub CheckBox1_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBox1.CheckedChanged
        If CheckBox1.Checked = True Then
            CheckBox2.Checked = False
            CheckBox3.Checked = False
            CheckBox4.Checked = False
            CheckBox5.Checked = False
            CheckBox6.Checked = False
        End If
    End Sub

    Private Sub CheckBox2_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBox2.CheckedChanged
        If CheckBox2.Checked = True Then
            CheckBox1.Checked = False
            CheckBox3.Checked = False
            CheckBox4.Checked = False
            CheckBox5.Checked = False
            CheckBox6.Checked = False
        End If
    End Sub

    Private Sub CheckBox3_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBox3.CheckedChanged
        If CheckBox3.Checked = True Then
            CheckBox1.Checked = False
            CheckBox2.Checked = False
            CheckBox4.Checked = False
            CheckBox5.Checked = False
            CheckBox6.Checked = False
        End If
    End Sub

    Private Sub CheckBox4_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBox4.CheckedChanged
        If CheckBox4.Checked = True Then
            CheckBox1.Checked = False
            CheckBox2.Checked = False
            CheckBox3.Checked = False
            CheckBox5.Checked = False
            CheckBox6.Checked = False
        End If
    End Sub

    Private Sub CheckBox5_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBox5.CheckedChanged
        If CheckBox5.Checked = True Then
            CheckBox1.Checked = False
            CheckBox2.Checked = False
            CheckBox3.Checked = False
            CheckBox4.Checked = False
            CheckBox6.Checked = False
        End If
    End Sub

    Private Sub CheckBox6_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBox6.CheckedChanged
        If CheckBox6.Checked = True Then
            CheckBox1.Checked = False
            CheckBox2.Checked = False
            CheckBox3.Checked = False
            CheckBox4.Checked = False
            CheckBox5.Checked = False
        End If
    End Sub

    ''' <summary>
    ''' Phone contact, like internet (RadioButton2) and in-company (RadioButton4), forces TextBox15
    ''' to 0 and disables it. Only RadioButton3 enables it.
    ''' </summary>
    Private Sub RadioButton1_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RadioButton1.CheckedChanged
        If RadioButton1.Checked = True Then
            TextBox15.Text = 0
            TextBox15.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Keeps the value at least 1, so empty, zero, negative or non-numeric text becomes 1. The
    ''' assignment fires this handler again, which stops because Val("1") is 1.
    ''' </summary>
    Private Sub TextBox10_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox10.TextChanged

        If Val(TextBox10.Text.Trim) < 1 Then
            TextBox10.Text = 1
        End If
    End Sub

    Private Sub RadioButton4_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RadioButton4.CheckedChanged
        If RadioButton4.Checked = True Then
            TextBox15.Text = "0"
            TextBox15.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Enables TextBox15 on any change of this button's state and keeps whatever value the box
    ''' holds.
    ''' </summary>
    Private Sub RadioButton3_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RadioButton3.CheckedChanged
        TextBox15.Enabled = True
    End Sub

    Private Sub RadioButton2_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RadioButton2.CheckedChanged
        If RadioButton2.Checked = True Then
            TextBox15.Text = "0"
            TextBox15.Enabled = False
        End If
    End Sub

    Private Sub TextBox5_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox5.TextChanged

    End Sub

    Private Sub ComboBox3_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBox3.SelectedIndexChanged

    End Sub

    ''' <summary>
    ''' Runs on every text change of ComboBox3, including each keystroke and the assignment in
    ''' lode_contact. Label43 gets that employee's phon1 only when exactly one employee has that
    ''' ename; no match or several matches leave the label as it was.
    ''' </summary>
    Private Sub TextChanged_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBox3.TextChanged
        Try

            strSQL2 = "select * from employee where ename = @ename "

            data_adapter2 = New SqlDataAdapter(strSQL2, CSUD)
            data_adapter2.SelectCommand.Parameters.AddWithValue("@ename", ComboBox3.Text)
            data_set2 = New DataSet
            data_adapter2.Fill(data_set2)
            kk2 = data_set2.Tables(0).Rows.Count - 1
            If kk2 = 0 Then
                data_row2 = data_set2.Tables(0).Rows(kk2)
                Label43.Text = data_row2.Item("phon1")
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4128")
        End Try
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' Sends a synthetic Enter key so the button runs the same lookup as pressing Enter in
        ' TextBox5.
        TextBox5_KeyPress(sender, New System.Windows.Forms.KeyPressEventArgs(Chr(13)))
    End Sub
End Class
