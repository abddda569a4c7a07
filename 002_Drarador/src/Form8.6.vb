' Lists records, moves a photo through the database and styles clickable labels on a form, all in
' one partial class. r_print_photo first empties hamzaphp through delet_hamzaphp. It then reads
' the photo whose txt matches from hamzaph into PictureBox1, or loads a file instead, and writes
' the shown image back as the only row of hamzaphp. Each button's Click forwards to a label's
' Click, and its Enter and Leave call label MouseMove handlers, so keyboard focus gets the same
' bold, underlined highlight as hovering. Label58_Click and Label2_Click hide their panels and
' then replay a step chosen by shared flags such as fir, prev, nex, last, new1, exi and action.
Imports System.Data
Imports System.Data.SqlClient
Imports System.IO
Imports System.Data.OleDb
Imports System.Security.Permissions
Imports System.Data.Common
Imports System.Drawing.Text
Imports System.Drawing.Image
Imports System.Management
Imports Microsoft.Win32
Imports System.Drawing.Printing
Partial Public Class Form8
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' temp1 is set before the call, so it already holds the chosen sub-item's text when
    ''' ToolStripMenuItem3_Click runs; the click's event args are passed on unchanged.
    ''' </summary>
    Private Sub ToolStripMenuItem3_DropDownItemClicked(sender As Object, e As ToolStripItemClickedEventArgs) Handles ToolStripMenuItem3.DropDownItemClicked
        temp1 = e.ClickedItem.Text.ToString
        ToolStripMenuItem3_Click(sender, e)
        Exit Sub
    End Sub
    ''' <summary>
    ''' Shows the hamzaph photo whose txt equals r_photo, or a fallback file, and copies the shown
    ''' image into the emptied hamzaphp table. Any exception, including a failed connection open
    ''' inside delet_hamzaphp, lands in the outer Catch, which shows code R1064 and skips the
    ''' remaining steps. A failed delete statement is reported by delet_hamzaphp itself, and the
    ''' method then carries on.
    ''' </summary>
    Sub r_print_photo(ByVal r_photo As String)
        Try
            Dim DS1 As New DataSet
            ' Emptying hamzaphp first means that, after the insert below, the table holds only the
            ' photo just shown.
            delet_hamzaphp("hamzaphp")
            Dim s = "select * from hamzaph where txt = @txt "

            Dim DA1 As SqlClient.SqlDataAdapter = New SqlClient.SqlDataAdapter(s, CSUD)
            ' A Nothing r_photo is sent as an empty string, so the parameter always carries a
            ' value.
            DA1.SelectCommand.Parameters.AddWithValue("@txt", If(r_photo, ""))

            DS1 = New DataSet
            DA1.Fill(DS1)

            ' cr1 is the row count minus one. One match gives 0 and decodes that row; no match
            ' gives -1 and three matches give 2, and both of those load the fallback file.
            Dim cr1 As Integer = DS1.Tables(0).Rows.Count - 1
            ' The previous image is kept and disposed only after the new one is assigned, so the
            ' PictureBox never holds a disposed image.
            Dim old_img As Image = PictureBox1.Image
            If cr1 = 0 Then
                Dim imageData As Byte() = DirectCast(DS1.Tables(0).Rows(cr1)("photo"), Byte())
                ' The stream is left open because an image made by Image.FromStream needs its
                ' stream for as long as the image is used.
                Dim str8 As MemoryStream = New MemoryStream(imageData)
                PictureBox1.Image = Image.FromStream(str8)
            Else
                ' Image.FromFile keeps the file locked until the image is disposed, which happens
                ' on the next call through old_img.
                PictureBox1.Image = Image.FromFile(pp1 & "wph.jpg")
            End If
            If old_img IsNot Nothing Then old_img.Dispose()


            Dim str As MemoryStream
            str = New MemoryStream

            Dim ss As Byte()
            ' RawFormat is the format the image was decoded from, so a photo read as JPEG is
            ' written back as JPEG rather than re-encoded in another format.
            PictureBox1.Image.Save(str, PictureBox1.Image.RawFormat)
            ss = str.ToArray()
            str.Close()


            ' The insert uses its own connection. Finally closes it even when ExecuteNonQuery
            ' throws, and the exception then reaches the outer Catch.
            Dim myconn As New SqlConnection(CSUD)
            Dim cmd As New SqlCommand
            Dim inslog As String
            inslog = "INSERT INTO hamzaphp(Photo)VALUES (@Photo)"
            cmd = New SqlCommand(inslog, myconn)

            ' The bytes go in as an Image-typed parameter, matching the binary photo read from
            ' hamzaph.
            cmd.Parameters.Add(New SqlParameter("@Photo", SqlDbType.Image)).Value = ss
            Try
                myconn.Open()
                cmd.ExecuteNonQuery()
            Finally
                myconn.Close()
            End Try

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - R1064")
        End Try

    End Sub
    Sub delet_caltevik(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String)
        oCmd = New SqlClient.SqlCommand()
        oCmd.Connection = New SqlClient.SqlConnection(CSUD)
        ' Open sits outside the Try, so a connection failure propagates to the caller. Only a
        ' failing delete is reported here, with code R1065, and the connection is then closed in
        ' Finally.
        oCmd.Connection.Open()
        Dim strDelete As String = "delete from " & table_name & " where " & t1 & " = @t2"
        Dim oCmdSelect As New SqlClient.SqlCommand(strDelete, oCmd.Connection)
        oCmdSelect.Parameters.AddWithValue("@t2", If(t2, ""))
        Try
            oCmdSelect.ExecuteNonQuery()
        Catch exp As System.Exception
            MsgBox(exp.Message, MsgBoxStyle.Exclamation, "DorroRio - R1065")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Removes every row of table_name, since no where clause is added. Open failures propagate to
    ''' the caller, and delete failures show code A4620.
    ''' </summary>
    Sub delet_hamzaphp(ByVal table_name As String)
        oCmd = New SqlClient.SqlCommand()
        oCmd.Connection = New SqlClient.SqlConnection(CSUD)
        oCmd.Connection.Open()
        Dim strDelete As String = "delete from " & table_name
        Dim oCmdSelect As New SqlClient.SqlCommand(strDelete, oCmd.Connection)
        Try
            oCmdSelect.ExecuteNonQuery()
        Catch exp As System.Exception
            MsgBox(exp.Message, MsgBoxStyle.Exclamation, "DorroRio - A4620")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Sets cr_h to the index of the last row in DataGrid1 whose first cell is not blank, counting
    ''' from row 0. If the rows read "A", "B" and then a blank, cr_h ends at 1; a blank first row
    ''' leaves it at -1.
    ''' </summary>
    Sub lap_datagrid_h()
        Try
            cr_h = -1
            ' The upper bound is only a cap. The loop ends at the first blank cell or when reading
            ' past the last row throws, and the empty Catch keeps the count reached so far.
            For i As Integer = 0 To 10000000
                If DataGrid1.Item(i, 0).ToString.Trim = "" Then
                    Exit For
                End If
                cr_h += 1
            Next

        Catch ex As System.Exception

        End Try


    End Sub
    ''' <summary>
    ''' Fills ListBox2 with the acom value of every treetable row whose cchek is not 2, ordered by
    ''' aname, and then shows, raises and focuses the list. The list is cleared before the query, so
    ''' it stays empty if the query fails.
    ''' </summary>
    Private Sub Label38_Click(sender As Object, e As EventArgs) Handles Label38.Click
        Dim DS1 As New DataSet

        Dim asakla1 As String = TextBox3.Text
        ListBox2.Items.Clear()
        Dim s As String = "select * from treetable where cchek <> 2 order by aname asc"
        Try
            Dim da As SqlDataAdapter = New SqlDataAdapter(s, CSUD)
            ' Mapping the adapter's default "Table" name lets the result be read as
            ' DS1.Tables("treetable").
            da.TableMappings.Add("Table", "treetable")
            da.Fill(DS1)
            Dim dt As DataTable = DS1.Tables("treetable")
            Dim DV As DataView = New DataView(dt)
            ' k is the row count minus one, so an empty result makes the loop run zero times.
            Dim k As Integer = DS1.Tables("treetable").Rows.Count - 1
            For i = 0 To k
                data_row = DS1.Tables("treetable").Rows(i)
                ListBox2.Items.Add(data_row.Item("acom"))
            Next i
            Me.ListBox2.Visible = True
            Me.ListBox2.BringToFront()
            ListBox2.Focus()

        Catch ex As System.Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4130")
        End Try

    End Sub
    ''' <summary>
    ''' Re-queries on every change to TextBox10 and lists the acom values that contain the trimmed
    ''' text. Empty text becomes LIKE '%%', which matches every row whose cchek is not 2. Any % or _
    ''' that is typed keeps its LIKE meaning.
    ''' </summary>
    Private Sub TextBox10_TextChanged(sender As Object, e As EventArgs) Handles TextBox10.TextChanged
        Try
            Dim DS1 As New DataSet

            Dim asakla1 As String = TextBox10.Text.Trim
            ListBox1.Items.Clear()
            Dim s1 = "select * from treetable where acom like '%' + @acom + '%' AND cchek <> 2 order by aname asc"
            Dim DA1 As SqlClient.SqlDataAdapter = New SqlClient.SqlDataAdapter(s1, CSUD)
            DA1.SelectCommand.Parameters.AddWithValue("@acom", asakla1)

            DS1 = New DataSet
            DA1.Fill(DS1)
            Dim cr1 As Integer = DS1.Tables(0).Rows.Count - 1
            ' cr1 = 0 adds the single row and cr1 > 0 adds all rows, so both give the full list;
            ' -1 (no match) leaves the list empty.
            If cr1 = 0 Then
                data_row = DS1.Tables(0).Rows(cr1)
                ListBox1.Items.Add(data_row.Item("acom"))
            ElseIf cr1 > 0 Then
                For i = 0 To cr1
                    data_row = DS1.Tables(0).Rows(i)
                    ListBox1.Items.Add(data_row.Item("acom"))
                Next

            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1615")
        End Try

    End Sub

    ''' <summary>
    ''' Ensures the row under the current cell exists and starts a blank first row at 0. For
    ''' example, with an empty source the count is 0 and the current row is 0, so AddNew creates row
    ''' 0; its first cell then reads as "" and is set to 0.
    ''' </summary>
    Private Sub DataGrid1_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles DataGrid1.Enter
        Dim col As Integer = DataGrid1.CurrentCell.ColumnNumber
        Dim row As Integer = DataGrid1.CurrentCell.RowNumber
        ' Mono's DataGrid adds the new row only when typing starts; on Windows it stands there when the grid is entered.
        If row = BindingContext(DataGrid1.DataSource, DataGrid1.DataMember).Count Then BindingContext(DataGrid1.DataSource, DataGrid1.DataMember).AddNew()
        If row = 0 And DataGrid1.Item(row, 0).ToString = "" Then
            DataGrid1.Item(row, 0) = 0
        End If


    End Sub
    ''' <summary>
    ''' Closes panel GroupBox7 and resets its label highlight, then clears updat and bond. For each
    ''' flag among fir, prev, nex, last, new1 and exi that equals 1, it clears the flag and runs the
    ''' matching label handler. Several set flags all run, in that fixed order, and each flag is
    ''' cleared before its handler is called, so the handler sees it as 0.
    ''' </summary>
    Private Sub Label58_Click(sender As Object, e As EventArgs) Handles Label58.Click
        ' The MouseMove handlers called this way only change fonts and never read their event
        ' args, so Nothing is passed.
        Dim e1 As System.Windows.Forms.MouseEventArgs = Nothing
        Call Label57_MouseMove(sender, e1)
        GroupBox7.Visible = False
        updat = 0

        If bond = 1 Then
            bond = 0
        End If
        If fir = 1 Then
            fir = 0
            Call Label15_Click(sender, e)
        End If
        If prev = 1 Then
            prev = 0
            Call Label13_Click(sender, e)
        End If
        If nex = 1 Then
            nex = 0
            Call Label14_Click(sender, e)
        End If
        If last = 1 Then
            last = 0
            Call Label16_Click(sender, e)
        End If
        If new1 = 1 Then
            new1 = 0
            Call Label26_Click(sender, e)
        End If
        If exi = 1 Then
            exi = 0
            Call Label27_Click(sender, e)
        End If
    End Sub


    ''' <summary>
    ''' Hides GroupBox7 and resets its labels without touching updat, bond or the step flags, so any
    ''' pending flag stays set.
    ''' </summary>
    Private Sub Label54_Click(sender As Object, e As EventArgs) Handles Label54.Click
        Dim e1 As System.Windows.Forms.MouseEventArgs = Nothing
        Call Label57_MouseMove(sender, e1)
        GroupBox7.Visible = False

    End Sub

    ''' <summary>
    ''' Hides GroupBox6, clears xxxl and runs one step chosen by action: 1 runs Label13_Click, 2
    ''' runs Label15_Click and 3 runs Label27_Click, while any other value runs nothing. Unlike
    ''' Label58_Click, this handler resets action to 0 only after the step, so the called handler
    ''' still sees the old value.
    ''' </summary>
    Private Sub Label2_Click(sender As Object, e As EventArgs) Handles Label2.Click
        Dim e1 As System.Windows.Forms.MouseEventArgs = Nothing
        Call Label53_MouseMove(sender, e1)
        GroupBox6.Visible = False
        xxxl = 0
        If action = 1 Then
            Call Label13_Click(sender, e)
        ElseIf action = 2 Then
            Call Label15_Click(sender, e)
        ElseIf action = 3 Then
            Call Label27_Click(sender, e)
        End If


        action = 0
    End Sub
    ''' <summary>
    ''' Hides GroupBox4 and returns Label23 to its plain font through Label40_MouseMove.
    ''' </summary>
    Private Sub Label23_Click(sender As Object, e As EventArgs) Handles Label23.Click

        Dim e1 As System.Windows.Forms.MouseEventArgs = Nothing
        Call Label40_MouseMove(sender, e1)
        GroupBox4.Visible = False
    End Sub

    Private Sub CheckBox1_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox1.CheckedChanged
    End Sub

    ''' <summary>
    ''' new_name10 is emptied before the default Form102 instance opens modally; Label84_Click opens
    ''' the same form with TextBox10's text instead.
    ''' </summary>
    Private Sub Label71_Click(sender As Object, e As EventArgs) Handles Label71.Click
        new_name10 = ""
        Form102.ShowDialog()
    End Sub

    ''' <summary>
    ''' Hides GroupBox5 and resets Label48 through Label50_MouseMove.
    ''' </summary>
    Private Sub Label48_Click(sender As Object, e As EventArgs) Handles Label48.Click

        GroupBox5.Visible = False

        Dim e1 As System.Windows.Forms.MouseEventArgs = Nothing
        Call Label50_MouseMove(sender, e1)
    End Sub

    ''' <summary>
    ''' Hovering a label sets it to Traditional Arabic 14 bold and underlined. A neighbouring
    ''' control's MouseMove sets the group back to 13 regular, so the highlight clears when the
    ''' pointer moves off.
    ''' </summary>
    Private Sub Label29_MouseMove(sender As Object, e As MouseEventArgs) Handles Label29.MouseMove
        Label29.Font = New Font("Traditional Arabic", 14, FontStyle.Bold Or FontStyle.Underline)

    End Sub

    Private Sub Label30_MouseMove(sender As Object, e As MouseEventArgs) Handles Label30.MouseMove
        Label30.Font = New Font("Traditional Arabic", 14, FontStyle.Bold Or FontStyle.Underline)

    End Sub

    ''' <summary>
    ''' Resets both Label29 and Label30, the pair highlighted by Label29_MouseMove and
    ''' Label30_MouseMove.
    ''' </summary>
    Private Sub Label1_MouseMove(sender As Object, e As MouseEventArgs) Handles Label1.MouseMove
        Label29.Font = New Font("Traditional Arabic", 13, FontStyle.Regular)
        Label30.Font = New Font("Traditional Arabic", 13, FontStyle.Regular)

    End Sub

    Private Sub Label42_MouseMove(sender As Object, e As MouseEventArgs) Handles Label42.MouseMove
        Label42.Font = New Font("Traditional Arabic", 14, FontStyle.Bold Or FontStyle.Underline)
    End Sub

    Private Sub Label43_MouseMove(sender As Object, e As MouseEventArgs) Handles Label43.MouseMove
        Label43.Font = New Font("Traditional Arabic", 14, FontStyle.Bold Or FontStyle.Underline)

    End Sub

    Private Sub Label41_MouseMove(sender As Object, e As MouseEventArgs) Handles Label41.MouseMove
        Label41.Font = New Font("Traditional Arabic", 14, FontStyle.Bold Or FontStyle.Underline)

    End Sub

    ''' <summary>
    ''' Resets the group of Label41, Label42 and Label43 together, so only the label under the
    ''' pointer or focus stays highlighted.
    ''' </summary>
    Private Sub Label47_MouseMove(sender As Object, e As MouseEventArgs) Handles Label47.MouseMove
        Label41.Font = New Font("Traditional Arabic", 13, FontStyle.Regular)
        Label42.Font = New Font("Traditional Arabic", 13, FontStyle.Regular)
        Label43.Font = New Font("Traditional Arabic", 13, FontStyle.Regular)
    End Sub

    Private Sub Label23_MouseMove(sender As Object, e As MouseEventArgs) Handles Label23.MouseMove

        Label23.Font = New Font("Traditional Arabic", 14, FontStyle.Bold Or FontStyle.Underline)
    End Sub

    ''' <summary>
    ''' Resets only Label23, the single label that Label23_MouseMove highlights.
    ''' </summary>
    Private Sub Label40_MouseMove(sender As Object, e As MouseEventArgs) Handles Label40.MouseMove
        Label23.Font = New Font("Traditional Arabic", 13, FontStyle.Regular)
    End Sub

    Private Sub Label48_MouseMove(sender As Object, e As MouseEventArgs) Handles Label48.MouseMove
        Label48.Font = New Font("Traditional Arabic", 14, FontStyle.Bold Or FontStyle.Underline)

    End Sub

    ''' <summary>
    ''' Resets only Label48.
    ''' </summary>
    Private Sub Label50_MouseMove(sender As Object, e As MouseEventArgs) Handles Label50.MouseMove
        Label48.Font = New Font("Traditional Arabic", 13, FontStyle.Regular)
    End Sub

    Private Sub Label51_MouseMove(sender As Object, e As MouseEventArgs) Handles Label51.MouseMove
        Label51.Font = New Font("Traditional Arabic", 14, FontStyle.Bold Or FontStyle.Underline)
    End Sub

    Private Sub Label2_MouseMove(sender As Object, e As MouseEventArgs) Handles Label2.MouseMove
        Label2.Font = New Font("Traditional Arabic", 14, FontStyle.Bold Or FontStyle.Underline)

    End Sub

    ''' <summary>
    ''' Resets the pair Label51 and Label2.
    ''' </summary>
    Private Sub Label53_MouseMove(sender As Object, e As MouseEventArgs) Handles Label53.MouseMove
        Label51.Font = New Font("Traditional Arabic", 13, FontStyle.Regular)
        Label2.Font = New Font("Traditional Arabic", 13, FontStyle.Regular)
    End Sub

    Private Sub Label55_MouseMove(sender As Object, e As MouseEventArgs) Handles Label55.MouseMove
        Label55.Font = New Font("Traditional Arabic", 14, FontStyle.Bold Or FontStyle.Underline)
    End Sub

    Private Sub Label54_MouseMove(sender As Object, e As MouseEventArgs) Handles Label54.MouseMove
        Label54.Font = New Font("Traditional Arabic", 14, FontStyle.Bold Or FontStyle.Underline)

    End Sub

    Private Sub Label58_MouseMove(sender As Object, e As MouseEventArgs) Handles Label58.MouseMove
        Label58.Font = New Font("Traditional Arabic", 14, FontStyle.Bold Or FontStyle.Underline)

    End Sub

    ''' <summary>
    ''' Resets Label55, Label54 and Label58, the labels of GroupBox7. The panel's click handlers
    ''' call it before hiding the panel.
    ''' </summary>
    Private Sub Label57_MouseMove(sender As Object, e As MouseEventArgs) Handles Label57.MouseMove
        Label55.Font = New Font("Traditional Arabic", 13, FontStyle.Regular)
        Label54.Font = New Font("Traditional Arabic", 13, FontStyle.Regular)
        Label58.Font = New Font("Traditional Arabic", 13, FontStyle.Regular)


    End Sub

    Private Sub TextBox2_TextChanged(sender As Object, e As EventArgs) Handles TextBox2.TextChanged


    End Sub

    ''' <summary>
    ''' Buttons 5 to 7 forward their clicks to Label55, Label54 and Label58, so these label actions
    ''' can be reached from the keyboard.
    ''' </summary>
    Private Sub Button5_Click(sender As Object, e As EventArgs) Handles Button5.Click
        Call Label55_Click(sender, e)
        Exit Sub
    End Sub

    Private Sub Button6_Click(sender As Object, e As EventArgs) Handles Button6.Click
        Call Label54_Click(sender, e)
        Exit Sub
    End Sub

    Private Sub Button7_Click(sender As Object, e As EventArgs) Handles Button7.Click
        Call Label58_Click(sender, e)
        Exit Sub
    End Sub

    ''' <summary>
    ''' Enter first resets the whole label group and only then highlights this button's label, so
    ''' moving focus between buttons leaves a single label highlighted.
    ''' </summary>
    Private Sub Button5_Enter(sender As Object, e As EventArgs) Handles Button5.Enter
        Dim e1 As System.Windows.Forms.MouseEventArgs = Nothing
        Call Label57_MouseMove(sender, e1)
        Call Label55_MouseMove(sender, e1)
        Exit Sub
    End Sub

    ''' <summary>
    ''' Leaving the button clears the group highlight that Enter set.
    ''' </summary>
    Private Sub Button5_Leave(sender As Object, e As EventArgs) Handles Button5.Leave
        Dim e1 As System.Windows.Forms.MouseEventArgs = Nothing
        Call Label57_MouseMove(sender, e1)

        Exit Sub
    End Sub

    Private Sub Button6_Enter(sender As Object, e As EventArgs) Handles Button6.Enter
        Dim e1 As System.Windows.Forms.MouseEventArgs = Nothing
        Call Label57_MouseMove(sender, e1)

        Call Label54_MouseMove(sender, e1)

        Exit Sub
    End Sub

    Private Sub Button6_Leave(sender As Object, e As EventArgs) Handles Button6.Leave
        Dim e1 As System.Windows.Forms.MouseEventArgs = Nothing
        Call Label57_MouseMove(sender, e1)
        Exit Sub
    End Sub

    Private Sub Button7_Enter(sender As Object, e As EventArgs) Handles Button7.Enter
        Dim e1 As System.Windows.Forms.MouseEventArgs = Nothing
        Call Label57_MouseMove(sender, e1)

        Call Label58_MouseMove(sender, e1)

        Exit Sub
    End Sub

    Private Sub Button7_Leave(sender As Object, e As EventArgs) Handles Button7.Leave
        Dim e1 As System.Windows.Forms.MouseEventArgs = Nothing
        Call Label57_MouseMove(sender, e1)

        Exit Sub
    End Sub
    ''' <summary>
    ''' Buttons 8 and 9 forward to Label51_Click and Label2_Click and use Label53_MouseMove as their
    ''' group reset.
    ''' </summary>
    Private Sub Button8_Click(sender As Object, e As EventArgs) Handles Button8.Click
        Call Label51_Click(sender, e)
        Exit Sub
    End Sub

    Private Sub Button9_Click(sender As Object, e As EventArgs) Handles Button9.Click
        Call Label2_Click(sender, e)
        Exit Sub
    End Sub

    Private Sub Button8_Enter(sender As Object, e As EventArgs) Handles Button8.Enter

        Dim e1 As System.Windows.Forms.MouseEventArgs = Nothing
        Call Label53_MouseMove(sender, e1)

        Call Label51_MouseMove(sender, e1)
        Exit Sub
    End Sub

    Private Sub Button8_Leave(sender As Object, e As EventArgs) Handles Button8.Leave
        Dim e1 As System.Windows.Forms.MouseEventArgs = Nothing
        Call Label53_MouseMove(sender, e1)
        Exit Sub
    End Sub

    Private Sub Button9_Enter(sender As Object, e As EventArgs) Handles Button9.Enter
        Dim e1 As System.Windows.Forms.MouseEventArgs = Nothing
        Call Label53_MouseMove(sender, e1)

        Call Label2_MouseMove(sender, e1)

        Exit Sub
    End Sub

    Private Sub Button9_Leave(sender As Object, e As EventArgs) Handles Button9.Leave
        Dim e1 As System.Windows.Forms.MouseEventArgs = Nothing
        Call Label53_MouseMove(sender, e1)
        Exit Sub
    End Sub

    ''' <summary>
    ''' Button10 serves the single label Label48, so Enter highlights it directly with no group
    ''' reset first.
    ''' </summary>
    Private Sub Button10_Click(sender As Object, e As EventArgs) Handles Button10.Click
        Call Label48_Click(sender, e)
    End Sub

    Private Sub Button10_Enter(sender As Object, e As EventArgs) Handles Button10.Enter
        Dim e1 As System.Windows.Forms.MouseEventArgs = Nothing

        Call Label48_MouseMove(sender, e1)

    End Sub

    Private Sub Button10_Leave(sender As Object, e As EventArgs) Handles Button10.Leave
        Dim e1 As System.Windows.Forms.MouseEventArgs = Nothing
        Call Label50_MouseMove(sender, e1)
    End Sub

    ''' <summary>
    ''' Button11 does the same for Label23, with Label40_MouseMove as its reset.
    ''' </summary>
    Private Sub Button11_Click(sender As Object, e As EventArgs) Handles Button11.Click
        Call Label23_Click(sender, e)
    End Sub

    Private Sub Button11_Enter(sender As Object, e As EventArgs) Handles Button11.Enter
        Dim e1 As System.Windows.Forms.MouseEventArgs = Nothing

        Call Label23_MouseMove(sender, e1)

    End Sub

    Private Sub Button11_Leave(sender As Object, e As EventArgs) Handles Button11.Leave
        Dim e1 As System.Windows.Forms.MouseEventArgs = Nothing
        Call Label40_MouseMove(sender, e1)
    End Sub

    ''' <summary>
    ''' Buttons 12 to 14 forward to Label42, Label43 and Label41 and share Label47_MouseMove as
    ''' their group reset.
    ''' </summary>
    Private Sub Button12_Click(sender As Object, e As EventArgs) Handles Button12.Click
        Call Label42_Click(sender, e)
        Exit Sub
    End Sub

    Private Sub Button13_Click(sender As Object, e As EventArgs) Handles Button13.Click
        Call Label43_Click(sender, e)
        Exit Sub
    End Sub

    Private Sub Button14_Click(sender As Object, e As EventArgs) Handles Button14.Click
        Call Label41_Click(sender, e)
        Exit Sub
    End Sub

    Private Sub Button12_Enter(sender As Object, e As EventArgs) Handles Button12.Enter

        Dim e1 As System.Windows.Forms.MouseEventArgs = Nothing
        Call Label47_MouseMove(sender, e1)

        Call Label42_MouseMove(sender, e1)
        Exit Sub
    End Sub

    Private Sub Button12_Leave(sender As Object, e As EventArgs) Handles Button12.Leave
        Dim e1 As System.Windows.Forms.MouseEventArgs = Nothing
        Call Label47_MouseMove(sender, e1)
        Exit Sub
    End Sub

    Private Sub Button13_Enter(sender As Object, e As EventArgs) Handles Button13.Enter
        Dim e1 As System.Windows.Forms.MouseEventArgs = Nothing
        Call Label47_MouseMove(sender, e1)

        Call Label43_MouseMove(sender, e1)

        Exit Sub
    End Sub

    Private Sub Button13_Leave(sender As Object, e As EventArgs) Handles Button13.Leave
        Dim e1 As System.Windows.Forms.MouseEventArgs = Nothing
        Call Label47_MouseMove(sender, e1)
        Exit Sub
    End Sub

    Private Sub Button14_Enter(sender As Object, e As EventArgs) Handles Button14.Enter
        Dim e1 As System.Windows.Forms.MouseEventArgs = Nothing
        Call Label47_MouseMove(sender, e1)

        Call Label41_MouseMove(sender, e1)

        Exit Sub
    End Sub

    Private Sub Button14_Leave(sender As Object, e As EventArgs) Handles Button14.Leave
        Dim e1 As System.Windows.Forms.MouseEventArgs = Nothing
        Call Label47_MouseMove(sender, e1)
        Exit Sub
    End Sub

    ''' <summary>
    ''' Button17 forwards to Label30_Click, and its Enter and Leave use Label1_MouseMove as the pair
    ''' reset.
    ''' </summary>
    Private Sub Button17_Click(sender As Object, e As EventArgs) Handles Button17.Click
        Call Label30_Click(sender, e)
    End Sub

    Private Sub Button17_Enter(sender As Object, e As EventArgs) Handles Button17.Enter
        Dim e1 As System.Windows.Forms.MouseEventArgs = Nothing
        Call Label1_MouseMove(sender, e1)

        Call Label30_MouseMove(sender, e1)

    End Sub

    Private Sub Button17_Leave(sender As Object, e As EventArgs) Handles Button17.Leave
        Dim e1 As System.Windows.Forms.MouseEventArgs = Nothing
        Call Label1_MouseMove(sender, e1)
    End Sub

    ''' <summary>
    ''' Button18 highlights Label29 on focus, using the same reset as Button17.
    ''' </summary>
    Private Sub Button18_Enter(sender As Object, e As EventArgs) Handles Button18.Enter

        Dim e1 As System.Windows.Forms.MouseEventArgs = Nothing
        Call Label1_MouseMove(sender, e1)

        Call Label29_MouseMove(sender, e1)

    End Sub

    Private Sub Button18_Leave(sender As Object, e As EventArgs) Handles Button18.Leave
        Dim e1 As System.Windows.Forms.MouseEventArgs = Nothing
        Call Label1_MouseMove(sender, e1)
    End Sub

    ''' <summary>
    ''' Button19 forwards to Label75_Click. Its Leave uses Label76_MouseMove, which keeps Label75 at
    ''' size 14 and only removes bold and underline.
    ''' </summary>
    Private Sub Button19_Click(sender As Object, e As EventArgs) Handles Button19.Click
        Call Label75_Click(sender, e)
        Exit Sub
    End Sub

    Private Sub Button19_Enter(sender As Object, e As EventArgs) Handles Button19.Enter
        Dim e1 As System.Windows.Forms.MouseEventArgs = Nothing
        Call Label75_MouseMove(sender, e1)
        Exit Sub
    End Sub

    Private Sub Button19_Leave(sender As Object, e As EventArgs) Handles Button19.Leave
        Dim e1 As System.Windows.Forms.MouseEventArgs = Nothing
        Call Label76_MouseMove(sender, e1)
        Exit Sub
    End Sub

    ''' <summary>
    ''' A new Form72 is shown without blocking, and then this form closes.
    ''' </summary>
    Private Sub Label75_Click(sender As Object, e As EventArgs) Handles Label75.Click
        Dim f34 As New Form72
        f34.Show()
        Me.Close()

    End Sub

    Private Sub Label75_MouseMove(sender As Object, e As MouseEventArgs) Handles Label75.MouseMove
        Label75.Font = New Font("Traditional Arabic", 14, FontStyle.Bold Or FontStyle.Underline)
    End Sub

    ''' <summary>
    ''' Unlike most resets here, this one keeps size 14, so Label75 does not shrink when the
    ''' highlight is removed.
    ''' </summary>
    Private Sub Label76_MouseMove(sender As Object, e As MouseEventArgs) Handles Label76.MouseMove
        Label75.Font = New Font("Traditional Arabic", 14, FontStyle.Regular)
    End Sub

    ''' <summary>
    ''' Hides GroupBox11. Label82_MouseMove likewise resets Label81 to size 14 regular rather than
    ''' 13.
    ''' </summary>
    Private Sub Label81_Click(sender As Object, e As EventArgs) Handles Label81.Click
        GroupBox11.Visible = False

    End Sub

    Private Sub Label81_MouseMove(sender As Object, e As MouseEventArgs) Handles Label81.MouseMove
        Label81.Font = New Font("Traditional Arabic", 14, FontStyle.Bold Or FontStyle.Underline)
    End Sub

    Private Sub Label82_MouseMove(sender As Object, e As MouseEventArgs) Handles Label82.MouseMove
        Label81.Font = New Font("Traditional Arabic", 14, FontStyle.Regular)
    End Sub

    Private Sub Button20_Click(sender As Object, e As EventArgs) Handles Button20.Click
        Call Label81_Click(sender, e)
    End Sub

    Private Sub Button20_Enter(sender As Object, e As EventArgs) Handles Button20.Enter
        Dim e1 As System.Windows.Forms.MouseEventArgs = Nothing
        Call Label81_MouseMove(sender, e1)
    End Sub

    Private Sub Button20_Leave(sender As Object, e As EventArgs) Handles Button20.Leave
        Dim e1 As System.Windows.Forms.MouseEventArgs = Nothing
        Call Label82_MouseMove(sender, e1)
    End Sub

    ''' <summary>
    ''' Buttons 21 and 22 forward to Label84_Click and Label85_Click. Their Enter calls
    ''' Label86_MouseMove before highlighting, in the same order as the other button groups.
    ''' </summary>
    Private Sub Button21_Click(sender As Object, e As EventArgs) Handles Button21.Click
        Call Label84_Click(sender, e)
    End Sub

    Private Sub Button22_Click(sender As Object, e As EventArgs) Handles Button22.Click
        Call Label85_Click(sender, e)
    End Sub

    Private Sub Button21_Enter(sender As Object, e As EventArgs) Handles Button21.Enter
        Dim e1 As System.Windows.Forms.MouseEventArgs = Nothing

        Call Label86_MouseMove(sender, e1)

        Call Label84_MouseMove(sender, e1)
    End Sub

    Private Sub Button21_Leave(sender As Object, e As EventArgs) Handles Button21.Leave
        Dim e1 As System.Windows.Forms.MouseEventArgs = Nothing
        Call Label86_MouseMove(sender, e1)
    End Sub

    Private Sub Button22_Enter(sender As Object, e As EventArgs) Handles Button22.Enter
        Dim e1 As System.Windows.Forms.MouseEventArgs = Nothing
        Call Label86_MouseMove(sender, e1)
        Call Label85_MouseMove(sender, e1)
    End Sub

    Private Sub Button22_Leave(sender As Object, e As EventArgs) Handles Button22.Leave
        Dim e1 As System.Windows.Forms.MouseEventArgs = Nothing
        Call Label86_MouseMove(sender, e1)
    End Sub

    ''' <summary>
    ''' Passes TextBox10's trimmed text to the default Form102 instance through new_name10 before
    ''' opening it modally.
    ''' </summary>
    Private Sub Label84_Click(sender As Object, e As EventArgs) Handles Label84.Click
        new_name10 = TextBox10.Text.Trim
        Form102.ShowDialog()

    End Sub

    ''' <summary>
    ''' Hides GroupBox12, clears acount_exist1, and empties TextBox2 and returns focus to it, so the
    ''' next entry starts blank.
    ''' </summary>
    Private Sub Label85_Click(sender As Object, e As EventArgs) Handles Label85.Click
        Dim e1 As System.Windows.Forms.MouseEventArgs = Nothing

        Call Label86_MouseMove(sender, e1)
        GroupBox12.Visible = False
        acount_exist1 = 0
        TextBox2.Text = ""
        TextBox2.Focus()


    End Sub

    ''' <summary>
    ''' The label's own mouse args are passed on to Label86_MouseMove before the label is
    ''' highlighted, so that call comes first.
    ''' </summary>
    Private Sub Label84_MouseMove(sender As Object, e As MouseEventArgs) Handles Label84.MouseMove
        Call Label86_MouseMove(sender, e)
        Label84.Font = New Font("Traditional Arabic", 14, FontStyle.Bold Or FontStyle.Underline)
    End Sub

    Private Sub Label85_MouseMove(sender As Object, e As MouseEventArgs) Handles Label85.MouseMove
        Call Label86_MouseMove(sender, e)
        Label85.Font = New Font("Traditional Arabic", 14, FontStyle.Bold Or FontStyle.Underline)
    End Sub

End Class
