' Handlers on this form keep paired controls in step with lookups against SQL Server, and one
' routine recomputes values in treetable1. The ComboBox3 and ComboBox4 handlers each fetch a
' unites row and copy its uname1 into a label. ComboBox13 and ComboBox14 fill each other from
' drarador026 and share the chg1 flag, so the handler fired by that write returns early. chek_frac
' walks treetable1, builds a value from each qualifying row's parent row and writes it back
' through update_record71. Each handler reports errors in a message box carrying its own code.
Imports System
Imports System.Data
Imports System.Drawing.Drawing2D
Imports System.Data.SqlClient
Imports System.Drawing.Printing
Imports Microsoft.Reporting.WinForms
Imports System.Management
Partial Public Class Form231
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Only while the box is ticked can a value be picked in ComboBox7.
    ''' </summary>
    Private Sub CheckBox7_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox7.CheckedChanged
        If CheckBox7.Checked = True Then
            ComboBox7.Enabled = True
        Else
            ComboBox7.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Runs a parameterised lookup on the trimmed unit name. If several rows match, the last one's
    ''' uname1 is shown. If none match, Label145 keeps its old text.
    ''' </summary>
    Private Sub ComboBox3_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox3.SelectedIndexChanged
        Try
            strSQL19 = "select * from unites where uname = @uname"
            data_adapter19 = New SqlDataAdapter(strSQL19, CSUD)
            data_adapter19.SelectCommand.Parameters.AddWithValue("@uname", ComboBox3.Text.Trim)
            data_set19 = New DataSet
            data_adapter19.Fill(data_set19)
            kk19 = data_set19.Tables(0).Rows.Count - 1
            If kk19 >= 0 Then
                data_row19 = data_set19.Tables(0).Rows(kk19)
                Label145.Text = data_row19("uname1")
            End If
        Catch ex As Exception
            MsgBox(ex.Message, 48, "DorroRio - A4827")
        End Try
    End Sub
    ''' <summary>
    ''' Same lookup as the ComboBox3 handler, but it writes to Label146 and uses its own error code.
    ''' The two handlers share the class-level query fields, so each call replaces what the other
    ''' left there.
    ''' </summary>
    Private Sub ComboBox4_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox4.SelectedIndexChanged
        Try
            strSQL19 = "select * from unites where uname = @uname"
            data_adapter19 = New SqlDataAdapter(strSQL19, CSUD)
            data_adapter19.SelectCommand.Parameters.AddWithValue("@uname", ComboBox4.Text.Trim)
            data_set19 = New DataSet
            data_adapter19.Fill(data_set19)
            kk19 = data_set19.Tables(0).Rows.Count - 1
            If kk19 >= 0 Then
                data_row19 = data_set19.Tables(0).Rows(kk19)
                Label146.Text = data_row19("uname1")
            End If
        Catch ex As Exception
            MsgBox(ex.Message, 48, "DorroRio - A4826")
        End Try
    End Sub

    Private Sub Label123_Click(sender As Object, e As EventArgs) Handles Label123.Click

    End Sub

    ''' <summary>
    ''' Maps each of four category labels to a code in vat_k, 1 to 4 in order. The first and fourth
    ''' put the value held in bas654 into an editable TextBox38. The second and third lock the box
    ''' at "0". Any other text leaves both the box and vat_k unchanged.
    ''' </summary>
    Private Sub ComboBox15_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox15.SelectedIndexChanged
        If ComboBox15.Text = "الاساسية" Then
            TextBox38.Enabled = True
            TextBox38.Text = bas654
            vat_k = "1"
        ElseIf ComboBox15.Text = "الصفرية" Then
            TextBox38.Enabled = False
            TextBox38.Text = "0"
            vat_k = "2"
        ElseIf ComboBox15.Text = "المعفاة" Then
            TextBox38.Enabled = False
            TextBox38.Text = "0"
            vat_k = "3"
        ElseIf ComboBox15.Text = "الاحتساب العكسي" Then
            TextBox38.Enabled = True
            TextBox38.Text = bas654
            vat_k = "4"
        End If
    End Sub

    ''' <summary>
    ''' Looks up the row whose taa01 matches and shows its taa02 in ComboBox14. chg1 is set to 13
    ''' around that write so that ComboBox14's handler, if the write raises it, exits instead of
    ''' looking back up. chg1 is then reset to 1.
    ''' </summary>
    Private Sub ComboBox13_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox13.SelectedIndexChanged
        Try
            ' A value of 14 means ComboBox14's handler is writing this box, so the reverse lookup
            ' is skipped.
            If chg1 = 14 Then
                Exit Sub
            End If
            Dim br As String
            br = ComboBox13.Text
            strSQL13 = "select * from drarador026 where taa01=@br "
            data_adapter13 = New SqlDataAdapter(strSQL13, CSUD)
            data_adapter13.SelectCommand.Parameters.AddWithValue("@br", br)
            data_set13 = New DataSet
            data_adapter13.Fill(data_set13)
            kk13 = data_set13.Tables(0).Rows.Count - 1
            If kk13 >= 0 Then
                data_row13 = data_set13.Tables(0).Rows(kk13)
                chg1 = 13
                ComboBox14.Text = data_row13("taa02")
                chg1 = 1
            End If
        Catch ex As Exception
            MsgBox(ex.Message, 48, "DorroRio - A4779")
        End Try
    End Sub
    ''' <summary>
    ''' This is the mirror of the ComboBox13 handler: it matches on taa02 and writes taa01, using
    ''' guard value 14.
    ''' </summary>
    Private Sub ComboBox14_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox14.SelectedIndexChanged
        Try
            If chg1 = 13 Then
                Exit Sub
            End If
            Dim br As String
            br = ComboBox14.Text
            strSQL13 = "select * from drarador026 where taa02=@br "
            data_adapter13 = New SqlDataAdapter(strSQL13, CSUD)
            data_adapter13.SelectCommand.Parameters.AddWithValue("@br", br)
            data_set13 = New DataSet
            data_adapter13.Fill(data_set13)
            kk13 = data_set13.Tables(0).Rows.Count - 1
            If kk13 >= 0 Then
                data_row13 = data_set13.Tables(0).Rows(kk13)
                chg1 = 14
                ComboBox13.Text = data_row13("taa01")
                chg1 = 1
            End If
        Catch ex As Exception
            MsgBox(ex.Message, 48, "DorroRio - A4780")
        End Try
    End Sub
    ''' <summary>
    ''' Processes only rows whose mfraction is "0" or empty. For each one, it finds the row whose
    ''' mcom equals the child's mprime. It then calls update_record71 with that parent's mfraction
    ''' combined with the child's mnumber, and with the parent's flength plus one.
    ''' </summary>
    Sub chek_frac()
        Try
            strSQL15 = "select * from treetable1 order by mfraction asc "
            data_adapter15 = New SqlDataAdapter(strSQL15, CSUD)
            data_set15 = New DataSet
            data_adapter15.Fill(data_set15)
            kk15 = data_set15.Tables(0).Rows.Count - 1
            ' With no rows, kgm is cleared and the loop below runs zero times, because 0 To -1 is
            ' empty.
            If kk15 < 0 Then
                kgm = ""
            End If
            For ie = 0 To kk15
                data_row15 = data_set15.Tables(0).Rows(ie)
                frasw = data_row15("mfraction")
                If frasw = "0" Or frasw = "" Then
                    anp = data_row15("mnumber")
                    arp = data_row15("mprime")
                    se = data_row15("serial")
                    If arp <> "" Then
                        query3 = "select * from treetable1 where mcom = @mcom"
                        data_adapter3 = New SqlDataAdapter(query3, CSUD)
                        data_adapter3.SelectCommand.Parameters.AddWithValue("@mcom", arp)
                        data_set3 = New DataSet
                        data_adapter3.Fill(data_set3)
                        kk3 = data_set3.Tables(0).Rows.Count - 1
                        ' When several rows share the mcom value, the last one returned is used as
                        ' the parent.
                        If kk3 >= 0 Then
                            data_row3 = data_set3.Tables(0).Rows(kk3)
                            frp = data_row3("mfraction")
                            level1 = data_row3("flength")
                        Else
                            frp = 0
                            level1 = 0
                        End If

                    Else
                        ' A row with an empty mprime, or one whose parent is missing, gets frp and
                        ' level1 of 0. Its level is therefore written as 1.
                        frp = 0
                        level1 = 0
                    End If
                    ' Whether + adds numbers or joins text depends on how frp and anp are
                    ' declared.
                    sad = frp + anp
                    update_record71("treetable1", sad, level1 + 1, se)
                End If
            Next
        Catch ex As Exception
            MsgBox(ex.Message, 48, "DorroRio - A1421")
        End Try
    End Sub

End Class
