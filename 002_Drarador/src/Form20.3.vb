' Runs the opening-balances screen of Form20: account search lists, a box for adding a new
' account, storing the edited grid after a balance check, and a print preview of the opening
' voucher. Printing runs in a fixed order. The action is logged, report rows are written to
' caltevik with running totals, update_record15 writes the final totals over them, r_print_photo
' stores the logo in hamzaphp, and then the Form76 viewer opens. Storing deletes the old opening
' rows before Label34_Click writes the grid again. Many methods share form-wide variables such as
' oCmd, data_adapter4, tarkhname and CSUD.
Imports DevComponents.DotNetBar.Controls
Imports DevComponents.DotNetBar
Imports DevComponents.DotNetBar.TabStrip
Imports CrystalDecisions

Partial Public Class Form20
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' data_adapter1 and data_set1 hold the latest TextBox5 search result; each keystroke replaces
    ''' both with a new query.
    ''' </summary>
    Dim data_adapter1 As System.Data.SqlClient.SqlDataAdapter
    Dim data_set1 As DataSet
    ''' <summary>
    ''' data_row1 is the row being read while ListBox1 is filled; data_row holds the single header
    ''' row copied into every caltevik row by Label12_Click.
    ''' </summary>
    Dim data_row1, data_row As DataRow
    Dim f As Integer

    ''' <summary>
    ''' WithEvents is what lets the Handles clauses below attach their click and mouse-move handlers
    ''' to these controls.
    ''' </summary>
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents TextBox5 As System.Windows.Forms.TextBox
    Friend WithEvents ListBox1 As System.Windows.Forms.ListBox
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents Label39 As System.Windows.Forms.Label


