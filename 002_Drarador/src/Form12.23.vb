Imports System.Data.SqlClient

Partial Public Class Form12
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Store list for the store column: every store of stores1 in ListBox12 with ssname selected,
    ''' shown in GroupBox14 over the disabled grid, as the opening-stock invoice (Form80) does.
    ''' </summary>
    Private Sub store1(ByVal ssname As String)
        Try
            Dim stringDATA1 As String
            Dim hh As Integer = 0
            Dim ds5 As New DataSet
            ListBox12.Items.Clear()
            stringDATA1 = "select * from stores1 order by sname DESC"

            data_adapter2 = New SqlClient.SqlDataAdapter(stringDATA1, CSUD)
            ds5 = New DataSet
            data_adapter2.Fill(ds5)

            hh = ds5.Tables(0).Rows.Count - 1
            If hh >= 0 Then
                For i = 0 To hh
                    data_row2 = ds5.Tables(0).Rows(i)
                    ListBox12.Items.Add(data_row2.Item("sname"))
                    
                Next
                For i = 0 To hh
                    If ListBox12.Items(i) = ssname Then
                        ListBox12.SetSelected(i, True)
                        Exit For
                    End If
                    ListBox12.SetSelected(0, True)
                Next
            End If

            DataGrid1.Enabled = False
            GroupBox14.Visible = True
            GroupBox14.BringToFront()
            ListBox12.Focus()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2212")
        End Try
    End Sub

    ''' <summary>
    ''' Unit list for the unit column: the units of item uuname in ListBox12 (GroupBox14), as in
    ''' Form80.
    ''' </summary>
    Private Sub unite11(ByVal uuname As String)

        Try
            Dim stringDATA2 As String
            Dim hh As Integer = 0
            Dim ds5 As New DataSet
            DataGrid1.Enabled = False
            ListBox12.Items.Clear()
            stringDATA2 = "select * from treetable1 where mname = @mname"
            Dim data_adapter22 As New SqlDataAdapter(stringDATA2, CSUD)
            data_adapter22.SelectCommand.Parameters.AddWithValue("@mname", If(uuname, ""))
            ds5 = New DataSet
            data_adapter22.Fill(ds5)
            hh = ds5.Tables(0).Rows.Count - 1
            If hh < 0 Then
                DataGrid1.Enabled = True
                Exit Sub
            End If



            data_row2 = ds5.Tables(0).Rows(hh)
            ' One unit is shown when all three units are equal. Otherwise all three are added, so
            ' two equal units show twice.
            If data_row2.Item("unite1") = data_row2.Item("unite2") And data_row2.Item("unite1") = data_row2.Item("unite3") Then
                ListBox12.Items.Add(data_row2.Item("unite1"))
            Else
                ListBox12.Items.Add(data_row2.Item("unite1"))
                ListBox12.Items.Add(data_row2.Item("unite2"))
                ListBox12.Items.Add(data_row2.Item("unite3"))
            End If

            GroupBox14.Visible = True

            GroupBox14.BringToFront()
            ListBox12.SetSelected(0, True)
            ListBox12.Focus()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2143")
        End Try
    End Sub
End Class
