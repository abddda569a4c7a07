' Builds a printable price list from the rows ticked in DataGridView1. The toolbar click writes
' one caltevik row per ticked item, carrying header fields from the single hamzatt row for the
' price-list title, the item's cells, and the visible price columns packed into the leading
' label/value slots. r_print_photo then swaps the one image in hamzaphp for the hamzaph image
' matching that title, or a fallback file. Finally, the count of visible price columns and
' Column1's visibility pick an RDLC name in lode_rep before Form76 is shown.
Imports System.Data.SqlClient
Imports System.IO
Imports DevComponents
Partial Public Class Form43
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Column9 through Column4 are the six price columns; their Visible flags decide the labels,
    ''' the values copied and the report layout.
    ''' </summary>
    Friend WithEvents ComboBox1 As System.Windows.Forms.ComboBox
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents ListBox1 As System.Windows.Forms.ListBox
    Friend WithEvents DataGridView1 As System.Windows.Forms.DataGridView
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents Column54 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column30 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column9 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column8 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column7 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column6 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column4 As System.Windows.Forms.DataGridViewTextBoxColumn

    ''' <summary>
    ''' Query state is held in form fields, so each print call overwrites the previous adapter, data
    ''' set and SQL text.
    ''' </summary>
    Dim data_adapter4 As SqlDataAdapter
    Dim data_adapter3 As SqlDataAdapter
    Dim data_set4 As DataSet
    Dim data_set3 As DataSet
    Dim data_row3 As DataRow
    Dim strSQL4 As String
    Dim strSQL3 As String
    ''' <summary>
    ''' kk3 holds the hamzatt row count minus one, so 0 means exactly one matching row.
    ''' </summary>
    Dim kk3 As Integer
    ''' <summary>
    ''' cr11 is read as the last grid row index to scan, but this form's shown methods never assign
    ''' it, so it must be set before a print.
    ''' </summary>
    Dim cr11 As Integer

    Private Sub ListView2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListView2.SelectedIndexChanged

    End Sub

    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        Dim kasm As String
        Dim company As String
        Dim rr As Integer
        Dim far7 As String
        Dim i As Double
        Dim v1, v2, v3, v4, v5, v6 As String
        Dim qr_print As String
        ' Any exception in the steps below, including a grid cell that can't convert to Decimal,
        ' ends in the A5101 message, and no preview opens.
        Try
            lap_datagridveiw1()
            ' delet_caltevik_n gets the same table name and tarkhname that every insert below
            ' uses, and runs before any of them.
            delet_caltevik_n("caltevik", "hamza40", tarkhname)

            ' The company line holds the program name only when bas63 is empty or zero; any other
            ' value leaves it blank.
            If bas63 = "" Then
                company = "برنامج ليبرا للمحاسبة"
            ElseIf bas63 = 0 Then
                company = "برنامج ليبرا للمحاسبة"
            Else
                company = ""
            End If

            ' Starting at -1 makes i equal the number of visible price columns minus one, so three
            ' visible columns give i = 2.
            i = -1

            If Me.Column9.Visible = True Then
                i = i + 1
                v1 = "مستهلك"
            End If


            ' Each visible column's label moves into the first empty slot from v1 onward, so
            ' labels end up packed to the left in column order. If Column9 is hidden and Column8
            ' and Column4 are shown, v1 becomes the retail label, v2 the wholesale label, and v3
            ' to v6 stay empty. The branches after the first test never run because the label just
            ' set isn't empty.
            If Me.Column8.Visible = True Then
                i = i + 1
                v2 = "مفرق"

                If v1 = "" Then
                    v1 = v2 : v2 = ""


                ElseIf v2 <> "" Then
                    v2 = v2

                ElseIf v3 = "" Then
                    v3 = v2

                ElseIf v4 = "" Then
                    v4 = v2

                ElseIf v5 = "" Then
                    v5 = v2


                ElseIf v6 = "" Then

                    v6 = v2
                End If

            End If

            If Me.Column7.Visible = True Then
                i = i + 1
                v3 = "تصدير"

                If v1 = "" Then
                    v1 = v3 : v3 = ""

                ElseIf v2 = "" Then
                    v2 = v3 : v3 = ""

                ElseIf v3 <> "" Then
                    v3 = v3

                ElseIf v4 = "" Then
                    v4 = v3

                ElseIf v5 = "" Then
                    v5 = v3


                ElseIf v6 = "" Then

                    v6 = v3


                End If

            End If

            If Me.Column6.Visible = True Then
                i = i + 1
                v4 = "موزع"

                If v1 = "" Then
                    v1 = v4 : v4 = ""

                ElseIf v2 = "" Then
                    v2 = v4 : v4 = ""

                ElseIf v3 = "" Then
                    v3 = v4 : v4 = ""

                ElseIf v4 <> "" Then
                    v4 = v4

                ElseIf v5 = "" Then
                    v5 = v4


                ElseIf v6 = "" Then

                    v6 = v4


                End If
            End If

            If Me.Column5.Visible = True Then
                i = i + 1
                v5 = "1/2 جملة"


                If v1 = "" Then
                    v1 = v5 : v5 = ""

                ElseIf v2 = "" Then
                    v2 = v5 : v5 = ""

                ElseIf v3 = "" Then
                    v3 = v5 : v5 = ""

                ElseIf v4 = "" Then
                    v4 = v5 : v5 = ""

                ElseIf v5 <> "" Then
                    v5 = v5


                ElseIf v6 = "" Then

                    v6 = v5


                End If
            End If

            If Me.Column4.Visible = True Then
                i = i + 1
                v6 = "جملة"


                If v1 = "" Then
                    v1 = v6 : v6 = ""

                ElseIf v2 = "" Then
                    v2 = v6 : v6 = ""

                ElseIf v3 = "" Then
                    v3 = v6 : v6 = ""

                ElseIf v4 = "" Then
                    v4 = v6 : v6 = ""

                ElseIf v5 = "" Then
                    v5 = v6 : v6 = ""


                ElseIf v6 <> "" Then

                    v6 = v6


                End If
            End If

            kasm = "قائمة الاسعار"

            ' Fetches the header template rows stored under the price-list title.
            strSQL3 = "select * from hamzatt where hamza1 = '" & kasm & "'"
            data_adapter3 = New SqlDataAdapter(strSQL3, CSUD)
            data_set3 = New DataSet
            data_adapter3.Fill(data_set3)

            kk3 = data_set3.Tables(0).Rows.Count() - 1

            ' The filter caption prefers the search text, then the two labels joined by a space,
            ' then the "show all" text.
            If TextBox1.Text.Trim <> "" Then
                far7 = TextBox1.Text.Trim
            ElseIf Label10.Text.Trim <> "" And Label20.Text.Trim <> "" Then
                far7 = Label10.Text & " " & Label20.Text
            Else
                far7 = "عرض الكل"
            End If

            ' d2 to d7 run parallel to v1 to v6, so each packed label lines up with the value in
            ' the matching slot.
            Dim d2, d3, d4, d5, d6, d7 As Decimal
            For rr = 0 To cr11 Step 1
                ' Slots are reset for each row so values from the previous item can't fill this
                ' one's empty slots.
                d2 = 0 : d3 = 0 : d4 = 0 : d5 = 0 : d6 = 0 : d7 = 0

                ' The first grid column is the tick box; only ticked rows are written.
                If Me.DataGridView1.Item(0, rr).Value = True Then
                    ' The sequence number is the grid position, not a count of ticked rows:
                    ' ticking rows 0 and 2 gives "1" and "3".
                    qr_print = rr + 1

                    If Me.Column9.Visible = True Then
                        d2 = Me.DataGridView1.Rows(rr).Cells("Column9").Value
                    End If

                    ' This uses the same left-packing as the labels, but a slot counts as free
                    ' when it holds zero. With Column9 at 10 and Column8 at 12, d2 = 10 and d3 =
                    ' 12; with Column9 hidden and Column8 at 12, d2 = 12 and d3 = 0.
                    If Me.Column8.Visible = True Then
                        d3 = Me.DataGridView1.Rows(rr).Cells("Column8").Value


                        If d2 = 0 Then
                            d2 = d3 : d3 = 0

                        ElseIf d3 <> 0 Then
                            d3 = d3

                        ElseIf d4 = 0 Then
                            d4 = d3

                        ElseIf d5 = 0 Then
                            d5 = d3

                        ElseIf d6 = 0 Then
                            d6 = d3

                        ElseIf d7 = 0 Then
                            d7 = d3
                        End If

                    End If

                    If Me.Column7.Visible = True Then
                        d4 = Me.DataGridView1.Rows(rr).Cells("Column7").Value


                        If d2 = 0 Then
                            d2 = d4 : d4 = 0

                        ElseIf d3 = 0 Then
                            d3 = d4 : d4 = 0

                        ElseIf d4 <> 0 Then
                            d4 = d4

                        ElseIf d5 = 0 Then
                            d5 = d4

                        ElseIf d6 = 0 Then
                            d6 = d4

                        ElseIf d7 = 0 Then
                            d7 = d4
                        End If

                    End If

                    If Me.Column6.Visible = True Then
                        d5 = Me.DataGridView1.Rows(rr).Cells("Column6").Value


                        If d2 = 0 Then
                            d2 = d5 : d5 = 0

                        ElseIf d3 = 0 Then
                            d3 = d5 : d5 = 0

                        ElseIf d4 = 0 Then
                            d4 = d5 : d5 = 0

                        ElseIf d5 <> 0 Then
                            d5 = d5

                        ElseIf d6 = 0 Then
                            d6 = d5

                        ElseIf d7 = 0 Then
                            d7 = d5
                        End If

                    End If

                    If Me.Column5.Visible = True Then
                        d6 = Me.DataGridView1.Rows(rr).Cells("Column5").Value

                        If d2 = 0 Then
                            d2 = d6 : d6 = 0

                        ElseIf d3 = 0 Then
                            d3 = d6 : d6 = 0

                        ElseIf d4 = 0 Then
                            d4 = d6 : d6 = 0

                        ElseIf d5 = 0 Then
                            d5 = d6 : d6 = 0

                        ElseIf d6 <> 0 Then
                            d6 = d6

                        ElseIf d7 = 0 Then
                            d7 = d6
                        End If

                    End If

                    If Me.Column4.Visible = True Then
                        d7 = Me.DataGridView1.Rows(rr).Cells("Column4").Value

                        If d2 = 0 Then
                            d2 = d7 : d7 = 0

                        ElseIf d3 = 0 Then
                            d3 = d7 : d7 = 0

                        ElseIf d4 = 0 Then
                            d4 = d7 : d7 = 0

                        ElseIf d5 = 0 Then
                            d5 = d7 : d7 = 0

                        ElseIf d6 = 0 Then
                            d6 = d7 : d7 = 0

                        ElseIf d7 <> 0 Then
                            d7 = d7
                        End If

                    End If


                    ' Header fields are copied only when exactly one template row exists; with
                    ' none or several, the blank call below is used.
                    If kk3 = 0 Then

                        data_row3 = data_set3.Tables(0).Rows(kk3)

                        ' Template columns 40 and 41 are replaced by tarkhname and bas676. These
                        ' are followed by the company, filter caption, price-type text, sequence
                        ' number, the item cells, all six raw price cells, and the packed
                        ' label/value pairs. The trailing empty strings fill the remaining
                        ' parameters.
                        Call Insert_record_caltevik("caltevik", data_row3("hamza1"), data_row3("hamza2"), data_row3("hamza3"), data_row3("hamza4"), data_row3("hamza5"), data_row3("hamza6"), data_row3("hamza7"), data_row3("hamza8"), data_row3("hamza9"), data_row3("hamza10"), data_row3("hamza11"), data_row3("hamza12"), data_row3("hamza13"), data_row3("hamza14"), data_row3("hamza15"), data_row3("hamza16"), data_row3("hamza17"), data_row3("hamza18"), data_row3("hamza19"), data_row3("hamza20"), data_row3("hamza21"), data_row3("hamza22"), data_row3("hamza23"), data_row3("hamza24"), data_row3("hamza25"), data_row3("hamza26"), data_row3("hamza27"), data_row3("hamza28"), data_row3("hamza29"), data_row3("hamza30"), data_row3("hamza31"), data_row3("hamza32"), data_row3("hamza33"), data_row3("hamza34"), data_row3("hamza35"), data_row3("hamza36"), data_row3("hamza37"), data_row3("hamza38"), data_row3("hamza39"), tarkhname, bas676, data_row3("hamza42"), data_row3("hamza43"), data_row3("hamza44"), data_row3("hamza45"), data_row3("hamza46"), data_row3("hamza47"), data_row3("hamza48"), data_row3("hamza49"), data_row3("hamza50"), company, far7, ComboBox1.Text, qr_print, DataGridView1.Rows(rr).Cells("Column54").Value, DataGridView1.Rows(rr).Cells("Column30").Value, DataGridView1.Rows(rr).Cells("Column1").Value, DataGridView1.Rows(rr).Cells("Column2").Value, DataGridView1.Rows(rr).Cells("Column9").Value, DataGridView1.Rows(rr).Cells("Column8").Value, DataGridView1.Rows(rr).Cells("Column7").Value, DataGridView1.Rows(rr).Cells("Column6").Value, DataGridView1.Rows(rr).Cells("Column5").Value, DataGridView1.Rows(rr).Cells("Column4").Value, v1, d2, v2, d3, v3, d4, v4, d5, v5, d6, v6, d7, "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "")


                    Else

                        ' Same argument layout as above, with every template field blank except
                        ' tarkhname and bas676.
                        Call Insert_record_caltevik("caltevik", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", tarkhname, bas676, "", "", "", "", "", "", "", "", "", company, far7, ComboBox1.Text, qr_print, DataGridView1.Rows(rr).Cells("Column54").Value, DataGridView1.Rows(rr).Cells("Column30").Value, DataGridView1.Rows(rr).Cells("Column1").Value, DataGridView1.Rows(rr).Cells("Column2").Value, DataGridView1.Rows(rr).Cells("Column9").Value, DataGridView1.Rows(rr).Cells("Column8").Value, DataGridView1.Rows(rr).Cells("Column7").Value, DataGridView1.Rows(rr).Cells("Column6").Value, DataGridView1.Rows(rr).Cells("Column5").Value, DataGridView1.Rows(rr).Cells("Column4").Value, v1, d2, v2, d3, v3, d4, v4, d5, v5, d6, v6, d7, "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "")


                    End If


                End If

            Next


            ' The image is refreshed after all rows are written and before the report is chosen.
            r_print_photo(kasm)


            ' Six visible price columns give 280 with Column1 and 281 without it. One, two or
            ' three columns give 282/283, 284/285 or 286/287. Four, five or none fall through to
            ' 281.
            If Me.Column1.Visible = True And Me.Column9.Visible = True And Me.Column8.Visible = True And Me.Column7.Visible = True And Me.Column6.Visible = True And Me.Column5.Visible = True And Me.Column4.Visible = True Then

                lode_rep = "Report280.rdlc"
            ElseIf Me.Column1.Visible = False And Me.Column9.Visible = True And Me.Column8.Visible = True And Me.Column7.Visible = True And Me.Column6.Visible = True And Me.Column5.Visible = True And Me.Column4.Visible = True Then

                lode_rep = "Report281.rdlc"
            ElseIf i = 0 And Me.Column1.Visible = True Then

                lode_rep = "Report282.rdlc"
            ElseIf i = 0 And Me.Column1.Visible = False Then
                lode_rep = "Report283.rdlc"
            ElseIf i = 1 And Me.Column1.Visible = True Then

                lode_rep = "Report284.rdlc"
            ElseIf i = 1 And Me.Column1.Visible = False Then
                lode_rep = "Report285.rdlc"
            ElseIf i = 2 And Me.Column1.Visible = True Then

                lode_rep = "Report286.rdlc"
            ElseIf i = 2 And Me.Column1.Visible = False Then
                lode_rep = "Report287.rdlc"
            Else
                lode_rep = "Report281.rdlc"
            End If

            ' lode_rep is already set when the preview form is created and shown.
            Dim aa As New Form76
            aa.Text = "معاينة قائمة الاسعار"
            aa.Show()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A5101")
        End Try
    End Sub

    ''' <summary>
    ''' Replaces the single image in hamzaphp with the hamzaph image whose txt matches r_photo. The
    ''' image is loaded into PictureBox1 first and re-encoded from there, so the stored bytes always
    ''' come from the picture box. Any failure shows R1062 and returns without raising.
    ''' </summary>
    Sub r_print_photo(ByVal r_photo As String)
        Try

            ' Clearing first keeps hamzaphp to one row. A failed delete only shows its own message
            ' and returns, so the insert below still runs.
            delet_hamzaphp("hamzaphp")

            strSQL4 = "select * from hamzaph where txt = @txt "

            data_adapter4 = New SqlDataAdapter(strSQL4, CSUD)
            ' A Nothing title is sent as an empty string rather than as a null parameter.
            data_adapter4.SelectCommand.Parameters.AddWithValue("@txt", If(r_photo, ""))
            data_set4 = New DataSet
            data_adapter4.Fill(data_set4)

            Dim ss As Integer = data_set4.Tables(0).Rows.Count - 1

            Dim old_img As Image = PictureBox1.Image
            ' The stored image is used only when exactly one row matches; zero or several matches
            ' fall back to wph.jpg under pp1.
            If ss = 0 Then
                Dim arrImage As Byte() = data_set4.Tables(0).Rows(ss)("photo")
                ' The stream is left open because an image made by Image.FromStream needs its
                ' stream for as long as the image is used.
                Dim ms As New System.IO.MemoryStream(arrImage)
                PictureBox1.Image = System.Drawing.Image.FromStream(ms)
            Else
                PictureBox1.Image = System.Drawing.Image.FromFile(pp1 & "wph.jpg")
            End If
            ' The previous image is disposed only after the new one is assigned, so a failed load
            ' leaves the picture box showing the old image.
            If old_img IsNot Nothing Then old_img.Dispose()


            Dim ms1 As New System.IO.MemoryStream()
            ' Saving in RawFormat keeps the encoding the image was loaded with.
            PictureBox1.Image.Save(ms1, PictureBox1.Image.RawFormat)
            Dim arrImage1() As Byte = ms1.ToArray()
            ms1.Close()


            Dim cnn As New System.Data.SqlClient.SqlConnection(CSUD)
            Dim cmd1 As New System.Data.SqlClient.SqlCommand

            Dim str1 As String = "INSERT INTO hamzaphp(Photo)VALUES (@Photo)"
            Dim cmd As New System.Data.SqlClient.SqlCommand(str1, cnn)


            cmd.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Photo", System.Data.SqlDbType.Image)).Value = arrImage1

            ' The inner Finally closes the connection even when the insert fails; the outer Catch
            ' then reports the error.
            Try
                cnn.Open()
                cmd.ExecuteNonQuery()

            Finally
                cnn.Close()
            End Try

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - R1062")
            Exit Sub
        End Try
    End Sub

    ''' <summary>
    ''' Deletes every row of the given table. The name is concatenated into the SQL, so it must be a
    ''' bare table name. The connection opens outside the Try, so an open failure reaches the caller
    ''' instead of the A4620 message.
    ''' </summary>
    Sub delet_hamzaphp(ByVal table_name As String)
        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSUD)
        oCmd.Connection.Open()
        Dim strSQL3 As String = "delete from " & table_name
        Dim command As New SqlCommand(strSQL3, oCmd.Connection)

        Try
            command.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4620")
            Exit Sub
        Finally

            ' Runs after the Exit Sub in the Catch as well, so the connection is closed on both
            ' paths.
            oCmd.Connection.Close()
        End Try
    End Sub

    Private Sub TextBox1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox1.KeyPress

        ' Escape (character 27) hides the suggestion list and clears the search box, so the next
        ' print's filter caption falls back to the labels or "show all".
        If e.KeyChar = ChrW(27) Then
            Me.ListBox1.Visible = False
            Me.TextBox1.Text = ""
            Me.TextBox1.Focus()
        End If

    End Sub
End Class