#Region "r_print_hamzaph"
    ''' <summary>
    ''' Empties the named table through a new connection kept in the shared oCmd. The table name is
    ''' joined into the SQL text, so only fixed names may be passed. A failure in Open comes before
    ''' the Try and reaches the caller; a failure in the delete is shown as a message.
    ''' </summary>
    Sub delet_hamzaphp(ByVal table_name As String)
        oCmd = New SqlClient.SqlCommand
        oCmd.Connection = New SqlClient.SqlConnection(CSUD)
        oCmd.Connection.Open()
        ' With no WHERE clause every row goes, so the next insert leaves the table with only the
        ' image written for this print.
        Dim s5 As String = "delete from " & table_name
        Dim cmd5 As New SqlClient.SqlCommand(s5, oCmd.Connection)
        Try
            cmd5.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4620")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Picks the image for a print and stores it as the only row of hamzaphp. It empties hamzaphp,
    ''' looks up hamzaph rows whose txt equals r_photo, and shows the found photo or the wph.jpg
    ''' file from the pp1 folder in PictureBox1. It then writes that image back out as bytes. Any
    ''' failure along the way ends in the R1062 message.
    ''' </summary>
    Sub r_print_photo(ByVal r_photo As String)
        Try
            delet_hamzaphp("hamzaphp")
            strSQL4 = "select * from hamzaph where txt = @txt "
            data_adapter4 = New SqlClient.SqlDataAdapter(strSQL4, CSUD)
            data_adapter4.SelectCommand.Parameters.AddWithValue("@txt", If(r_photo, ""))
            data_set4 = New System.Data.DataSet()
            data_adapter4.Fill(data_set4)
            ' This is row count minus one, so 0 means exactly one match. With no match (-1) or
            ' several matches (1 or more), the file fallback is used; for example, two rows give 1
            ' and the file is loaded.
            Dim photoCount As Integer = data_set4.Tables(0).Rows.Count - 1
            ' The old image is kept so it can be disposed only after PictureBox1 holds the new
            ' one; disposing it first would leave the box pointing at a freed image.
            Dim old_img As Image = PictureBox1.Image
            If photoCount = 0 Then
                Dim PhotoArray() As Byte = CType(data_set4.Tables(0).Rows(photoCount)("photo"), Byte())
                ' The stream stays open because an image made by Image.FromStream needs its stream
                ' for as long as the image lives.
                Dim ms As New IO.MemoryStream(PhotoArray)
                PictureBox1.Image = System.Drawing.Image.FromStream(ms)
            Else
                PictureBox1.Image = System.Drawing.Image.FromFile(pp1 & "wph.jpg")
            End If
            If old_img IsNot Nothing Then old_img.Dispose()
            Dim stream As New System.IO.MemoryStream
            ' Saving in RawFormat keeps the image's own encoding, so a JPEG photo is stored as
            ' JPEG bytes.
            PictureBox1.Image.Save(stream, PictureBox1.Image.RawFormat)
            Dim mybytearray() As Byte
            mybytearray = stream.ToArray()
            stream.Close()
            Dim TSQLConnectString As New SqlClient.SqlConnection(CSUD)
            Dim CMD As New SqlClient.SqlCommand
            Dim sqlTXT As String = "INSERT INTO hamzaphp(Photo)VALUES (@Photo)"
            Dim SQLcmd As New System.Data.SqlClient.SqlCommand(sqlTXT, TSQLConnectString)
            SQLcmd.Parameters.Add(New SqlClient.SqlParameter("@Photo", SqlDbType.Image)).Value = mybytearray
            ' The inner Finally closes the connection even when the insert fails; the exception
            ' still reaches the outer Catch and its message.
            Try
                TSQLConnectString.Open()
                SQLcmd.ExecuteNonQuery()
            Finally
                TSQLConnectString.Close()
            End Try
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - R1062")
        End Try
    End Sub
    ''' <summary>
    ''' Builds the opening balances voucher preview. It logs the print action, fills caltevik with
    ''' one row per voucher line plus the shared header and totals, stores the logo, then opens the
    ''' viewer.
    ''' </summary>
    Private Sub Label12_Click(sender As Object, e As EventArgs) Handles Label12.Click
        Try
            ' The print action is logged before any report row is built, so it is recorded even if
            ' building the preview fails later.
            Insert_record_user("libraa21", 1, Format(Now, "yyyy/MM/dd"), Format(Now, "hh:mm tt"), Format(Now, "HH:mm"), user_name, "طباعة", "Print", "سند قيد افتتاحي", "Opening balances bond", reselw, rsbar, 1, Drarador_PC_Name, Drarador_IP_Address, tarkhname, "", "", "", "", "", "", "", "", "", "")
            ' Runs before any insert, with the same hamza40 and tarkhname pair that
            ' update_record15 filters on after the loop.
            delet_caltevik_n("caltevik", "hamza40", tarkhname)
            Dim s2, tbb As String
            Dim s, k As Integer
            Dim tba9, tba10, tba11, tba12, tba13, tba14 As Decimal
            ' The empty test comes first, so an empty bas63 never reaches the numeric comparison;
            ' empty or zero both give the banner text, and any other value leaves tbb empty.
            If bas63 = "" Then
                tbb = "برنامج ليبرا للمحاسبة"
            ElseIf bas63 = 0 Then
                tbb = "برنامج ليبرا للمحاسبة"
            Else
                tbb = ""
            End If
            s2 = "قيد افتتاحي"
            ' The header row is looked up by voucher kind s2 and the current user; a Nothing
            ' user_name is sent as an empty string.
            query3 = "select * from hamzatt where hamza1 = @hamza1 and hamza15 = @hamza15"
            data_adapter3 = New SqlClient.SqlDataAdapter(query3, CSUD)
            data_adapter3.SelectCommand.Parameters.AddWithValue("@hamza1", s2)
            data_adapter3.SelectCommand.Parameters.AddWithValue("@hamza15", If(user_name, ""))
            data_set3 = New System.Data.DataSet()
            data_adapter3.Fill(data_set3)
            ' kk3 is row count minus one, so only 0 means exactly one header row was found.
            kk3 = data_set3.Tables(0).Rows.Count - 1
            Const p1 As String = "افتتاحي"
            ' Only opening-kind rows with bnumber 0 are read; the kind text comes from the
            ' constant p1, not from user input.
            strSQL4 = "select * from bond1 where bkind = '" & p1 & "' and bnumber = 0 "
            data_adapter4 = New SqlClient.SqlDataAdapter(strSQL4, CSUD)
            data_set4 = New System.Data.DataSet()
            data_adapter4.Fill(data_set4)
            kk4 = data_set4.Tables(0).Rows.Count - 1
            ' Each bond1 row becomes one caltevik row. s is its 1-based line number, and tba9 and
            ' tba12 hold the running debit and credit up to and including that row.
            For k = 0 To kk4
                data_row4 = data_set4.Tables(0).Rows(k)
                ' Val reads the leading number of the text, so a non-numeric amount adds 0 to the
                ' totals.
                tba9 += Val(data_row4("debt"))
                tba12 += Val(data_row4("credit"))
                s = k + 1
                ' The stored header fields are copied only when exactly one header row exists.
                ' With none or several, the row gets blank header fields and only tarkhname and
                ' tbb are filled. For example, two header rows for this user give kk3 = 1 and a
                ' blank header.
                If kk3 = 0 Then
                    data_row = data_set3.Tables(0).Rows(kk3)
                    Insert_record_caltevik("caltevik",
                                            data_row("hamza1"), data_row("hamza2"), data_row("hamza3"), data_row("hamza4"), data_row("hamza5"), data_row("hamza6"), data_row("hamza7"), data_row("hamza8"), data_row("hamza9"), data_row("hamza10"), data_row("hamza11"), data_row("hamza12"), data_row("hamza13"), data_row("hamza14"), data_row("hamza15"), data_row("hamza16"), data_row("hamza17"), data_row("hamza18"), data_row("hamza19"), data_row("hamza20"), data_row("hamza21"), data_row("hamza22"), data_row("hamza23"), data_row("hamza24"), data_row("hamza25"), data_row("hamza26"), data_row("hamza27"), data_row("hamza28"), data_row("hamza29"), data_row("hamza30"), data_row("hamza31"), data_row("hamza32"), data_row("hamza33"), data_row("hamza34"), data_row("hamza35"), data_row("hamza36"), data_row("hamza37"), data_row("hamza38"), data_row("hamza39"), tarkhname, data_row("hamza41"), data_row("hamza42"), data_row("hamza43"), data_row("hamza44"), data_row("hamza45"), data_row("hamza46"), data_row("hamza47"), data_row("hamza48"), data_row("hamza49"), data_row("hamza50"), tbb,
                                            data_row4("bnote"), data_row4("dedate"), data_row4("debt"), data_row4("credit"), data_row4("acount"), data_row4("declaration"),
                                            s, tba9, tba10, tba11, tba12, tba13, tba14, "", "", "", "", "", "", "", "", "", "", "", "", "", "",
                                            "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "",
                                            "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "",
                                            "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "",
                                            "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", ""
                                         )
                Else
                    ' tba10, tba11, tba13 and tba14 are still 0 here, as no code before the loop's
                    ' end assigns them; the updates after the loop fill them.
                    Insert_record_caltevik("caltevik",
                                            "", "", "", "", "", "", "", "", "", "", "", "", "",
                                            "", "", "", "", "", "", "", "", "", "", "", "", "",
                                            "", "", "", "", "", "", "", "", "", "", "", "", "",
                                            tarkhname, "", "", "", "", "", "", "", "", "", "", tbb,
                                            data_row4("bnote"), data_row4("dedate"), data_row4("debt"), data_row4("credit"), data_row4("acount"), data_row4("declaration"),
                                            s, tba9, tba10, tba11, tba12, tba13, tba14, "", "", "", "", "", "", "", "", "", "", "", "", "", "",
                                            "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "",
                                            "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "",
                                            "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "",
                                            "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", ""
                                         )
                End If
            Next
            ' The difference is put on the smaller side so both closing totals match. Debit 1500
            ' and credit 1000 give tba13 = 500, tba10 = 0, and tba11 = tba14 = 1500. Debit 800 and
            ' credit 1000 give tba10 = 200, tba13 = 0, and tba11 = tba14 = 1000.
            If tba9 > tba12 Then
                tba10 = 0
                tba13 = tba9 - tba12
                tba11 = tba9 + tba10
                tba14 = tba12 + tba13
            ElseIf tba9 < tba12 Then
                tba10 = tba12 - tba9
                tba13 = 0
                tba11 = tba9 + tba10
                tba14 = tba12 + tba13
            ElseIf tba9 = tba12 Then
                tba10 = 0
                tba13 = 0
                tba11 = tba9 + tba10
                tba14 = tba12 + tba13
            End If
            ' These updates cover this print's caltevik rows (hamza40 = tarkhname), so each of them
            ' gets the final totals in place of the running values written in the loop. They must
            ' run after all inserts.
            update_record15("caltevik", "tba9", tba9)
            ' The Decimal totals pass into the String parameter of update_record15, so they are
            ' written as text.
            update_record15("caltevik", "tba10", tba10)
            update_record15("caltevik", "tba11", tba11)
            update_record15("caltevik", "tba12", tba12)
            update_record15("caltevik", "tba13", tba13)
            update_record15("caltevik", "tba14", tba14)
            ' The logo row is found by the voucher kind text s2, the same value used for the
            ' header lookup.
            r_print_photo(s2)
            ' lode_rep is assigned before Form76 is built and shown, so it already names this
            ' report by then.
            lode_rep = "Report211.rdlc"
            Dim BB As New Form76
            BB.Text = "معاينة سند القيد الافتتاحي"
            ' Show does not wait, so this handler ends while the preview is still open.
            BB.Show()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4505")
        End Try
    End Sub
