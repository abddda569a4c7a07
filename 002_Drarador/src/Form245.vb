' Lets a user attach, replace or remove the picture shown on sales buttons, storing each picture
' as a PNG row in drarador_ph02 under the treetable1 mnumber. Form245_Load lays out one button per
' group in PanelEx1. Clicking a group runs ClickButton, which puts the group's key in lod_items,
' previews its stored picture and fills PanelEx2 with the group's items; clicking an item runs
' ClickButton1, which selects it the same way. ButtonX15 loads a file into the previews, ButtonX2
' writes the 72-pixel preview for the current key and ButtonX1 deletes it, and both then clear the
' panels and rerun Form245_Load. A selection is found again by its button text, so when tree rows
' share a name, the last one in mfraction order wins.
Imports System.Data.SqlClient
Imports System.IO
Imports System.Drawing.Imaging
''' <summary>
''' Setup screen for sales-button pictures. Group buttons are built in PanelEx1 and item buttons in
''' PanelEx2. Pictures live in drarador_ph02, keyed by the treetable1 mnumber in taa01. lod_items holds
''' the key of the current selection.
''' </summary>
Public Class Form245
    ''' <summary>
    ''' Each numbered adapter, data set and row serves one kind of query across the methods: 5 for
    ''' groups, 4 for the name lookup, 6 for items, 2 for picture lookups and 1 for the save check.
    ''' Every use creates a new DataSet, so earlier contents are dropped.
    ''' </summary>
    Dim data_adapter6 As SqlDataAdapter
    Dim data_adapter5 As SqlDataAdapter
    Dim data_adapter4 As SqlDataAdapter
    Dim data_adapter3 As SqlDataAdapter
    Dim data_adapter2 As SqlDataAdapter
    Dim data_adapter1 As SqlDataAdapter
    Dim data_set6 As New DataSet
    Dim data_set5 As New DataSet
    Dim data_set4 As New DataSet
    Dim data_set3 As New DataSet
    Dim data_set2 As New DataSet
    Dim data_set1 As New DataSet
    Dim data_row6 As DataRow
    Dim data_row5 As DataRow
    Dim data_row4 As DataRow
    Dim data_row3 As DataRow
    Dim data_row2 As DataRow
    Dim data_row1 As DataRow
    Dim strSQL6, strSQL5, strSQL4, strSQL3, strSQL2, strSQL1 As String
    Dim kk6, kk5, kk4, kk3, kk2, kk1 As Integer
    Dim pw, row_b, emp_X, xxb As Integer
    Dim xb As Integer = 0
    Dim yb As Integer = 0
    Dim th As Integer = 1
    Public color1 As String = "16777215"
    Public color2 As String = "16777215"
    Dim b_name2 As String
    Dim xb6 As Integer = 0
    Dim yb6 As Integer = 0
    ''' <summary>
    ''' Layout state for the item panel PanelEx2, kept apart from the group panel's state and driven
    ''' by bas152 to bas154 instead of bas147 to bas149.
    ''' </summary>
    Dim pw6, row_b6, emp_X6, xxb6 As Integer
    Dim cr11, new_number As Integer
    Dim th6 As Integer = 1
    ''' <summary>
    ''' lod_items is Nothing until the first click and is emptied after each save. pth3 is set to
    ''' the last chosen file's full path.
    ''' </summary>
    Dim pth3, picok, lod_items As String
    Dim pn1 As Integer = 1
    ''' <summary>
    ''' Holds the 72 by 72 copy shown in PictureBox1, which is the image ButtonX2 saves.
    ''' </summary>
    Dim resizedimage As Image
    ''' <summary>
    ''' Loads a picture file into the full-size preview PictureBox3 and puts a 72 by 72 copy in
    ''' PictureBox1. Bitmap(Image, Size) stretches to that size, so a 144 by 72 file is squeezed to
    ''' half its width rather than cropped.
    ''' </summary>
    Private Sub ButtonX15_Click(sender As Object, e As EventArgs) Handles ButtonX15.Click
        Try
            If pth3 = "" Then
                pth3 = "c:"
            End If
            OpenFileDialog1.InitialDirectory = pth3
            OpenFileDialog1.FileName = ""
            OpenFileDialog1.FilterIndex = 2
            If OpenFileDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
                picok = OpenFileDialog1.FileName
                ' The full file path, not just its folder, is kept and handed back as
                ' InitialDirectory on the next open.
                pth3 = OpenFileDialog1.FileName
                ' The file is read into memory, so it is not kept open.
                Dim oldImage3 As Image = PictureBox3.Image
                Dim oldImage1 As Image = PictureBox1.Image
                PictureBox3.Image = Image.FromStream(New MemoryStream(File.ReadAllBytes(OpenFileDialog1.FileName)))
                Dim size2 As New Size(72, 72)
                resizedimage = New Bitmap(PictureBox3.Image, size2)
                PictureBox1.Width = resizedimage.Width
                PictureBox1.Height = resizedimage.Height
                PictureBox1.Image = resizedimage
                ' Old images are disposed only after both boxes hold the new ones. The identity
                ' check keeps one image from being disposed twice if both boxes shared it.
                If oldImage3 IsNot Nothing Then oldImage3.Dispose()
                If oldImage1 IsNot Nothing AndAlso oldImage1 IsNot oldImage3 Then oldImage1.Dispose()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A5343")
        End Try
    End Sub
    ''' <summary>
    ''' Deletes the stored picture for the current key, clears both previews and rebuilds the group
    ''' panel so the group buttons stop showing it. lod_items is kept, but the three action buttons
    ''' stay disabled until the next click sets a key again.
    ''' </summary>
    Private Sub ButtonX1_Click(sender As Object, e As EventArgs) Handles ButtonX1.Click
        Try
            Delet_record89("drarador_ph02", "taa01", lod_items)
            PictureBox3.ImageLocation = ""
            PictureBox3.Image = Nothing
            PictureBox1.ImageLocation = ""
            PictureBox1.Image = Nothing
            Call shrink_data(data_base_name)
            ' Controls.Clear detaches the old buttons; without it the buttons rebuilt by
            ' Form245_Load would sit on top of the old ones at the same positions.
            PanelEx1.Controls.Clear()
            PanelEx2.Controls.Clear()
            ButtonX1.Enabled = False
            ButtonX2.Enabled = False
            ButtonX15.Enabled = False
            Call Form245_Load(sender, e)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A5345")
        End Try
    End Sub
    ''' <summary>
    ''' Deletes every row of table_name whose column t1 equals t2. Table and column names are joined
    ''' into the SQL text, so they must come from code; only the value is sent as a parameter. A
    ''' Nothing value is sent as an empty string, which targets rows with an empty key. Errors are
    ''' shown in a message box and not rethrown.
    ''' </summary>
    Sub Delet_record89(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String)
        ' Only the connection of the shared oCmd is used; the delete itself runs on the local
        ' command bound to that connection.
        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSUD)
        Dim StrSQL As String = "delete from " & table_name & " where " & t1 & " = @value "
        Dim command As New SqlCommand(StrSQL, oCmd.Connection)
        command.Parameters.AddWithValue("@value", If(t2, ""))
        Try
            oCmd.Connection.Open()
            command.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A5138")
        Finally
            ' Close runs even when Open failed, and closing a connection that never opened does
            ' nothing.
            oCmd.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Saves the PictureBox1 picture for lod_items after asking whether to replace an existing
    ''' picture or add a new one. Cancel on either prompt returns with the database unchanged.
    ''' </summary>
    Private Sub ButtonX2_Click(sender As Object, e As EventArgs) Handles ButtonX2.Click
        Dim pth5 As String
        ' An empty key means no group or item has been clicked since the last save. A save also
        ' needs a picture loaded.
        If lod_items = "" OrElse PictureBox1.Image Is Nothing Then
            MsgBox("عذرا لم تقم بتحديد اي شيئ", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
            Exit Sub
        End If
        Try
            strSQL1 = "select * from drarador_ph02 where taa01 = @taa01 "
            data_adapter1 = New SqlDataAdapter(strSQL1, CSUD)
            data_adapter1.SelectCommand.Parameters.AddWithValue("@taa01", lod_items)
            data_set1 = New DataSet
            data_adapter1.Fill(data_set1)
            ' kk1 is the last row index, so -1 means the key has no picture yet and 0 or more
            ' means at least one row exists.
            kk1 = data_set1.Tables(0).Rows.Count - 1
            If kk1 >= 0 Then
                If MessageBox.Show("هل تريد تعديل الصورة ", "تنبيه", MessageBoxButtons.OKCancel, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign) = DialogResult.OK Then
                    ' Replacing a picture deletes the old row first. Delet_record89 reports its
                    ' own errors and returns, so the rows are counted again and the save stops if
                    ' any remain. If the insert below then fails, the item is left with no picture.
                    Delet_record89("drarador_ph02", "taa01", lod_items)
                    data_set1 = New DataSet
                    data_adapter1.Fill(data_set1)
                    If data_set1.Tables(0).Rows.Count > 0 Then Exit Sub
                Else
                    Exit Sub
                End If
            Else
                If MessageBox.Show("هل تريد حفظ الصورة ", "تنبيه", MessageBoxButtons.OKCancel, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign) = DialogResult.OK Then
                Else
                    Exit Sub
                End If
            End If

            ' These empty strings, together with the unset pth5, fill Path_txt and taa02 to taa06,
            ' so each saved row carries only the picture and its key.
            Dim emp_no2 As String = ""
            Dim emp_name2 As String = ""
            Dim emp_Date2 As String = ""
            Dim emp_touur2 As String = ""
            Dim emp_oldh2 As String = ""
            Dim conSQL As SqlConnection = Nothing
            Dim strms As New MemoryStream
            ' A picture is always loaded here, since the check at the top returns without one. It
            ' is saved as PNG, whatever format the file on disk was.
            PictureBox1.Image.Save(strms, Imaging.ImageFormat.Png)
            Dim img_data As Byte() = strms.ToArray()
            conSQL = New SqlConnection(CSUD)
            Dim Sqlstr As String = "INSERT INTO drarador_ph02" & " (photo,Path_txt,taa01,taa02,taa03,taa04,taa05,taa06 )" & " VALUES ( @Image,@Path_txt,@taa01,@taa02,@taa03,@taa04,@taa05,@taa06)"
            Dim oCmd As New SqlCommand(Sqlstr, conSQL)
            ' The PNG bytes are bound as SqlDbType.Image with their exact length.
            Dim paramImage As New SqlParameter("@Image", SqlDbType.Image, img_data.Length)
            paramImage.Value = img_data
            oCmd.Parameters.Add(paramImage)
            oCmd.Parameters.AddWithValue("@Path_txt", If(pth5, ""))
            oCmd.Parameters.AddWithValue("@taa01", lod_items)
            oCmd.Parameters.AddWithValue("@taa02", emp_no2)
            oCmd.Parameters.AddWithValue("@taa03", emp_name2)
            oCmd.Parameters.AddWithValue("@taa04", emp_Date2)
            oCmd.Parameters.AddWithValue("@taa05", emp_touur2)
            oCmd.Parameters.AddWithValue("@taa06", emp_oldh2)
            conSQL.Open()
            ' The inner Try closes the connection whether or not the insert succeeds. A failure
            ' still reaches the outer handler, which reports it and skips the reset below, so the
            ' preview and the selection remain for another attempt.
            Try
                oCmd.ExecuteNonQuery()
            Finally
                conSQL.Close()
            End Try
            PictureBox3.Image = Nothing
            PictureBox3.ImageLocation = ""
            PictureBox1.Image = Nothing
            PictureBox1.ImageLocation = ""
            Label3.Text = ""
            ' Emptying the key makes the next save refuse until a group or item is clicked again.
            lod_items = ""
            PanelEx1.Controls.Clear()
            PanelEx2.Controls.Clear()
            ButtonX1.Enabled = False
            ButtonX2.Enabled = False
            ButtonX15.Enabled = False
            ' Rerunning the load shows the new picture on its group button. A new item picture
            ' appears only after that item's group is clicked again, because PanelEx2 was just
            ' emptied.
            Call Form245_Load(sender, e)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A5341")
        End Try
    End Sub

    ''' <summary>
    ''' Builds one button in PanelEx1 for each treetable1 row with mchek 3 and trem30 1, in
    ''' mfraction order, and routes each click to ClickButton. The save and delete paths also call
    ''' it, after clearing the panel first.
    ''' </summary>
    Private Sub Form245_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim style1 As FontStyle
        Dim mnamea1 As String
        Try
            strSQL5 = "select * from treetable1 where mchek = 3 and trem30 = 1 order by mfraction asc"
            data_adapter5 = New SqlDataAdapter(strSQL5, CSUD)
            data_set5 = New DataSet
            data_adapter5.Fill(data_set5)
            kk5 = data_set5.Tables(0).Rows.Count - 1
            If kk5 >= 0 Then
                xb = 0 : yb = 0
                pw = PanelEx1.Width
                ' bas149 is the pixel gap kept between buttons and at the panel edges, and bas147
                ' and bas148 give each button's width and height.
                th = CInt(bas149)
                Dim btn(kk5) As System.Windows.Forms.Button
                For x = 0 To kk5
                    btn(x) = New System.Windows.Forms.Button
                Next
                emp_X = pw
                For x = 0 To kk5
                    data_row5 = data_set5.Tables(0).Rows(x)
                    btn(x).Width = CInt(bas147)
                    btn(x).Height = CInt(bas148)
                    ' When bas157 is neither 1 nor 0, style1 keeps its default of 0, which is
                    ' FontStyle.Regular.
                    If bas157 = 1 Then
                        style1 = FontStyle.Bold
                    ElseIf bas157 = 0 Then
                        style1 = FontStyle.Italic
                    End If
                    btn(x).Font = New System.Drawing.Font(bas150, bas151, style1, System.Drawing.GraphicsUnit.Point)
                    ' Group buttons always show mname, whatever close_lan is. ClickButton finds
                    ' the group again by matching this text against mname or trem1.
                    btn(x).Text = data_row5.Item("mname")
                    If close_lan = "1" Or close_lan = "3" Then
                        mnamea1 = data_row5.Item("mname")
                    ElseIf close_lan = "2" Then
                        mnamea1 = data_row5.Item("trem1")
                    End If
                    Try
                        strSQL2 = "select * from drarador_ph02 where taa01 = @taa01 "
                        data_adapter2 = New SqlDataAdapter(strSQL2, CSUD)
                        data_adapter2.SelectCommand.Parameters.AddWithValue("@taa01", data_row5.Item("mnumber").ToString())
                        data_set2 = New DataSet
                        data_adapter2.Fill(data_set2)
                        Dim kt = data_set2.Tables(0).Rows.Count - 1
                        ' A picture is shown only when exactly one drarador_ph02 row exists for the
                        ' key. Zero rows, or duplicates, leave a text-only button.
                        If kt = 0 Then
                            Dim data_2() As Byte = data_set2.Tables(0).Rows(kt)("photo")
                            Dim stream4 As New MemoryStream(data_2)
                            btn(x).BackgroundImageLayout = ImageLayout.Center
                            btn(x).ImageAlign = ContentAlignment.BottomCenter
                            btn(x).Image = Image.FromStream(stream4)
                            btn(x).TextAlign = ContentAlignment.TopCenter
                        Else
                            btn(x).TextAlign = ContentAlignment.MiddleCenter
                        End If
                    Catch ex As Exception
                        ' The notice names the group, and the button is still placed, without a
                        ' picture.
                        MsgBox("هناك خطأ في صورة المجموعة رقم  " & data_row5.Item("mnumber") & " " & data_row5.Item("mname"), MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
                    End Try
                    ' Places buttons left to right and starts a new row when the unused width is
                    ' less than one button width. With pw 300, width 80, height 60 and gap 5:
                    ' button 0 goes to left 5, top 5, leaving 210; button 1 to 90, 5, leaving 125;
                    ' button 2 to 175, 5, leaving 40; button 3 wraps to 5, 70 and leaves 210
                    ' again.
                    If emp_X >= CDbl(bas147) Then
                        If x = 0 Then
                            row_b = 1 : yb = th : xb = th
                            emp_X = emp_X - (th + CDbl(bas147) + th)
                            xxb = th + CDbl(bas147) + th
                        Else
                            If row_b = 1 Then
                                yb = th
                            Else
                                yb = (CDbl(bas148) + th) * (row_b - 1) + th
                            End If
                            xb = xxb
                            xxb = xxb + (CDbl(bas147) + th)
                            emp_X = emp_X - (CDbl(bas147) + th)
                        End If
                    Else
                        row_b = row_b + 1 : emp_X = pw
                        emp_X = emp_X - (th + CDbl(bas147) + th)
                        yb = (CDbl(bas148) + th) * (row_b - 1) + th
                        xb = th
                        xxb = th + CDbl(bas147) + th
                    End If
                    btn(x).Top = yb
                    btn(x).Left = xb
                    ' trem60 holds the colour as a decimal integer string for Color.FromArgb, and
                    ' an empty value falls back to the field's default. A value CInt cannot parse
                    ' jumps to the outer handler, so later groups get no button.
                    color2 = data_row5.Item("trem60")
                    If color2 = "" Then
                        color2 = "16777215"
                    End If
                    btn(x).BackColor = Color.FromArgb(CInt(color2))
                    PanelEx1.Controls.Add(btn(x))
                    AddHandler btn(x).Click, AddressOf ClickButton
                Next
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A5340")
        End Try
    End Sub
    ''' <summary>
    ''' Selects a group: finds its tree row by the clicked button's text, stores its mnumber in
    ''' lod_items, previews its picture and fills PanelEx2 with the group's items. It also handles
    ''' MyBase.Click, so a click on the form lands here too. The cast to Button then fails and the
    ''' method returns, after PanelEx2 has already been emptied.
    ''' </summary>
    Sub ClickButton(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Click
        Dim style1 As FontStyle
        Dim btn0 As Button
        Dim scody11 As String
        Dim mnamea1 As String
        Try
            ' Runs backwards because disposing a control removes it from the collection and would
            ' shift the later indexes. Each button's image is taken before the button is disposed
            ' and disposed after it, which frees the pictures loaded for the previous group.
            For i As Integer = PanelEx2.Controls.Count - 1 To 0 Step -1
                Dim oldCtl As Control = PanelEx2.Controls(i)
                Dim oldBtn As Button = TryCast(oldCtl, Button)
                Dim oldImg As Image = If(oldBtn IsNot Nothing, oldBtn.Image, Nothing)
                oldCtl.Dispose()
                If oldImg IsNot Nothing Then oldImg.Dispose()
            Next
            pn1 = 1
            Try
                btn0 = CType(sender, Button)
                b_name2 = btn0.Text

            Catch ex As Exception
                Exit Sub
            End Try

            If b_name2 = "" Then
                Exit Sub
            End If
            ' Matching both mname and trem1 finds the row whichever language column the button
            ' shows.
            strSQL4 = "select * from treetable1 where mname = @name or trem1 = @name order by mfraction asc"
            data_adapter4 = New SqlDataAdapter(strSQL4, CSUD)
            data_adapter4.SelectCommand.Parameters.AddWithValue("@name", b_name2)
            data_set4 = New DataSet
            data_adapter4.Fill(data_set4)
            kk4 = data_set4.Tables(0).Rows.Count - 1
            If kk4 >= 0 Then
                ' When several tree rows share this text, the last one in mfraction order supplies
                ' lod_items and the preview.
                data_row4 = data_set4.Tables(0).Rows(kk4)
                Dim btn1 As Integer
                Try
                    Label3.Text = b_name2
                    lod_items = data_row4.Item("mnumber")
                    strSQL2 = "select * from drarador_ph02 where taa01 = @taa01 "
                    data_adapter2 = New SqlDataAdapter(strSQL2, CSUD)
                    data_adapter2.SelectCommand.Parameters.AddWithValue("@taa01", data_row4.Item("mnumber").ToString())
                    data_set2 = New DataSet
                    data_adapter2.Fill(data_set2)
                    btn1 = data_set2.Tables(0).Rows.Count - 1
                    ' A btn1 of 0 means exactly one picture row exists; no row or duplicate rows
                    ' clear both previews. stream4 is left open, and an image made by
                    ' Image.FromStream needs its stream for as long as the image is used.
                    If btn1 = 0 Then
                        Dim data_2() As Byte = data_set2.Tables(0).Rows(btn1)("photo")
                        Dim stream4 As New MemoryStream(data_2)
                        PictureBox3.Image = Image.FromStream(stream4)
                        PictureBox1.Image = Image.FromStream(stream4)
                    Else
                        PictureBox3.Image = Nothing
                        PictureBox3.ImageLocation = ""
                        PictureBox1.Image = Nothing
                        PictureBox1.ImageLocation = ""
                    End If
                Catch ex As Exception
                    ' After this notice the item buttons are still built.
                    MsgBox("هناك خطأ في الصورة", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
                End Try
                ' Runs once for each tree row that matched the name and adds that row's children
                ' to PanelEx2. Each pass starts the layout again at the panel's top-left corner.
                For x = 0 To kk4
                    data_row4 = data_set4.Tables(0).Rows(x)
                    scody11 = data_row4.Item("mcom")
                    If bas582 = "1" Then
                        ' SQL AND binds tighter than OR, so each OR branch is a full condition:
                        ' children of mcom with mchek 1, 4 or 5 and trem30 1. bas582 only changes
                        ' the sort, by name when it is 1 and by mfraction when it is empty.
                        strSQL6 = "select * from treetable1 where mprime = @mcom and mchek = 1 and trem30 = 1 or mprime = @mcom and mchek = 4 and trem30 = 1 or mprime = @mcom and mchek = 5 and trem30 = 1 order by mname asc"
                    ElseIf bas582 = "" Then
                        strSQL6 = "select * from treetable1 where mprime = @mcom and mchek = 1 and trem30 = 1 or mprime = @mcom and mchek = 4 and trem30 = 1 or mprime = @mcom and mchek = 5 and trem30 = 1 order by mfraction asc"
                    End If
                    data_adapter6 = New SqlDataAdapter(strSQL6, CSUD)
                    data_adapter6.SelectCommand.Parameters.AddWithValue("@mcom", scody11)
                    data_set6 = New DataSet
                    data_adapter6.Fill(data_set6)
                    kk6 = data_set6.Tables(0).Rows.Count - 1
                    If kk6 >= 0 Then
                        Dim xx = PanelEx2.Width
                        xb6 = 0 : yb6 = 0
                        pw6 = PanelEx2.Width
                        ' Same wrapping layout as the group panel, using bas152 and bas153 for the
                        ' size and bas154 for the gap.
                        th6 = CInt(bas154)
                        Dim btn(kk6) As System.Windows.Forms.Button
                        For x1 = 0 To kk6
                            btn(x1) = New System.Windows.Forms.Button
                        Next
                        emp_X6 = pw6
                        For x1 = 0 To kk6
                            data_row6 = data_set6.Tables(0).Rows(x1)
                            btn(x1).Width = CInt(bas152)
                            btn(x1).Height = CInt(bas153)
                            If bas158 = 1 Then
                                style1 = FontStyle.Bold
                            ElseIf bas158 = 0 Then
                                style1 = FontStyle.Italic
                            End If
                            btn(x1).Font = New System.Drawing.Font(bas155, bas156, style1, System.Drawing.GraphicsUnit.Point)
                            ' When close_lan is not 1, 2 or 3, the button gets no text, and
                            ' ClickButton1 returns at once if such a button is clicked.
                            If close_lan = "1" Or close_lan = "3" Then
                                btn(x1).Text = data_row6.Item("mname")
                                mnamea1 = data_row6.Item("mname")
                            ElseIf close_lan = "2" Then
                                btn(x1).Text = data_row6.Item("trem1")
                                mnamea1 = data_row6.Item("trem1")
                            End If
                            btn(x1).TextAlign = ContentAlignment.TopCenter
                            ' Unlike the group panel, a picture that fails to load here is skipped
                            ' without any message.
                            Try
                                strSQL2 = "select * from drarador_ph02 where taa01 = @taa01 "
                                data_adapter2 = New SqlDataAdapter(strSQL2, CSUD)
                                data_adapter2.SelectCommand.Parameters.AddWithValue("@taa01", data_row6.Item("mnumber").ToString())
                                data_set2 = New DataSet
                                data_adapter2.Fill(data_set2)
                                Dim kt = data_set2.Tables(0).Rows.Count - 1
                                If kt = 0 Then
                                    Dim data_2() As Byte = data_set2.Tables(0).Rows(kt)("photo")
                                    Dim stream4 As New MemoryStream(data_2)
                                    btn(x1).BackgroundImageLayout = ImageLayout.Center
                                    btn(x1).ImageAlign = ContentAlignment.BottomCenter
                                    btn(x1).Image = Image.FromStream(stream4)
                                    btn(x1).TextAlign = ContentAlignment.TopCenter
                                Else
                                    btn(x1).TextAlign = ContentAlignment.MiddleCenter
                                End If
                            Catch ex As Exception
                            End Try
                            ' Wrapping follows the same rule and arithmetic as the worked example
                            ' in Form245_Load.
                            If emp_X6 >= CDbl(bas152) Then
                                If x1 = 0 Then
                                    row_b6 = 1 : yb6 = th6 : xb6 = th6
                                    emp_X6 = emp_X6 - (th6 + CDbl(bas152) + th6)
                                    xxb6 = th6 + CDbl(bas152) + th6
                                Else
                                    If row_b6 = 1 Then
                                        yb6 = th6
                                    Else
                                        yb6 = (CDbl(bas153) + th6) * (row_b6 - 1) + th6
                                    End If
                                    xb6 = xxb6
                                    xxb6 = xxb6 + (CDbl(bas152) + th6)
                                    emp_X6 = emp_X6 - (CDbl(bas152) + th6)
                                End If
                            Else
                                row_b6 = row_b6 + 1 : emp_X6 = pw6
                                emp_X6 = emp_X6 - (th6 + CDbl(bas152) + th6)
                                yb6 = (CDbl(bas153) + th6) * (row_b6 - 1) + th6
                                xb6 = th6
                                xxb6 = th6 + CDbl(bas152) + th6
                            End If
                            btn(x1).Top = yb6
                            btn(x1).Left = xb6
                            color1 = data_row6.Item("trem60")
                            If color1 = "" Then
                                color1 = "16777215"
                            End If
                            btn(x1).BackColor = Color.FromArgb(CInt(color1))
                            PanelEx2.Controls.Add(btn(x1))
                            AddHandler btn(x1).Click, AddressOf ClickButton1
                        Next
                    End If
                Next
                ' The action buttons are enabled only when the name matched a tree row. The group
                ' itself is then the selection, so a group picture can be saved before any item is
                ' clicked.
                ButtonX1.Enabled = True
                ButtonX2.Enabled = True
                ButtonX15.Enabled = True
            Else
                ButtonX1.Enabled = False
                ButtonX2.Enabled = False
                ButtonX15.Enabled = False
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A3060")
        End Try
    End Sub
    ''' <summary>
    ''' Selects an item the same way ClickButton selects a group, by looking up its text, but leaves
    ''' PanelEx2 untouched. A click on the form itself also arrives here through MyBase.Click, where
    ''' the cast fails and the method returns.
    ''' </summary>
    Sub ClickButton1(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Click
        Dim btn1 As Integer
        Try
            pn1 = 2
            Try
                Dim btn As Button = CType(sender, Button)
                b_name2 = btn.Text
            Catch ex As Exception
                Exit Sub
            End Try
            If b_name2 = "" Then
                Exit Sub
            End If
            strSQL4 = "select * from treetable1 where mname = @name or trem1 = @name order by mfraction asc"
            data_adapter4 = New SqlDataAdapter(strSQL4, CSUD)
            data_adapter4.SelectCommand.Parameters.AddWithValue("@name", b_name2)
            data_set4 = New DataSet
            data_adapter4.Fill(data_set4)
            kk4 = data_set4.Tables(0).Rows.Count - 1
            ' When the text matches no tree row, the action buttons are disabled but lod_items
            ' keeps the earlier selection.
            If kk4 >= 0 Then
                data_row4 = data_set4.Tables(0).Rows(kk4)
                Label3.Text = b_name2
                lod_items = data_row4.Item("mnumber")
                strSQL2 = "select * from drarador_ph02 where taa01 = @taa01 "
                data_adapter2 = New SqlDataAdapter(strSQL2, CSUD)
                data_adapter2.SelectCommand.Parameters.AddWithValue("@taa01", data_row4.Item("mnumber").ToString())
                data_set2 = New DataSet
                data_adapter2.Fill(data_set2)
                btn1 = data_set2.Tables(0).Rows.Count - 1
                ' Same single-row rule as the group lookup: exactly one picture row is previewed,
                ' and otherwise both previews are cleared.
                If btn1 = 0 Then
                    Dim data_2() As Byte = data_set2.Tables(0).Rows(btn1)("photo")
                    Dim stream4 As New MemoryStream(data_2)
                    PictureBox3.Image = Image.FromStream(stream4)
                    PictureBox1.Image = Image.FromStream(stream4)
                Else
                    PictureBox3.Image = Nothing
                    PictureBox3.ImageLocation = ""
                    PictureBox1.Image = Nothing
                    PictureBox1.ImageLocation = ""
                End If
                ButtonX1.Enabled = True
                ButtonX2.Enabled = True
                ButtonX15.Enabled = True
            Else
                ButtonX1.Enabled = False
                ButtonX2.Enabled = False
                ButtonX15.Enabled = False
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A5346")
        End Try
    End Sub

End Class
