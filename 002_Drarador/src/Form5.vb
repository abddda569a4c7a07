' Drives a rental-contract screen over the drarador012 table, with two modes: a new-contract mode
' that proposes the next number, and a browse mode that loads one contract by number. Save, delete
' and print actions sit on top of these modes. The N_R flag picks the mode. bba carries the loaded
' contract's number to Update, Delete and Print. A new contract is stored as 140 positional values
' in one insert. An update deletes and re-inserts those values inside one transaction, shared
' through the sqlTrans field. One header picture in drarador_ph is shown on reset, written after
' each save, and copied into hamzaphp before the contract is copied into caltevik for printing.
Imports System.IO
Imports System.Data.SqlClient
''' <summary>
''' Form for entering, browsing, saving, deleting and printing rental contracts stored in drarador012.
''' The taa01 column is the contract number.
''' </summary>
Public Class Form5
    ''' <summary>
    ''' Colour table handed to both tool strip renderers in Form5_Load.
    ''' </summary>
    Dim mnuColoring As New MenuColoring
    ''' <summary>
    ''' Scratch adapters, data sets, rows and counters shared by many methods. Each query builds a
    ''' new DataSet before Fill, so a method must read its rows before another method reuses the
    ''' same slot. For example, LOD_CO1 to LOD_CO8 and saave all use the "2" slot.
    ''' </summary>
    Dim data_adapter69, data_adapter1, data_adapter2, data_adapter3, data_adapter4, data_adapter5 As SqlDataAdapter
    Dim data_set69, data_set1, data_set2, data_set3, data_set4, data_set5 As New DataSet
    Dim data_row69, data_row1, data_row2, data_row3, data_row4, data_row5 As DataRow
    Dim kk69, kk1, kk2, kk3, kk4, kk5 As Integer
    Dim strSQL69, strSQL1, strSQL2, strSQL3, strSQL4, strSQL5 As String
    ''' <summary>
    ''' bba is the number of the contract loaded in browse mode, or 0 when none is loaded; with 0,
    ''' Update exits and Delete and Print look up number 0. nnb is the next contract number, taken
    ''' from the highest taa01. rnub is the highest number reachable with Next and Last.
    ''' </summary>
    Dim bba, nnb, cr12, rnub, sere As Integer
    Dim boi, dtt1, snnb As String
    Dim cr11 As Integer = -1
    Dim r1_n1, r1_n2 As String
    Dim nnb1, numz As Integer
    Dim snnb1, name2, bb1, tzker2, namz, emz, dnz, sdz As String
    ''' <summary>
    ''' vda is the reminder offset in days (0 or negative). It comes from ComboBox10, goes into
    ''' taa42 and sets DateTimePicker5. chh2 is CheckBox2 as 1 or 0 and is stored in taa36.
    ''' </summary>
    Dim k_num, vda, chh2 As Integer
    Dim doo As Integer = 0
    Dim totv, totv1, totvw As Decimal
    Dim doo1 As Integer = 1
    Dim datese1, datese2, datese3, datese4 As String
    ''' <summary>
    ''' N_R is "N" for a new contract and "o" once lode_b has run, and it routes Save to saave or
    ''' updatee. mat_name is the drarador_ph key. pi8 is the path of the chosen picture file, which
    ''' pr_photo1 reads as bytes.
    ''' </summary>
    Dim N_R, mat_name, pi8 As String
    ''' <summary>
    ''' While set, delet_record4 and insert_record_drarador012 run on this transaction's connection.
    ''' </summary>
    Dim sqlTrans As SqlTransaction
    ''' <summary>
    ''' insert_record_drarador012 sets this to False before each insert and to True if the insert
    ''' threw. The insert shows its own error instead of rethrowing, so saave and updatee must check
    ''' this flag.
    ''' </summary>
    Dim rec_insert_failed As Boolean
    Private Sub Form5_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' ToolStripButton1_Click doubles as the reset routine, so calling it here opens the form
        ' ready for a new contract.
        ToolStrip1.Renderer = New ToolStripProfessionalRenderer(mnuColoring)
        ToolStrip2.Renderer = New ToolStripProfessionalRenderer(mnuColoring)
        ToolStripButton1_Click(sender, e)
    End Sub
    ''' <summary>
    ''' Puts the form in new-contract mode. It proposes the next number, shows the stored header
    ''' picture, resets every input to its default and reloads the suggestion lists.
    ''' ToolStripButton2_Click calls it again after saave to clear the form.
    ''' </summary>
    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        Try
            doo1 = 1
            ToolStripLabel4.Text = user_name

            strSQL1 = "select * from drarador012 order by taa01 "
            data_adapter1 = New SqlDataAdapter(strSQL1, CSUD)
            data_set1 = New DataSet
            data_adapter1.Fill(data_set1)
            ' The proposed number is the taa01 of the last row in taa01 order plus one: a last
            ' contract 41 gives 42, and an empty table gives 1. It is only shown here; saave works
            ' the number out again when it inserts.
            kk1 = data_set1.Tables(0).Rows.Count - 1
            If kk1 >= 0 Then
                data_row1 = data_set1.Tables(0).Rows(kk1)
                nnb = data_row1("taa01")
                nnb = nnb + 1
            Else
                nnb = 1
            End If
            mat_name = "عقد عزاز"
            strSQL4 = "select * from drarador_ph where txt = @txt "
            data_adapter4 = New SqlDataAdapter(strSQL4, CSUD)
            data_adapter4.SelectCommand.Parameters.AddWithValue("@txt", mat_name)
            data_set4 = New DataSet
            data_adapter4.Fill(data_set4)
            ' k88 is the row count minus one, so the picture is shown only when exactly one
            ' drarador_ph row has this key. With no row or several rows, PictureBox8 keeps its
            ' current image.
            Dim k88 As Integer = data_set4.Tables(0).Rows.Count - 1
            If k88 = 0 Then
                Dim b1() As Byte
                b1 = data_set4.Tables(0).Rows(k88).Item("photo")
                ' The memory stream stays open because GDI+ needs the source stream for as long as
                ' a bitmap made from it is in use.
                Dim ms1 As New System.IO.MemoryStream(b1)
                PictureBox8.Image = System.Drawing.Bitmap.FromStream(ms1)
            End If

            ToolStripTextBox1.Text = nnb
            Label4.Text = nnb
            boi = "n"
            ' A new contract has no number loaded yet, so Delete and Print act on no contract.
            bba = 0
            ToolStripLabel5.Visible = False
            DateTimePicker1.Value = Now
            DateTimePicker2.Value = Now
            DateTimePicker3.Value = Now
            DateTimePicker4.Value = Now
            DateTimePicker5.Value = Now
            ComboBox10.Text = "بلا تذكير"
            CheckBox2.Checked = False
            TextBox1.Text = ""
            TextBox2.Text = "معروف لدينا"
            TextBox3.Text = ""
            TextBox4.Text = ""
            TextBox5.Text = ""
            TextBox6.Text = ""
            TextBox7.Text = ""
            TextBox8.Text = ""
            TextBox9.Text = ""
            TextBox10.Text = ""
            Label17.Text = ""
            ' Each LOD_CO call refills one combo box with the distinct values of one column, so
            ' text entered in earlier contracts is offered again.
            LOD_CO1()
            LOD_CO2()
            LOD_CO3()
            LOD_CO4()
            LOD_CO5()
            LOD_CO7()
            LOD_CO8()
            ' Resets the labels that the Save checks turn red when a required field is empty.
            Label8.BackColor = Color.LightSteelBlue
            Label7.BackColor = Color.LightSteelBlue
            ComboBox1.Select()
            ComboBox1.Focus()
            ' "N" routes the next Save to saave rather than updatee.
            N_R = "N"
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2726")
        End Try
    End Sub
    ''' <summary>
    ''' Lets the user pick a header picture. Only the path is kept in pi8; pr_photo1 reads the bytes
    ''' from that file when the contract is saved, so the file must still be there then.
    ''' </summary>
    Private Sub PictureBox8_DoubleClick(sender As Object, e As EventArgs) Handles PictureBox8.DoubleClick
        Me.OpenFileDialog3.InitialDirectory = "c:"
        Me.OpenFileDialog3.FileName = ""
        Me.OpenFileDialog3.Filter = "Image Files (JPEG,GIF,BMP,PNG)|*.jpg;*.jpeg;*.gif;*.bmp;*.png"
        Me.OpenFileDialog3.FilterIndex = 2
        If Me.OpenFileDialog3.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
            pi8 = Me.OpenFileDialog3.FileName
            Me.PictureBox8.Image = System.Drawing.Image.FromFile(Me.OpenFileDialog3.FileName)
            ' The label is enabled whenever a file was picked, because the chosen name is then
            ' non-empty.
            If pi8 <> "" Then
                Label18.Enabled = True
            Else
                Label18.Enabled = False
            End If

        End If
    End Sub
    ''' <summary>
    ''' Writes the amount in TextBox5 out in words into Label17, which saave stores as taa13.
    ''' Get_String_A turns the value into words and bas42 supplies the text placed after them. Val
    ''' turns non-numeric text into 0 instead of failing.
    ''' </summary>
    Private Sub TextBox5_TextChanged(sender As Object, e As EventArgs) Handles TextBox5.TextChanged
        Try
            Dim i8, h4 As String
            i8 = Get_String_A(Val(TextBox5.Text.Trim()))
            ' For the words for one and two, the number word is left out and only فقط followed by
            ' bas42 is shown. For every other value, the label reads the number words, a space,
            ' bas42, a space and then فقط.
            If i8 = "واحد" Then
                Label17.Text = "فقط" & bas42
            ElseIf i8 = "إثنـين" Then
                Label17.Text = "فقط" & bas42
            ElseIf i8 = "ثلاثة" Or i8 = "أربعة" Or i8 = "خمسة" Or i8 = "ستة" Or i8 = "سبعة" Or i8 = "ثمانية" Or i8 = "تسعة" Or i8 = "عشره" Then
                h4 = bas42
                Label17.Text = i8 & " " & h4 & " فقط"
            Else
                h4 = bas42
                Label17.Text = i8 & " " & h4 & " فقط"
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2879")
        End Try
    End Sub
    ''' <summary>
    ''' Fills ComboBox1 with the distinct taa02 values. Sorting by the column puts equal values next
    ''' to each other, so comparing each row with the one before is enough to drop repeats: sorted
    ''' values A, A, B, B, C add A, B and C.
    ''' </summary>
    Sub LOD_CO1()
        Try
            ComboBox1.Items.Clear()

            strSQL2 = "select * from drarador012 order by taa02"
            data_adapter2 = New SqlDataAdapter(strSQL2, CSUD)
            data_set2 = New DataSet
            data_adapter2.Fill(data_set2)
            kk2 = data_set2.Tables(0).Rows.Count - 1
            For imm7 As Integer = 0 To kk2
                data_row2 = data_set2.Tables(0).Rows(imm7)
                If imm7 = 0 Then
                    r1_n1 = data_row2("taa02")
                    ComboBox1.Items.Add(r1_n1)
                    r1_n2 = r1_n1
                Else
                    r1_n1 = data_row2("taa02")
                    If r1_n1 <> r1_n2 Then
                        ComboBox1.Items.Add(r1_n1)
                        r1_n2 = r1_n1
                    End If
                End If

            Next imm7

            ' Clearing the text after filling leaves the box empty while keeping its list.
            ComboBox1.Text = ""
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2871")
        End Try


    End Sub
    ''' <summary>
    ''' Same distinct-value fill as LOD_CO1, reading taa03 into ComboBox2.
    ''' </summary>
    Sub LOD_CO2()
        Try
            ComboBox2.Items.Clear()

            strSQL2 = "select * from drarador012 order by taa03"
            data_adapter2 = New SqlDataAdapter(strSQL2, CSUD)
            data_set2 = New DataSet
            data_adapter2.Fill(data_set2)
            kk2 = data_set2.Tables(0).Rows.Count - 1
            For imm8 As Integer = 0 To kk2
                data_row2 = data_set2.Tables(0).Rows(imm8)
                If imm8 = 0 Then
                    r1_n1 = data_row2("taa03")
                    ComboBox2.Items.Add(r1_n1)
                    r1_n2 = r1_n1
                Else
                    r1_n1 = data_row2("taa03")
                    If r1_n1 <> r1_n2 Then
                        ComboBox2.Items.Add(r1_n1)
                        r1_n2 = r1_n1
                    End If
                End If

            Next imm8

            ComboBox2.Text = ""
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2872")
        End Try


    End Sub
    ''' <summary>
    ''' Same distinct-value fill as LOD_CO1, reading taa07 into ComboBox3.
    ''' </summary>
    Sub LOD_CO3()
        Try
            ComboBox3.Items.Clear()

            strSQL2 = "select * from drarador012 order by taa07"
            data_adapter2 = New SqlDataAdapter(strSQL2, CSUD)
            data_set2 = New DataSet
            data_adapter2.Fill(data_set2)
            kk2 = data_set2.Tables(0).Rows.Count - 1
            For imm9 As Integer = 0 To kk2
                data_row2 = data_set2.Tables(0).Rows(imm9)
                If imm9 = 0 Then
                    r1_n1 = data_row2("taa07")
                    ComboBox3.Items.Add(r1_n1)
                    r1_n2 = r1_n1
                Else
                    r1_n1 = data_row2("taa07")
                    If r1_n1 <> r1_n2 Then
                        ComboBox3.Items.Add(r1_n1)
                        r1_n2 = r1_n1
                    End If
                End If

            Next imm9

            ComboBox3.Text = ""
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2873")
        End Try


    End Sub
    ''' <summary>
    ''' Same distinct-value fill as LOD_CO1, reading taa57 into ComboBox4.
    ''' </summary>
    Sub LOD_CO4()
        Try
            ComboBox4.Items.Clear()

            strSQL2 = "select * from drarador012 order by taa57"
            data_adapter2 = New SqlDataAdapter(strSQL2, CSUD)
            data_set2 = New DataSet
            data_adapter2.Fill(data_set2)
            kk2 = data_set2.Tables(0).Rows.Count - 1
            For imm10 As Integer = 0 To kk2
                data_row2 = data_set2.Tables(0).Rows(imm10)
                If imm10 = 0 Then
                    r1_n1 = data_row2("taa57")
                    ComboBox4.Items.Add(r1_n1)
                    r1_n2 = r1_n1
                Else
                    r1_n1 = data_row2("taa57")
                    If r1_n1 <> r1_n2 Then
                        ComboBox4.Items.Add(r1_n1)
                        r1_n2 = r1_n1
                    End If
                End If

            Next imm10

            ComboBox4.Text = ""
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2874")
        End Try


    End Sub
    ''' <summary>
    ''' Same distinct-value fill as LOD_CO1, reading taa58 into ComboBox5.
    ''' </summary>
    Sub LOD_CO5()
        Try
            ComboBox5.Items.Clear()

            strSQL2 = "select * from drarador012 order by taa58"
            data_adapter2 = New SqlDataAdapter(strSQL2, CSUD)
            data_set2 = New DataSet
            data_adapter2.Fill(data_set2)
            kk2 = data_set2.Tables(0).Rows.Count - 1
            For imm11 As Integer = 0 To kk2
                data_row2 = data_set2.Tables(0).Rows(imm11)
                If imm11 = 0 Then
                    r1_n1 = data_row2("taa58")
                    ComboBox5.Items.Add(r1_n1)
                    r1_n2 = r1_n1
                Else
                    r1_n1 = data_row2("taa58")
                    If r1_n1 <> r1_n2 Then
                        ComboBox5.Items.Add(r1_n1)
                        r1_n2 = r1_n1
                    End If
                End If

            Next imm11

            ComboBox5.Text = ""
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2875")
        End Try


    End Sub

    ''' <summary>
    ''' Same distinct-value fill as LOD_CO1, reading taa11 into ComboBox7.
    ''' </summary>
    Sub LOD_CO7()
        Try
            ComboBox7.Items.Clear()

            strSQL2 = "select * from drarador012 order by taa11"
            data_adapter2 = New SqlDataAdapter(strSQL2, CSUD)
            data_set2 = New DataSet
            data_adapter2.Fill(data_set2)
            kk2 = data_set2.Tables(0).Rows.Count - 1
            For imm12 As Integer = 0 To kk2
                data_row2 = data_set2.Tables(0).Rows(imm12)
                If imm12 = 0 Then
                    r1_n1 = data_row2("taa11")
                    ComboBox7.Items.Add(r1_n1)
                    r1_n2 = r1_n1
                Else
                    r1_n1 = data_row2("taa11")
                    If r1_n1 <> r1_n2 Then
                        ComboBox7.Items.Add(r1_n1)
                        r1_n2 = r1_n1
                    End If
                End If

            Next imm12

            ComboBox7.Text = ""
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2877")
        End Try


    End Sub
    ''' <summary>
    ''' Same distinct-value fill as LOD_CO1, reading taa59 into ComboBox8.
    ''' </summary>
    Sub LOD_CO8()
        Try
            ComboBox8.Items.Clear()

            strSQL2 = "select * from drarador012 order by taa59"
            data_adapter2 = New SqlDataAdapter(strSQL2, CSUD)
            data_set2 = New DataSet
            data_adapter2.Fill(data_set2)
            kk2 = data_set2.Tables(0).Rows.Count - 1
            For imm13 As Integer = 0 To kk2
                data_row2 = data_set2.Tables(0).Rows(imm13)
                If imm13 = 0 Then
                    r1_n1 = data_row2("taa59")
                    ComboBox8.Items.Add(r1_n1)
                    r1_n2 = r1_n1
                Else
                    r1_n1 = data_row2("taa59")
                    If r1_n1 <> r1_n2 Then
                        ComboBox8.Items.Add(r1_n1)
                        r1_n2 = r1_n1
                    End If
                End If

            Next imm13

            ComboBox8.Text = ""
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2878")
        End Try


    End Sub

    ''' <summary>
    ''' Save button: confirms, applies the demo check and checks the required fields and date order.
    ''' Then, depending on N_R, it inserts a new contract or updates the loaded one. The date
    ''' strings and chh2 set here are the values saave and updatee write.
    ''' </summary>
    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        Try

            If MessageBox.Show("هل تريد حفظ العقد بالتأكيد", "تنبيه", MessageBoxButtons.OKCancel, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign) <> Windows.Forms.DialogResult.OK Then Exit Sub
            ' When demo1 is 1, c_dem1 is called with the table name. If tajw is then "d",
            ' GroupBox23 is brought forward and Save and Delete are disabled before anything is
            ' written.
            If demo1 = 1 Then
                c_dem1("drarador012")
                If tajw = "d" Then
                    GroupBox23.Visible = True
                    Me.GroupBox23.BringToFront()
                    ToolStripButton2.Enabled = False
                    ToolStripButton3.Enabled = False
                    Exit Sub
                End If
            End If
            ' ComboBox1 (taa02) and ComboBox2 (taa03) are required. An empty one turns its label
            ' red and gets the focus, and nothing is saved.
            If ComboBox1.Text.Trim = "" Then
                Label7.BackColor = Color.Red
                ComboBox1.Select()
                ComboBox1.Focus()
                Exit Sub
            End If
            If ComboBox2.Text.Trim = "" Then
                Label8.BackColor = Color.Red
                ComboBox2.Select()
                ComboBox2.Focus()
                Exit Sub
            End If
            If CheckBox2.Checked = True Then
                chh2 = 1
            Else
                chh2 = 0
            End If
            ' Dates are kept as fixed-width, year-first text. Comparing these strings therefore
            ' orders them the same way as the dates, and the start-after-end check below works on
            ' text. For example, day 09 sorts before day 10 because "0" is less than "1" at the
            ' first differing character.
            datese1 = Format(Me.DateTimePicker1.Value, "yyyy/MM/dd")
            datese2 = Format(Me.DateTimePicker2.Value, "yyyy/MM/dd")
            datese3 = Format(Me.DateTimePicker3.Value, "yyyy/MM/dd")
            datese4 = Format(Me.DateTimePicker4.Value, "yyyy/MM/dd")
            If datese1 > datese4 Then
                MsgBox("تاريخ بداية العقد أكبر من تاريخ نهاية العقد", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight + MsgBoxStyle.OkOnly, "تنبيه")
                DateTimePicker1.Select()
                DateTimePicker1.Focus()
                Exit Sub
            End If
            ' A new contract is inserted and the form is then reset for the next one. A loaded
            ' contract is updated under its own number. When lode_b found no contract (bba 0),
            ' nothing happens.
            If N_R = "N" Then
                saave()
                Call ToolStripButton1_Click(sender, e)
            ElseIf N_R = "o" Then
                If bba = 0 Then Exit Sub
                updatee(bba)
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2880")
        End Try
    End Sub

    ''' <summary>
    ''' Inserts the form's values as a new contract. The number is worked out from the table at this
    ''' moment, not taken from Label4, so contracts saved after the form was opened are counted.
    ''' </summary>
    Sub saave()
        Try
            strSQL2 = "select * from drarador012 order by taa01"
            data_adapter2 = New SqlDataAdapter(strSQL2, CSUD)
            data_set2 = New DataSet
            data_adapter2.Fill(data_set2)
            kk2 = data_set2.Tables(0).Rows.Count - 1
            If kk2 >= 0 Then
                data_row2 = data_set2.Tables(0).Rows(kk2)
                nnb = Val(data_row2("taa01"))
                nnb = nnb + 1
            Else
                nnb = 1
            End If
            ' The arguments are positional: argument N fills column taaN. For example, the 17th
            ' argument (TextBox5) is taa17, the 27th (ToolStripLabel4) is taa27 and the 36th
            ' (chh2) is taa36. Inserting or removing one shifts every later column. The rent (TextBox5)
            ' goes also into taa43 as the contract's first payment, from which Form161 reads the dues.
            insert_record_drarador012("drarador012", nnb, ComboBox1.Text.Trim(), ComboBox2.Text.Trim(), "", "", TextBox4.Text.Trim(), ComboBox3.Text, "", TextBox3.Text.Trim(), TextBox1.Text.Trim(), ComboBox7.Text, ComboBox6.Text.Trim(), Label17.Text, datese1, datese4, ComboBox6.Text, TextBox5.Text.Trim(), "", "", "", "", "", "", "", "", "", ToolStripLabel4.Text, "رأس", datese3, "", "", "", Format(Me.DateTimePicker5.Value, "yyyy/MM/dd"), datese2, "", chh2, ComboBox10.Text, "", "", "", TextBox10.Text.Trim(), vda, TextBox5.Text.Trim(), "", "", "", "", "", "", "", "", "", "", "", "", "", ComboBox4.Text, ComboBox5.Text, ComboBox8.Text, TextBox2.Text.Trim(), TextBox7.Text.Trim(), TextBox6.Text.Trim(), TextBox9.Text.Trim(), TextBox8.Text.Trim(), "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "0", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "")
            ' A failed insert has already shown its own message, so neither the picture step nor
            ' the success message follows.
            If rec_insert_failed Then Exit Sub
            If nnb >= 1 Then
                ' pr_photo1 writes the chosen picture, if any, only after the contract row is in
                ' place.
                pr_photo1()
            End If
            MsgBox("تم اضافة العقد بنجاح", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight + MsgBoxStyle.OkOnly, "تنبيه")
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2881")
        End Try
    End Sub
    ''' <summary>
    ''' mat_name is only ever assigned the same fixed key, so every contract reads and writes the
    ''' same drarador_ph row. It is one shared header picture, not one per contract.
    ''' </summary>
    Sub pr_photo1()
        Try

            query3 = "select * from drarador_ph where txt = @txt"
            data_adapter3 = New SqlDataAdapter(query3, CSUD)
            data_adapter3.SelectCommand.Parameters.AddWithValue("@txt", If(mat_name, ""))
            data_set3 = New DataSet
            data_adapter3.Fill(data_set3)
            kk3 = data_set3.Tables(0).Rows.Count - 1
            ' One row under the key means the shared picture already exists and is overwritten.
            ' Otherwise a new row is inserted.
            If kk3 = 0 Then
                ' In VB, comparing a string with Nothing compares it with the empty string, so
                ' both an unset and an empty pi8 skip the database write.
                If pi8 <> Nothing Then
                    Dim cnn As New SqlConnection(CSUD)
                    Dim cmd As New SqlCommand("Update drarador_ph set [photo] = @photo Where [txt]=@txt", cnn)
                    Dim bb As String = pi8

                    If bb <> "" Then
                        Dim fs As New FileStream(bb, FileMode.Open, FileAccess.Read)
                        ' VB array bounds are inclusive, so declaring the upper bound as Length -
                        ' 1 gives an array exactly the size of the file.
                        Dim pic(fs.Length - 1) As Byte
                        fs.Read(pic, 0, pic.Length)
                        fs.Close()

                        Dim parPic As SqlParameter
                        parPic = New SqlParameter("@photo", SqlDbType.VarBinary, pic.Length, ParameterDirection.Input, False, 0, 0, Nothing, DataRowVersion.Current, pic)
                        cmd.Parameters.Add(parPic)
                    Else
                        cmd = New SqlCommand("Update drarador_ph set [photo] = @photo Where [txt]=@txt", cnn)
                    End If
                    cmd.Parameters.AddWithValue("@txt", If(mat_name, ""))

                    cnn.Open()
                    cmd.ExecuteNonQuery()
                    cnn.Close()
                End If

            Else
                If pi8 <> Nothing Then
                    Dim cnn As New SqlConnection(CSUD)
                    Dim cmd As New SqlCommand("INSERT INTO drarador_ph (photo,txt) VALUES (@photo,@txt)", cnn)
                    Dim bb As String = pi8

                    If bb <> "" Then
                        Dim fs As New FileStream(bb, FileMode.Open, FileAccess.Read)
                        Dim pic(fs.Length - 1) As Byte
                        fs.Read(pic, 0, pic.Length)
                        fs.Close()

                        Dim parPic As SqlParameter
                        parPic = New SqlParameter("@photo", SqlDbType.VarBinary, pic.Length, ParameterDirection.Input, False, 0, 0, Nothing, DataRowVersion.Current, pic)
                        cmd.Parameters.Add(parPic)
                    Else
                        cmd = New SqlCommand("INSERT INTO drarador_ph (photo,txt) VALUES (@photo,@txt)", cnn)
                    End If
                    cmd.Parameters.AddWithValue("@txt", If(mat_name, ""))

                    cnn.Open()
                    cmd.ExecuteNonQuery()
                    cnn.Close()
                End If
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - R1241")
        End Try
    End Sub

    ''' <summary>
    ''' Inserts one drarador012 row from 140 positional values.
    ''' </summary>
    Public Sub insert_record_drarador012(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String, ByVal t5 As String, ByVal t6 As String, ByVal t7 As String, ByVal t8 As String, ByVal t9 As String, ByVal t10 As String, ByVal t11 As String, ByVal t12 As String, ByVal t13 As String, ByVal t14 As String, ByVal t15 As String, ByVal t16 As String, ByVal t17 As String, ByVal t18 As String, ByVal t19 As String, ByVal t20 As String, ByVal t21 As String, ByVal t22 As String, ByVal t23 As String, ByVal t24 As String, ByVal t25 As String, ByVal t26 As String, ByVal t27 As String, ByVal t28 As String, ByVal t29 As String, ByVal t30 As String, ByVal t31 As String, ByVal t32 As String, ByVal t33 As String, ByVal t34 As String, ByVal t35 As String, ByVal t36 As String, ByVal t37 As String, ByVal t38 As String, ByVal t39 As String, ByVal t40 As String, ByVal t41 As String, ByVal t42 As String, ByVal t43 As String, ByVal t44 As String, ByVal t45 As String, ByVal t46 As String, ByVal t47 As String, ByVal t48 As String, ByVal t49 As String, ByVal t50 As String, ByVal t51 As String, ByVal t52 As String, ByVal t53 As String, ByVal t54 As String, ByVal t55 As String, ByVal t56 As String, ByVal t57 As String, ByVal t58 As String, ByVal t59 As String, ByVal t60 As String, ByVal t61 As String, ByVal t62 As String, ByVal t63 As String, ByVal t64 As String, ByVal t65 As String, ByVal t66 As String, ByVal t67 As String, ByVal t68 As String, ByVal t69 As String, ByVal t70 As String, ByVal t71 As String, ByVal t72 As String, ByVal t73 As String, ByVal t74 As String, ByVal t75 As String, ByVal t76 As String, ByVal t77 As String, ByVal t78 As String, ByVal t79 As String, ByVal t80 As String, ByVal t81 As String, ByVal t82 As String, ByVal t83 As String, ByVal t84 As String, ByVal t85 As String, ByVal t86 As String, ByVal t87 As String, ByVal t88 As String, ByVal t89 As String, ByVal t90 As String, ByVal t91 As String, ByVal t92 As String, ByVal t93 As String, ByVal t94 As String, ByVal t95 As String, ByVal t96 As String, ByVal t97 As String, ByVal t98 As String, ByVal t99 As String, ByVal t100 As String, ByVal t101 As String, ByVal t102 As String, ByVal t103 As String, ByVal t104 As String, ByVal t105 As String, ByVal t106 As String, ByVal t107 As String, ByVal t108 As String, ByVal t109 As String, ByVal t110 As String, ByVal t111 As String, ByVal t112 As String, ByVal t113 As String, ByVal t114 As String, ByVal t115 As String, ByVal t116 As String, ByVal t117 As String, ByVal t118 As String, ByVal t119 As String, ByVal t120 As String, ByVal t121 As String, ByVal t122 As String, ByVal t123 As String, ByVal t124 As String, ByVal t125 As String, ByVal t126 As String, ByVal t127 As String, ByVal t128 As String, ByVal t129 As String, ByVal t130 As String, ByVal t131 As String, ByVal t132 As String, ByVal t133 As String, ByVal t134 As String, ByVal t135 As String, ByVal t136 As String, ByVal t137 As String, ByVal t138 As String, ByVal t139 As String, ByVal t140 As String)
        ' Builds "insert into <table> values (@p1, ..., @p140)" with no column list. The values
        ' must therefore follow the table's own column order, one per column. Each value is added
        ' as a parameter, with Nothing replaced by an empty string. table_name goes straight into
        ' the SQL text, so callers pass a fixed table name.
        oCmd = New SqlClient.SqlCommand
        oCmd.Connection = New SqlClient.SqlConnection(CSUD)
        Dim values() As String = {t1, t2, t3, t4, t5, t6, t7, t8, t9, t10, t11, t12, t13, t14, t15, t16, t17, t18, t19, t20, _
            t21, t22, t23, t24, t25, t26, t27, t28, t29, t30, t31, t32, t33, t34, t35, t36, t37, t38, t39, t40, _
            t41, t42, t43, t44, t45, t46, t47, t48, t49, t50, t51, t52, t53, t54, t55, t56, t57, t58, t59, t60, _
            t61, t62, t63, t64, t65, t66, t67, t68, t69, t70, t71, t72, t73, t74, t75, t76, t77, t78, t79, t80, _
            t81, t82, t83, t84, t85, t86, t87, t88, t89, t90, t91, t92, t93, t94, t95, t96, t97, t98, t99, t100, _
            t101, t102, t103, t104, t105, t106, t107, t108, t109, t100, t111, t112, t113, t114, t115, t116, t117, t118, t119, t120, _
            t121, t122, t123, t124, t125, t126, t127, t128, t129, t130, t131, t132, t133, t134, t135, t136, t137, t138, t139, t140}
        Dim r1 As String = "insert into " & table_name & " values ( "
        For i As Integer = 0 To values.Length - 1
            If i > 0 Then r1 = r1 & ","
            r1 = r1 & "@p" & (i + 1)
        Next
        r1 = r1 & ")"
        Dim myCommand1 As New SqlClient.SqlCommand(r1, oCmd.Connection)
        For i As Integer = 0 To values.Length - 1
            myCommand1.Parameters.AddWithValue("@p" & (i + 1), If(values(i), ""))
        Next

        rec_insert_failed = False
        Try
            ' Inside a transaction, the command moves to the transaction's connection, which
            ' updatee opened. The method's own connection is then never opened, and closing it in
            ' Finally leaves the transaction's connection open for the commit or rollback.
            If sqlTrans IsNot Nothing Then
                myCommand1.Connection = sqlTrans.Connection
                myCommand1.Transaction = sqlTrans
            Else
                oCmd.Connection.Open()
            End If
            myCommand1.ExecuteNonQuery()

        Catch ex As Exception
            rec_insert_failed = True
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2883")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub

    ''' <summary>
    ''' First: loads contract 1. If contract 1 is missing, lode_b shows the empty not-found form.
    ''' </summary>
    Private Sub ToolStripButton6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton6.Click
        lode_b(1)
    End Sub

    Private Sub ToolStripButton7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton7.Click
        ' Previous: lode_b ignores numbers below 1, so pressing Previous on contract 1 changes
        ' nothing.
        lode_b(Val(ToolStripTextBox1.Text.Trim()) - 1)
    End Sub

    ''' <summary>
    ''' Next: moves only while the current number plus one does not pass rnub. With current 5 and
    ''' highest 9, contract 6 loads; at 9 nothing happens. A missing 6 gives the empty not-found
    ''' form instead of skipping to 7.
    ''' </summary>
    Private Sub ToolStripButton8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton8.Click
        Try
            ' Only rows whose taa88 is "0" are counted. saave and updatee put "0" in the 88th
            ' value they insert.
            strSQL4 = "select * from drarador012 where taa88 = '0' order by taa01"
            data_adapter4 = New SqlDataAdapter(strSQL4, CSUD)
            data_set4 = New DataSet
            data_adapter4.Fill(data_set4)
            kk4 = data_set4.Tables(0).Rows.Count - 1
            ' With no matching row, rnub keeps whatever value it held before.
            If kk4 >= 0 Then
                data_row4 = data_set4.Tables(0).Rows(kk4)
                rnub = Val(data_row4("taa01"))
            End If
            If rnub >= Val(ToolStripTextBox1.Text.Trim()) + 1 Then
                lode_b(Val(ToolStripTextBox1.Text.Trim()) + 1)
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2884")
        End Try
    End Sub

    ''' <summary>
    ''' Last: loads the highest taa01 among rows whose taa88 is "0". With no such row and rnub still
    ''' at its initial 0, lode_b(0) returns at once.
    ''' </summary>
    Private Sub ToolStripButton9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton9.Click
        Try
            strSQL4 = "select * from drarador012 where taa88 = '0' order by taa01"
            data_adapter4 = New SqlDataAdapter(strSQL4, CSUD)
            data_set4 = New DataSet
            data_adapter4.Fill(data_set4)
            kk4 = data_set4.Tables(0).Rows.Count - 1
            If kk4 >= 0 Then
                data_row4 = data_set4.Tables(0).Rows(kk4)
                rnub = Val(data_row4("taa01"))
            End If
            lode_b(rnub)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2885")
        End Try
    End Sub
    ''' <summary>
    ''' Loads contract t1 into the form and switches to browse mode, so the next Save updates this
    ''' contract. Only a row whose taa88 is "0" is loaded. mat_name is reset to the header-picture
    ''' key each time.
    ''' </summary>
    Sub lode_b(ByVal t1 As Integer)
        Try
            mat_name = "عقد عزاز"
            ' A number below 1 leaves the whole form, including N_R, as it was.
            If t1 < 1 Then Exit Sub
            N_R = "o"
            strSQL3 = "select * from drarador012 where taa01 = '" & t1 & "' and taa88 = '0' "
            data_adapter3 = New SqlDataAdapter(strSQL3, CSUD)
            data_set3 = New DataSet
            data_adapter3.Fill(data_set3)
            kk3 = data_set3.Tables(0).Rows.Count - 1
            ' When the row is found, each control is filled from the column saave writes it to.
            ' bba takes the number, so Save, Delete and Print then act on this contract.
            If kk3 >= 0 Then
                data_row3 = data_set3.Tables(0).Rows(kk3)
                ToolStripTextBox1.Text = data_row3("taa01")
                Label4.Text = data_row3("taa01")
                bba = Me.ToolStripTextBox1.Text

                ToolStripLabel4.Text = data_row3("taa27")
                ToolStripLabel5.Visible = False
                ComboBox1.Text = data_row3("taa02")
                ComboBox2.Text = data_row3("taa03")


                TextBox4.Text = data_row3("taa06")
                ComboBox3.Text = data_row3("taa07")
                TextBox3.Text = data_row3("taa09")
                TextBox1.Text = data_row3("taa10")
                ComboBox7.Text = data_row3("taa11")
                Label17.Text = data_row3("taa13")
                ' Dates stored as year-first text are parsed back into the pickers with
                ' DateTime.Parse.
                DateTimePicker1.Value = DateTime.Parse(data_row3("taa14"))
                DateTimePicker4.Value = DateTime.Parse(data_row3("taa15"))
                ComboBox6.Text = data_row3("taa16")
                TextBox5.Text = data_row3("taa17")
                DateTimePicker3.Value = DateTime.Parse(data_row3("taa29"))
                TextBox10.Text = data_row3("taa41")
                DateTimePicker2.Value = DateTime.Parse(data_row3("taa34"))
                ' taa36 holds chh2, which is written as 1 or 0.
                If data_row3("taa36") = 1 Then
                    CheckBox2.Checked = True
                Else
                    CheckBox2.Checked = False
                End If
                ComboBox10.Text = data_row3("taa37")
                ComboBox4.Text = data_row3("taa57")
                ComboBox5.Text = data_row3("taa58")
                ComboBox8.Text = data_row3("taa59")
                ' DateTimePicker5 is set after ComboBox10. If setting ComboBox10's text changes
                ' its selection, ComboBox10_SelectedIndexChanged sets DateTimePicker5, and this
                ' stored reminder date replaces the derived one.
                DateTimePicker5.Value = DateTime.Parse(data_row3("taa33"))
                TextBox2.Text = data_row3("taa60")
                TextBox7.Text = data_row3("taa61")
                TextBox6.Text = data_row3("taa62")
                TextBox9.Text = data_row3("taa63")
                TextBox8.Text = data_row3("taa64")

            Else
                ToolStripLabel4.Text = user_name
                bba = 0
                ToolStripLabel5.Visible = True
                ComboBox1.Text = ""
                ComboBox2.Text = ""
                TextBox4.Text = ""
                ComboBox3.Text = ""
                ComboBox10.Text = "بلا تذكير"
                TextBox3.Text = ""
                TextBox1.Text = ""
                ComboBox7.Text = ""
                Label17.Text = ""
                DateTimePicker1.Value = Now()
                DateTimePicker4.Value = Now()
                DateTimePicker5.Value = Now()
                ComboBox6.Text = ""
                TextBox5.Text = ""
                DateTimePicker3.Value = Now()
                DateTimePicker2.Value = Now()
                TextBox10.Text = ""
                ComboBox4.Text = ""
                ComboBox5.Text = ""
                ComboBox8.Text = ""
                TextBox2.Text = ""
                TextBox7.Text = ""
                TextBox6.Text = ""
                TextBox9.Text = ""
                TextBox8.Text = ""

            End If
            ComboBox1.Select()
            ComboBox1.Focus()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2886")
        End Try
    End Sub

    ''' <summary>
    ''' Delete button: confirms, checks that contract bba exists and removes it through
    ''' delet_record4. Every row with that taa01 goes, because the delete matches on the column
    ''' value. Errors end the method without a message.
    ''' </summary>
    Private Sub ToolStripButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton3.Click
        Try
            If MessageBox.Show("هل تريد حذف المعاملة بالتأكيد", "تنبيه", MessageBoxButtons.OKCancel, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign) <> Windows.Forms.DialogResult.OK Then Exit Sub
            strSQL3 = "select * from drarador012 where taa01 = '" & bba & "' "
            data_adapter3 = New SqlDataAdapter(strSQL3, CSUD)
            data_set3 = New DataSet
            data_adapter3.Fill(data_set3)
            kk3 = data_set3.Tables(0).Rows.Count - 1
            If kk3 >= 0 Then
                data_row3 = data_set3.Tables(0).Rows(kk3)
                delet_record4("drarador012", "taa01", bba)
                MsgBox("تم حذف المعاملة بنجاح", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight + MsgBoxStyle.OkOnly, "تنبيه")
            End If
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Replaces contract tt1 with the form's values. The look-up first confirms the number still
    ''' exists; if it has gone, the method ends with no message. It writes datese1 to datese4 and
    ''' chh2 as ToolStripButton2_Click set them just before the call.
    ''' </summary>
    Sub updatee(ByVal tt1 As String)
        Try

            strSQL3 = "select * from drarador012 where taa01 = @taa01 "
            data_adapter3 = New SqlDataAdapter(strSQL3, CSUD)
            data_adapter3.SelectCommand.Parameters.AddWithValue("@taa01", If(tt1, ""))
            data_set3 = New DataSet
            data_adapter3.Fill(data_set3)
            kk3 = data_set3.Tables(0).Rows.Count - 1
            If kk3 >= 0 Then
                data_row3 = data_set3.Tables(0).Rows(kk3)
                ' An update is a delete followed by a re-insert under the same number. Both run in one
                ' transaction, so a failed insert brings the deleted contract back, and neither the
                ' photo step nor the success message follows.
                Dim cn As New SqlConnection(CSUD)
                cn.Open()
                sqlTrans = cn.BeginTransaction()
                Try
                    delet_record4("drarador012", "taa01", tt1)
                    insert_record_drarador012("drarador012", tt1, ComboBox1.Text.Trim(), ComboBox2.Text.Trim(), "", "", TextBox4.Text.Trim(), ComboBox3.Text, "", TextBox3.Text.Trim(), TextBox1.Text.Trim(), ComboBox7.Text, ComboBox6.Text.Trim(), Label17.Text, datese1, datese4, ComboBox6.Text, TextBox5.Text.Trim(), "", "", "", "", "", "", "", "", "", ToolStripLabel4.Text, "رأس", datese3, "", "", "", Format(Me.DateTimePicker5.Value, "yyyy/MM/dd"), datese2, "", chh2, ComboBox10.Text, "", "", "", TextBox10.Text.Trim(), vda, TextBox5.Text.Trim(), "", "", "", "", "", "", "", "", "", "", "", "", "", ComboBox4.Text, ComboBox5.Text, ComboBox8.Text, TextBox2.Text.Trim(), TextBox7.Text.Trim(), TextBox6.Text.Trim(), TextBox9.Text.Trim(), TextBox8.Text.Trim(), "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "0", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "")
                    ' The commit depends on the flag because the insert reports its errors instead
                    ' of rethrowing them.
                    If rec_insert_failed Then sqlTrans.Rollback() Else sqlTrans.Commit()
                Catch
                    sqlTrans.Rollback()
                    Throw
                Finally
                    ' Clearing sqlTrans here makes later deletes and inserts open their own
                    ' connections again.
                    sqlTrans = Nothing
                    cn.Close()
                End Try
                If rec_insert_failed Then Exit Sub
                pr_photo1()
                MsgBox("تمت عملية التعديل بنجاح", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight + MsgBoxStyle.OkOnly, "تنبيه")
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2882")
        End Try
    End Sub
    ''' <summary>
    ''' Deletes the rows of table_name whose column t1 equals t2. The table and column names go into
    ''' the SQL text; only the value is a parameter. Outside a transaction it opens its own
    ''' connection and shows errors itself. Inside one it rethrows, so updatee can roll back.
    ''' </summary>
    Public Sub delet_record4(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String)
        oCmd = New SqlClient.SqlCommand
        oCmd.Connection = New SqlClient.SqlConnection(CSUD)
        Dim r1 As String = "delete from " & table_name & " where " & t1 & " = @value "
        Dim myCommand1 As New SqlClient.SqlCommand(r1, oCmd.Connection)
        myCommand1.Parameters.AddWithValue("@value", If(t2, ""))
        Try
            If sqlTrans IsNot Nothing Then
                myCommand1.Connection = sqlTrans.Connection
                myCommand1.Transaction = sqlTrans
            Else
                oCmd.Connection.Open()
            End If
            myCommand1.ExecuteNonQuery()
        Catch ex As Exception
            If sqlTrans IsNot Nothing Then Throw
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2887")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
    Private Sub ToolStripButton11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton11.Click
        ' Closes the form; unsaved input is dropped without a prompt.
        Me.Close()
    End Sub

    ''' <summary>
    ''' Maps the reminder choice in ComboBox10 to a day offset. The reminder date (DateTimePicker5)
    ''' is then set that many days before the contract end (DateTimePicker4): with قبل عشرة أيام
    ''' (-10), an end 40 days out gives a reminder 30 days out. Text that matches no option leaves
    ''' vda at its earlier value.
    ''' </summary>
    Private Sub ComboBox10_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox10.SelectedIndexChanged
        tzker2 = ComboBox10.Text

        If tzker2 = "بلا تذكير" Then
            vda = "0"
        ElseIf tzker2 = "قبل يوم" Then
            vda = "-1"
        ElseIf tzker2 = "قبل يومين" Then
            vda = "-2"
        ElseIf tzker2 = "قبل ثلاثة أيام" Then
            vda = "-3"
        ElseIf tzker2 = "قبل خمس أيام" Then
            vda = "-5"
        ElseIf tzker2 = "قبل عشرة أيام" Then
            vda = "-10"
        ElseIf tzker2 = "قبل خمسة عشر يوم" Then
            vda = "-15"
        ElseIf tzker2 = "قبل شهر" Then
            vda = "-30"
        End If

        DateTimePicker5.Value = DateTimePicker4.Value.AddDays(vda)
        ' With the no-reminder option (offset 0), the reminder falls on the end date and CheckBox2
        ' is checked and locked. chh2 then saves as 1.
        If ComboBox10.Text = "بلا تذكير" Then
            CheckBox2.Checked = True
            CheckBox2.Enabled = False
        Else
            CheckBox2.Enabled = True
        End If

    End Sub

    Private Sub ToolStripButton10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton10.Click
        ' Each click opens another Form108, so several can be open at once.
        Dim fff11 As New Form108
        fff11.Show()

    End Sub

    ''' <summary>
    ''' Print button: prepares the report data and opens the preview. It first calls
    ''' delet_caltevik_n with caltevik, hamza40 and tarkhname. It then copies the loaded contract
    ''' into caltevik and puts the header picture into hamzaphp. Finally it sets lode_rep to
    ''' Report148.rdlc and shows a new Form76. Any error ends the method without a message.
    ''' </summary>
    Private Sub ToolStripButton12_Click(sender As Object, e As EventArgs) Handles ToolStripButton12.Click
        Try
            Dim o2 As Decimal
            Dim o3 As String

            delet_caltevik_n("caltevik", "hamza40", tarkhname)
            strSQL4 = "select * from drarador012 where taa01 = '" & bba & "'"
            data_adapter4 = New SqlDataAdapter(strSQL4, CSUD)
            data_set4 = New DataSet
            data_adapter4.Fill(data_set4)
            kk4 = data_set4.Tables(0).Rows.Count - 1
            ' bba matches at most the rows of one contract number; with bba 0, no row is copied.
            For io1 As Integer = 0 To kk4
                data_row4 = data_set4.Tables(0).Rows(io1)
                o2 = data_row4("taa17")
                ' When taa16 equals قسطين, the second date taa34 is passed along. Otherwise "-"
                ' takes its place.
                If data_row4("taa16") = "قسطين" Then
                    o3 = data_row4("taa34")
                Else
                    o3 = "-"
                End If
                ' The values are positional, and tarkhname is among them, the same value passed to
                ' delet_caltevik_n above. o2 carries the rent converted to Decimal.
                Insert_record_caltevik("caltevik", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", tarkhname, "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", data_row4("taa41"), data_row4("taa01"), data_row4("taa64"), data_row4("taa63"), data_row4("taa62"), data_row4("taa61"), data_row4("taa59"), data_row4("taa60"), data_row4("taa58"), data_row4("taa57"), o3, data_row4("taa29"), o2, data_row4("taa15"), data_row4("taa16"), data_row4("taa13"), data_row4("taa14"), data_row4("taa11"), data_row4("taa06"), data_row4("taa10"), data_row4("taa09"), data_row4("taa07"), data_row4("taa03"), data_row4("taa02"), "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "")
            Next io1
            r_print_photo(mat_name)
            lode_rep = "Report148.rdlc"
            Dim ff As New Form76
            ff.Text = "معاينة عقد ايجار"

            ff.Show()

        Catch ex As Exception
        End Try

    End Sub
    ''' <summary>
    ''' Makes the picture stored under r_photo the only row of hamzaphp. The table is emptied first.
    ''' The stored picture is shown in PictureBox8, or the file wph.jpg under pp1 when the key does
    ''' not have exactly one row. The image is then saved back to bytes and inserted.
    ''' </summary>
    Sub r_print_photo(ByVal r_photo As String)
        Try


            delet_hamzaphp("hamzaphp")
            strSQL4 = "select * from drarador_ph where txt = @txt "
            data_adapter4 = New SqlDataAdapter(strSQL4, CSUD)
            data_adapter4.SelectCommand.Parameters.AddWithValue("@txt", If(r_photo, ""))
            data_set4 = New DataSet
            data_adapter4.Fill(data_set4)
            Dim k88 As Integer = data_set4.Tables(0).Rows.Count - 1
            ' The old image is disposed only after PictureBox8 holds its replacement, so the box
            ' never shows a disposed image.
            Dim old_img As Image = PictureBox8.Image
            If k88 = 0 Then
                Dim b1() As Byte
                b1 = data_set4.Tables(0).Rows(k88).Item("photo")
                Dim ms1 As New System.IO.MemoryStream(b1)
                PictureBox8.Image = System.Drawing.Bitmap.FromStream(ms1)
            Else
                PictureBox8.Image = System.Drawing.Image.FromFile(pp1 & "wph.jpg")
            End If
            If old_img IsNot Nothing Then old_img.Dispose()

            Dim MS As New MemoryStream()
            ' RawFormat keeps the encoding the image was loaded with; for example, a picture read
            ' from a JPEG file is saved as JPEG.
            PictureBox8.Image.Save(MS, PictureBox8.Image.RawFormat)
            Dim B() As Byte = MS.ToArray()
            MS.Close()
            Dim cnn As New SqlConnection(CSUD)
            Dim cmd As New SqlCommand()
            Dim str As String
            str = "INSERT INTO hamzaphp(Photo)VALUES (@Photo)"
            Dim SaveImage As New SqlCommand(str, cnn)
            SaveImage.Parameters.Add(New SqlParameter("@Photo", SqlDbType.Image)).Value = B
            Try
                cnn.Open()
                SaveImage.ExecuteNonQuery()
            Finally
                cnn.Close()
            End Try
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - R1250")
        End Try
    End Sub
    ''' <summary>
    ''' Deletes the rows of table_name whose column t1 equals t2, on its own connection. The
    ''' connection is opened before the command is built, and errors during the delete are shown
    ''' rather than thrown.
    ''' </summary>
    Public Sub delet_caltevik(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String)
        oCmd = New SqlClient.SqlCommand
        oCmd.Connection = New SqlClient.SqlConnection(CSUD)

        oCmd.Connection.Open()
        Dim r1 As String = "delete from " & table_name & " where " & t1 & " = @value"
        Dim myCommand1 As New SqlClient.SqlCommand(r1, oCmd.Connection)
        myCommand1.Parameters.AddWithValue("@value", If(t2, ""))
        Try

            myCommand1.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2889")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Deletes every row of table_name, since the statement has no where clause.
    ''' </summary>
    Public Sub delet_hamzaphp(ByVal table_name As String)
        oCmd = New SqlClient.SqlCommand
        oCmd.Connection = New SqlClient.SqlConnection(CSUD)

        oCmd.Connection.Open()
        Dim r1 As String = "delete from " & table_name
        Dim myCommand1 As New SqlClient.SqlCommand(r1, oCmd.Connection)
        Try

            myCommand1.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4620")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Clears the picture and points pi8 at wph.jpg beside the program. The last nine characters of
    ''' the executing assembly's path are cut off and wph.jpg is appended. The next save then stores
    ''' that file's bytes as the shared header picture.
    ''' </summary>
    Private Sub Label23_Click(sender As Object, e As EventArgs) Handles Label23.Click
        Me.PictureBox8.Image = Nothing
        pi8 = System.Reflection.Assembly.GetExecutingAssembly().Location
        pi8 = pi8.Substring(0, pi8.Length - 9)
        pi8 = pi8 & "wph.jpg"

    End Sub
End Class
