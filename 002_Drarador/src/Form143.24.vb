Imports System.Drawing.Printing
Imports System.Drawing
Partial Public Class Form143
    Inherits System.Windows.Forms.Form

    Private Sub ToolStripSplitButton3_ButtonClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripSplitButton3.ButtonClick
        temp1 = "d"
        PrintDocument1.DefaultPageSettings.Landscape = False
        from_row = 0
        to_row = -1
        PrintDocument1.Print()
    End Sub
    Private Sub ToolStripSplitButton3_DropDownItemClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolStripItemClickedEventArgs) Handles ToolStripSplitButton3.DropDownItemClicked
        temp1 = e.ClickedItem.Text.ToString()
        PrintDocument1.DefaultPageSettings.Landscape = False
        from_row = 0
        to_row = -1
        PrintDocument1.Print()
    End Sub
    ''' <summary>
    ''' Sets now_date_exp to the earliest v_end date whose cumulative stock is above zero. If the
    ''' code lookup or the search fails, now_date_exp keeps the ffdate value.
    ''' </summary>
    Sub chek_date_ex(ByVal t1 As String)
        Try
            now_date_exp = ffdate
            query3 = "select * from treetable1 where mnumber = @t1 or trem10 = @t1 or trem11 = @t1"

            data_adapter3 = New SqlClient.SqlDataAdapter(query3, CSUD)
            data_adapter3.SelectCommand.Parameters.AddWithValue("@t1", If(t1, ""))
            data_set3 = New DataSet()
            data_adapter3.Fill(data_set3)
            ' kk3 is 0 only when exactly one row matches, so a code with no match or several
            ' matches leaves the method.
            kk3 = data_set3.Tables(0).Rows.Count - 1
            If kk3 = 0 Then
                data_row3 = data_set3.Tables(0).Rows(kk3)
                Dim ss1 As Decimal = data_row3.Item("sub1")
                Dim ss2 As Decimal = data_row3.Item("sub2")
                Dim dd1 As String = data_row3.Item("unite1")
                Dim dd2 As String = data_row3.Item("unite2")
                Dim dd3 As String = data_row3.Item("unite3")
            Else
                Exit Sub
            End If
            Dim ss As String = Get_t(t1, 1)
            ' Rows come sorted by v_end, so the first date with stock left is the earliest one.
            query3 = "select * from " & QuoteTableName(ss) & " order by v_end"
            data_adapter3 = New SqlClient.SqlDataAdapter(query3, CSUD)
            data_set3 = New DataSet()
            data_adapter3.Fill(data_set3)
            kk3 = data_set3.Tables(0).Rows.Count - 1
            For i As Integer = 0 To kk3 Step 1
                data_row3 = data_set3.Tables(0).Rows(i)
                If i = 0 Then
                    r1_n1 = data_row3.Item("v_end")
                    If jard_exp(ss, r1_n1) > 0 Then
                        now_date_exp = r1_n1
                        Exit For
                    Else
                        r1_n2 = r1_n1
                    End If
                Else
                    r1_n1 = data_row3.Item("v_end")
                    ' r1_n2 holds the last date already checked, so a repeated date is not summed
                    ' again.
                    If r1_n1 <> r1_n2 Then
                        If jard_exp(ss, r1_n1) > 0 Then
                            now_date_exp = r1_n1
                            Exit For
                        Else
                            r1_n2 = r1_n1
                        End If
                    End If
                End If
            Next
        Catch ex As Exception
            MsgBox(ex.Message, 48 + 0, "DorroRio - A3010")
        End Try
    End Sub
    ''' <summary>
    ''' Returns the sum of a_in minus a_out for all rows dated up to t2. For example, rows (a_in 5,
    ''' a_out 5) and (a_in 3, a_out 0) give 0 at the first date and 3 at the second. It reuses the
    ''' form's query3, data_adapter3, data_set3, kk3 and data_row3 fields.
    ''' </summary>
    Function jard_exp(ByVal t1 As String, ByVal t2 As String)
        Try
            query3 = "select * from " & QuoteTableName(t1) & " where v_end <= @t2"

            data_adapter3 = New SqlClient.SqlDataAdapter(query3, CSUD)
            data_adapter3.SelectCommand.Parameters.AddWithValue("@t2", If(t2, ""))
            data_set3 = New DataSet()
            data_adapter3.Fill(data_set3)
            kk3 = data_set3.Tables(0).Rows.Count - 1
            Dim s1 As Decimal = 0
            Dim s2 As Decimal = 0
            For i As Integer = 0 To kk3 Step 1
                data_row3 = data_set3.Tables(0).Rows(i)
                s1 += data_row3.Item("a_in")
                s2 += data_row3.Item("a_out")
            Next
            Return (s1 - s2)
        Catch ex As Exception
            ' Any failure counts as no stock, so that date is passed over.
            Return 0
        End Try

    End Function
    Private Shared Function QuoteTableName(ByVal name As String) As String
        ' Brackets the name and doubles any "]", so "a]b" becomes "[a]]b]"; Nothing becomes "[]".
        Return "[" & If(name, "").Replace("]", "]]") & "]"
    End Function
    Private Sub Form143_Resize(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Resize
        Try
            ' The sizes divide to Double and are rounded into Point. A form 800 wide with a
            ' 300-wide box puts the box at x 250.
            GroupBox22.Location = New Point((Me.Width / 2) - (GroupBox22.Width / 2), (Me.Height / 2) - (GroupBox22.Height / 2))
            GroupBox23.Location = New Point((Me.Width / 2) - (GroupBox23.Width / 2), (Me.Height / 2) - (GroupBox23.Height / 2))
        Catch ex As Exception

        End Try
    End Sub

    Private Class FieldInfo
        Public DbName As String
        Public DisplayName As String
        Public Delimiter As String
        Public IsSelectField As Boolean
        Public IsDisplayField As Boolean
        Public r As Integer
        Public FieldAlignment As System.Windows.Forms.HorizontalAlignment
        Public Sub New(ByVal db_name As String, ByVal display_name As String, ByVal field_delimiter As String, ByVal is_select_field As Boolean, ByVal is_display_field As Boolean, ByVal field_alignment As System.Windows.Forms.HorizontalAlignment)
            DbName = db_name
            DisplayName = display_name
            Delimiter = field_delimiter
            IsSelectField = is_select_field
            IsDisplayField = is_display_field
            FieldAlignment = field_alignment
        End Sub
    End Class

    Public Delegate Sub RecordSelectedEventHandler(ByVal form_id As String, ByVal data_row_view As DataRowView)
End Class