#End Region

#Region "m_update"
    ''' <summary>
    ''' Sets column t1 to one value on this print's rows of the table (hamza40 = tarkhname). A
    ''' Nothing value is written as an empty string.
    ''' </summary>
    Sub update_record15(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String)
        Try
            oCmd = New SqlClient.SqlCommand
            oCmd.Connection = New SqlClient.SqlConnection(CSUD)
            ' Only the value and the hamza40 key are parameters; the table and column names are
            ' joined into the SQL text and must come from fixed strings, as the calls in
            ' Label12_Click pass them.
            Dim sql As String = "update " & table_name & " set " & t1 & " = @value where hamza40 = @hamza40"
            Dim cmd As New SqlClient.SqlCommand(sql, oCmd.Connection)
            cmd.Parameters.AddWithValue("@value", If(t2, ""))
            ' A Nothing tarkhname is sent as an empty string, so only rows whose hamza40 is empty
            ' would then change.
            cmd.Parameters.AddWithValue("@hamza40", If(tarkhname, ""))
            oCmd.Connection.Open()
            cmd.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4510")
        Finally
            ' Close also runs when Open or the update failed; closing a SqlConnection that never
            ' opened does not throw.
            oCmd.Connection.Close()
        End Try
    End Sub
#End Region

    ''' <summary>
    ''' Searches accounts as the user types and lists their acom values in ListBox1, sorted by
    ''' aname, keeping the caret in TextBox5.
    ''' </summary>
    Private Sub TextBox5_TextChanged(sender As Object, e As EventArgs) Handles TextBox5.TextChanged
        Try
            Dim sou As String = TextBox5.Text.Trim
            Dim zz2 As String
            Dim k As Integer
            ' Empty or blank text exits before the list is cleared, so the previous matches stay
            ' visible.
            If sou = "" Then
                Exit Sub
            End If
            ListBox1.Items.Clear()
            ' Rows whose cchek is 2 are left out, and the match is on acom anywhere in the text.
            zz2 = "select * from " & "treetable" & " where cchek <> 2 AND acom like @sou order by aname asc"
            data_adapter1 = New SqlClient.SqlDataAdapter(zz2, CSUD)
            ' The text is wrapped in % wildcards; a % or _ typed by the user also acts as a LIKE
            ' wildcard.
            data_adapter1.SelectCommand.Parameters.AddWithValue("@sou", "%" & sou & "%")
            data_set1 = New System.Data.DataSet()
            data_adapter1.Fill(data_set1)
            k = data_set1.Tables(0).Rows.Count - 1
            ' With no match the list stays cleared; focus and the caret return to the end of the
            ' text so typing can go on.
            If k < 0 Then
                Me.TextBox5.Select()
                Me.TextBox5.Focus()
                Me.TextBox5.SelectionStart = Me.TextBox5.Text.Length
                Me.TextBox5.SelectionLength = 0
                Exit Sub
            End If
            If k >= 0 Then
                For i = 0 To k
                    data_row1 = data_set1.Tables(0).Rows(i)
                    ' acom is added as the list text, so ListBox1 holds the account names and no
                    ' keys.
                    ListBox1.Items.Add(data_row1("acom"))
                Next i
                Me.TextBox5.Select()
                Me.TextBox5.Focus()
                Me.TextBox5.SelectionStart = Me.TextBox5.Text.Length
                Me.TextBox5.SelectionLength = 0
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4815")
        End Try
    End Sub


    Private Sub PictureBox2_Click(sender As Object, e As EventArgs) Handles PictureBox2.Click
        ' A click on the picture runs the same search as leaving TextBox4.
        TextBox4_Leave(sender, e)
    End Sub

    Private Sub Label31_Click(sender As Object, e As EventArgs) Handles Label31.Click
        ' Closing a box resets its labels through the frame label's handler; Nothing is passed as
        ' the mouse arguments, which those handlers never read. Without the reset a label would
        ' still look hovered when the box shows again.
        GroupBox4.Visible = False
        Label32_MouseMove(sender, Nothing)
    End Sub
    Private Sub Label28_Click(sender As Object, e As EventArgs) Handles Label28.Click
        Label29_MouseMove(sender, Nothing)
        GroupBox3.Visible = False

    End Sub
    Private Sub Label35_Click(sender As Object, e As EventArgs) Handles Label35.Click
        Label36_MouseMove(sender, Nothing)
        GroupBox5.Visible = False

    End Sub
    Private Sub Label40_Click(sender As Object, e As EventArgs) Handles Label40.Click
        Label41_MouseMove(sender, Nothing)
        GroupBox6.Visible = False

    End Sub
    Private Sub Label44_Click(sender As Object, e As EventArgs) Handles Label44.Click
        Label45_MouseMove(sender, Nothing)
        GroupBox7.Visible = False

    End Sub

    ''' <summary>
    ''' Hover look: an item label turns 14pt bold underlined when the mouse is over it. The frame
    ''' label around a group (Label22 here) sets its item labels back to 13pt regular when the mouse
    ''' reaches it.
    ''' </summary>
    Private Sub Label20_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Label20.MouseMove
        Label20.Font = New Font("Traditional Arabic", 14, FontStyle.Bold Or FontStyle.Underline)
    End Sub
    Private Sub Label21_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Label21.MouseMove
        Label21.Font = New Font("Traditional Arabic", 14, FontStyle.Bold Or FontStyle.Underline)
    End Sub
    Private Sub Label22_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Label22.MouseMove
        ' Label22 is the frame around Label20 and Label21, so reaching it means the mouse has left
        ' both.
        Label20.Font = New Font("Traditional Arabic", 13, FontStyle.Regular)
        Label21.Font = New Font("Traditional Arabic", 13, FontStyle.Regular)
    End Sub


    Private Sub Label23_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Label23.MouseMove
        Label23.Font = New Font("Traditional Arabic", 14, FontStyle.Bold Or FontStyle.Underline)
    End Sub
    Private Sub Label24_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Label24.MouseMove
        Label24.Font = New Font("Traditional Arabic", 14, FontStyle.Bold Or FontStyle.Underline)
    End Sub
    Private Sub Label25_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Label25.MouseMove
        Label25.Font = New Font("Traditional Arabic", 14, FontStyle.Bold Or FontStyle.Underline)
    End Sub
    Private Sub Label26_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Label26.MouseMove
        Label23.Font = New Font("Traditional Arabic", 13, FontStyle.Regular)
        Label24.Font = New Font("Traditional Arabic", 13, FontStyle.Regular)
        Label25.Font = New Font("Traditional Arabic", 13, FontStyle.Regular)
    End Sub


    Private Sub Label28_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Label28.MouseMove
        Label28.Font = New Font("Traditional Arabic", 14, FontStyle.Bold Or FontStyle.Underline)
    End Sub

    Private Sub Label29_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Label29.MouseMove
        Label28.Font = New Font("Traditional Arabic", 13, FontStyle.Regular)
    End Sub


    Private Sub Label31_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Label31.MouseMove
        Label31.Font = New Font("Traditional Arabic", 14, FontStyle.Bold Or FontStyle.Underline)
    End Sub

    Private Sub Label32_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Label32.MouseMove
        Label31.Font = New Font("Traditional Arabic", 13, FontStyle.Regular)
    End Sub

    Private Sub Label34_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Label34.MouseMove
        Label34.Font = New Font("Traditional Arabic", 14, FontStyle.Bold Or FontStyle.Underline)
    End Sub

    Private Sub Label35_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Label35.MouseMove
        Label35.Font = New Font("Traditional Arabic", 14, FontStyle.Bold Or FontStyle.Underline)
    End Sub

    Private Sub Label36_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Label36.MouseMove
        Label34.Font = New Font("Traditional Arabic", 13, FontStyle.Regular)
        Label35.Font = New Font("Traditional Arabic", 13, FontStyle.Regular)
    End Sub


    Private Sub Label38_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Label38.MouseMove
        Label38.Font = New Font("Traditional Arabic", 14, FontStyle.Bold Or FontStyle.Underline)
    End Sub

    Private Sub Label39_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Label39.MouseMove
        Label39.Font = New Font("Traditional Arabic", 14, FontStyle.Bold Or FontStyle.Underline)
    End Sub

    Private Sub Label40_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Label40.MouseMove
        Label40.Font = New Font("Traditional Arabic", 14, FontStyle.Bold Or FontStyle.Underline)
    End Sub

    Private Sub Label41_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Label41.MouseMove
        Label38.Font = New Font("Traditional Arabic", 13, FontStyle.Regular)
        Label39.Font = New Font("Traditional Arabic", 13, FontStyle.Regular)
        Label40.Font = New Font("Traditional Arabic", 13, FontStyle.Regular)
    End Sub


    Private Sub Label43_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Label43.MouseMove
        Label43.Font = New Font("Traditional Arabic", 14, FontStyle.Bold Or FontStyle.Underline)
    End Sub

    Private Sub Label44_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Label44.MouseMove
        Label44.Font = New Font("Traditional Arabic", 14, FontStyle.Bold Or FontStyle.Underline)
    End Sub

    Private Sub Label45_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Label45.MouseMove
        Label43.Font = New Font("Traditional Arabic", 13, FontStyle.Regular)
        Label44.Font = New Font("Traditional Arabic", 13, FontStyle.Regular)
    End Sub


    Private Sub DataGrid1_DoubleClick(sender As Object, e As EventArgs) Handles DataGrid1.DoubleClick

    End Sub

    ''' <summary>
    ''' On entering the grid an empty first row is given default values: amounts 0 and 0, the first
    ''' account of ListBox5, and the opening-balance note.
    ''' </summary>
    Private Sub DataGrid1_Enter(sender As Object, e As EventArgs) Handles DataGrid1.Enter
        Dim j As Integer = DataGrid1.CurrentCell.ColumnNumber
        Dim s As Integer = DataGrid1.CurrentCell.RowNumber
        ' Mono's DataGrid adds the new row only when typing starts; on Windows it stands there when the grid is entered.
        If s = BindingContext(DataGrid1.DataSource, DataGrid1.DataMember).Count Then BindingContext(DataGrid1.DataSource, DataGrid1.DataMember).AddNew()
        ' A DBNull cell turns into an empty string through ToString, so a freshly added row counts
        ' as empty. Columns 0 and 1 are the amounts Label38_Click later sums as debit and credit.
        If s = 0 And DataGrid1.Item(s, 0).ToString = "" Then
            DataGrid1.Item(s, 0) = 0
            DataGrid1.Item(s, 1) = 0
            ' Selecting index 0 needs ListBox5 to hold at least one item; an empty list throws
            ' here and stops the defaults.
            Me.ListBox5.SetSelected(0, True)
            DataGrid1.Item(s, 2) = Me.ListBox5.SelectedItem
            DataGrid1.Item(s, 3) = "رصيد افتتاحي"
        End If
    End Sub

    ''' <summary>
    ''' Search panel GroupBox2 (frame Label26): Label23 takes the chosen account as ListBox1 does;
    ''' Label24 opens the new-account box GroupBox7.
    ''' </summary>
    Private Sub Label23_Click(sender As Object, e As EventArgs) Handles Label23.Click
        ' Fonts are reset first because the panel may close before the mouse reaches the frame
        ' label.
        Label26_MouseMove(sender, Nothing)
        ListBox1_DoubleClick(sender, e)
    End Sub

    Private Sub Label24_Click(sender As Object, e As EventArgs) Handles Label24.Click
        Label26_MouseMove(sender, Nothing)
        ' The search panel is hidden and the grid enabled before GroupBox7 is brought to the
        ' front, with Button3 taking the focus.
        GroupBox2.Visible = False
        DataGrid1.Enabled = True
        GroupBox7.Visible = True
        GroupBox7.BringToFront()
        Button3.Select()
    End Sub

    ''' <summary>
    ''' OK of the new-account box GroupBox7: the account is added in the chart of accounts
    ''' (Label20, as MenuItem3).
    ''' </summary>
    Private Sub Label43_Click(sender As Object, e As EventArgs) Handles Label43.Click
        Label45_MouseMove(sender, Nothing)
        GroupBox7.Visible = False
        ' The chart-of-accounts dialog does the adding; GroupBox7 is hidden before it opens.
        Label20_Click(sender, e)
    End Sub

    ''' <summary>
    ''' Opens the chart of accounts (Form113) to add the account; the search list is filled again
    ''' afterwards so the new account can be taken.
    ''' </summary>
    Private Sub Label20_Click(sender As Object, e As EventArgs) Handles Label20.Click
        Label22_MouseMove(sender, Nothing)
        Dim frm As New Form113
        ' ShowDialog blocks until Form113 closes, so the search that follows already sees an
        ' account added there.
        frm.ShowDialog()
        ' The search reruns with TextBox5's current text; if that text is empty it exits at once
        ' and ListBox1 is left as it was.
        TextBox5_TextChanged(sender, e)
    End Sub

    Private Sub Label21_Click(sender As Object, e As EventArgs) Handles Label21.Click
        Label22_MouseMove(sender, Nothing)
        ' Cancel of GroupBox7: it only closes the box and resets the two labels' fonts.
        GroupBox7.Visible = False
    End Sub

    ''' <summary>
    ''' GroupBox6 (frame Label41), shown by Label11: Label38 stores the changes. As Label55 does for
    ''' a delete, an unbalanced entry shows GroupBox8 and nothing is touched; otherwise the stored
    ''' opening rows are removed and Label34 writes the grid again.
    ''' </summary>
    Private Sub Label38_Click(sender As Object, e As EventArgs) Handles Label38.Click
        Try
            Label41_MouseMove(sender, Nothing)
            GroupBox6.Visible = False
            ' lap_datagrid1 runs before the loop, which then reads rows 0 to cr11 of the grid.
            lap_datagrid1()
            c = 0
            d = 0
            For i = 0 To cr11
                ' A row counts only when exactly one of its two amounts is nonzero. A row of 100
                ' and 0 adds to c, while rows of 100 and 50, or of 0 and 0, are skipped entirely.
                If (Val(DataGrid1.Item(i, 0).ToString) <> 0) Xor (Val(DataGrid1.Item(i, 1).ToString) <> 0) Then
                    c = c + Val(DataGrid1.Item(i, 0).ToString)
                    d = d + Val(DataGrid1.Item(i, 1).ToString)
                End If
            Next i
            ' Storing stops when the sides differ or nothing was counted. For example, 500 and 500
            ' pass; 500 and 300 fail; an all-zero grid fails too.
            If c <> d Or (c = 0 And d = 0) Then
                GroupBox8.Visible = True
                GroupBox8.BringToFront()
                Button2.Select()
                Exit Sub
            End If
            Dim hh As String
            ' This loop's own f hides the class field f; each table listed in ListBox4 has its
            ' name passed through Modify_table three times before its opening rows are deleted.
            For f As Integer = 0 To ListBox4.Items.Count - 1
                hh = Modify_table(ListBox4.Items.Item(f))
                hh = Modify_table(hh)
                hh = Modify_table(hh)
                delet_record(hh, "bnumber", 0, "افتتاحي")
            Next
            ' bond1 loses its opening rows under both bnumber 0 and Modify_num(0), and daily its
            ' opening rows, before the grid is written again.
            delet_record("bond1", "bnumber", 0, "افتتاحي")
            delet_record("bond1", "bnumber", Modify_num(0), "افتتاحي")
            delet_record2("daily", "افتتاحي")
            ' The write comes after every delete, so the stored entry is replaced rather than
            ' added twice.
            Label34_Click(sender, e)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2851")
        End Try
    End Sub

    ''' <summary>
    ''' Leaves the changes unstored: closes GroupBox6 and loads the stored entry again.
    ''' </summary>
    Private Sub Label39_Click(sender As Object, e As EventArgs) Handles Label39.Click
        Label41_MouseMove(sender, Nothing)
        GroupBox6.Visible = False
        ' Calling the load handler directly reloads the stored entry, dropping the grid's edits.
        Form20_Load(sender, e)
    End Sub

    ''' <summary>
    ''' Lists the accounts whose name holds the text of TextBox4 under it in ListBox2 (PictureBox2
    ''' runs it too).
    ''' </summary>
    Private Sub TextBox4_Leave(sender As Object, e As EventArgs) Handles TextBox4.Leave
        Try
            Dim dc As New DataSet
            ' Unlike the TextBox5 search, empty text is not skipped here: the pattern becomes %%
            ' and every account whose cchek is not 2 is listed.
            ListBox2.Items.Clear()
            Dim ds1 As New SqlClient.SqlDataAdapter("select * from treetable where acom like @acom AND cchek <> 2 order by aname asc", CSUD)
            ds1.SelectCommand.Parameters.AddWithValue("@acom", "%" & TextBox4.Text.Trim & "%")
            ds1.Fill(dc)
            For i = 0 To dc.Tables(0).Rows.Count - 1
                ListBox2.Items.Add(dc.Tables(0).Rows(i).Item("acom"))
            Next i
            ' The list is shown on top and focused so an account can be picked at once with the
            ' keyboard.
            ListBox2.Visible = True
            ListBox2.BringToFront()
            ListBox2.Focus()
        Catch exc As Exception
            MessageBox.Show(exc.Message)
        End Try
    End Sub
End Class
