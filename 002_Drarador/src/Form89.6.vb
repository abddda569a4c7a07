' Looks up one record of drarador004 by number and shows it on the form, or sets up a blank entry
' when no row has that number. dfg zero-pads the number, fills a large set of text boxes, date
' pickers and a combo box from the matching row, and then reads rows from phta to put stored
' photos into picture boxes chosen by each row's txtx value. Both paths first dispose the current
' picture box images through ClearPics and load a placeholder file under pp1 into nine boxes. The
' fields picok through picok8 record, per box, whether a stored photo was loaded ("B"), was absent
' ("") or the entry is new ("n").
Imports System.Data.SqlClient
Imports System.IO
Imports AForge.Video
Imports AForge.Video.DirectShow

Imports System.Windows.Forms.DataVisualization.Charting

Partial Public Class Form89
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Takes a record number and returns nothing; its result lands in the form's controls and
    ''' fields, and any failure inside is shown in a message box rather than thrown to the caller.
    ''' </summary>
    Public Sub dfg(t1 As Integer)
        Try
            ' Zero or negative numbers return at once and leave every control and field as it was.
            If t1 < 1 Then
                Return
            End If
            ' nnb keeps the number, and snnb receives the padded text used as the query key.
            nnb = t1
            ' Each branch adds enough zeros to make six characters: 7 becomes "000007", 45 becomes
            ' "000045", 123 becomes "000123" and 999999 stays as it is.
            If nnb <= 9 Then
                snnb = "00000" & nnb
            ElseIf nnb <= 99 Then
                snnb = "0000" & nnb

            ElseIf nnb <= 999 Then
                snnb = "000" & nnb
            ElseIf nnb <= 9999 Then
                snnb = "00" & nnb
            ElseIf nnb <= 99999 Then
                snnb = "0" & nnb

            Else
                ' From 1000000 up no padding is added, so the key has seven or more digits.
                snnb = nnb
            End If

            ' The padded string is passed as a parameter, so a match needs taa01 to hold the
            ' zero-padded text exactly.
            strSQL14 = "select * from drarador004 where taa01 = @taa01 "
            ' A new adapter and DataSet are built on every call, so no rows from an earlier lookup
            ' carry over.
            data_adapter14 = New SqlClient.SqlDataAdapter(strSQL14, CSUD)
            data_adapter14.SelectCommand.Parameters.AddWithValue("@taa01", snnb)
            data_set14 = New DataSet
            data_adapter14.Fill(data_set14)
            ' kk14 is the index of the last returned row, so when several rows share the number
            ' the last one wins. With no rows it is -1 and the new-entry branch runs.
            kk14 = data_set14.Tables(0).Rows.Count - 1
            If kk14 >= 0 Then
                data_row14 = data_set14.Tables(0).Rows(kk14)
                ' boi and bba are set only here; the new-entry branch leaves them unchanged.
                boi = "o"
                ' Val drops the padding, so "000123" is shown as 123. This unpadded text is also
                ' the key for the phta query below, unlike the padded key used above.
                ToolStripTextBox1.Text = Val(data_row14("taa01"))
                bba = ToolStripTextBox1.Text
                TextBox4.Text = data_row14("taa02")
                ComboBox11.Text = data_row14("taa03")
                ' taa04 goes to one of two date pickers depending on taa03. The value compared is
                ' the same one the new-entry branch puts in ComboBox11 as its default.
                If data_row14("taa03") = "شهري" Then
                    DateTimePicker4.Value = data_row14("taa04")
                Else
                    DateTimePicker1.Value = data_row14("taa04")
                End If
                TextBox14.Text = data_row14("taa05")
                TextBox20.Text = data_row14("taa06")
                ' Subtracting two Text strings relies on late-bound conversion to numbers: taa05
                ' of 1000 and taa06 of 250 give 750. Non-numeric text throws into the Catch, with
                ' the controls above already filled.
                Label123.Text = TextBox14.Text - TextBox20.Text
                TextBox13.Text = data_row14("taa07")
                TextBox22.Text = data_row14("taa08")
                TextBox72.Text = data_row14("taa77")
                TextBox23.Text = data_row14("taa09")
                TextBox2.Text = data_row14("taa10")
                TextBox3.Text = data_row14("taa11")
                TextBox5.Text = data_row14("taa12")
                TextBox52.Text = data_row14("taa13")
                TextBox6.Text = data_row14("taa14")
                TextBox39.Text = data_row14("taa47")
                TextBox38.Text = data_row14("taa48")
                TextBox40.Text = data_row14("taa49")
                TextBox41.Text = data_row14("taa50")
                TextBox42.Text = data_row14("taa51")
                TextBox44.Text = data_row14("taa52")
                TextBox50.Text = data_row14("taa53")
                TextBox48.Text = data_row14("taa54")
                TextBox49.Text = data_row14("taa55")
                TextBox47.Text = data_row14("taa56")
                TextBox46.Text = data_row14("taa57")
                TextBox56.Text = data_row14("taa58")
                TextBox53.Text = data_row14("taa59")
                TextBox54.Text = data_row14("taa60")
                TextBox55.Text = data_row14("taa61")
                TextBox43.Text = data_row14("taa62")
                TextBox45.Text = data_row14("taa63")
                TextBox51.Text = data_row14("taa64")
                TextBox63.Text = data_row14("taa65")
                TextBox61.Text = data_row14("taa66")
                TextBox62.Text = data_row14("taa67")
                TextBox60.Text = data_row14("taa68")
                TextBox59.Text = data_row14("taa69")
                TextBox68.Text = data_row14("taa70")
                TextBox65.Text = data_row14("taa71")
                TextBox66.Text = data_row14("taa72")
                TextBox67.Text = data_row14("taa73")
                TextBox57.Text = data_row14("taa74")
                TextBox58.Text = data_row14("taa75")
                TextBox64.Text = data_row14("taa76")

                ' Columns are read by name, so the order of these assignments carries no meaning.
                ' Each value is converted implicitly to the property type, and a null column value
                ' throws a cast error.
                TextBox32.Text = data_row14("taa37")
                TextBox34.Text = data_row14("taa38")
                TextBox36.Text = data_row14("taa39")
                TextBox35.Text = data_row14("taa40")
                TextBox33.Text = data_row14("taa41")
                TextBox37.Text = data_row14("taa42")
                ' A date outside the picker's MinDate to MaxDate range throws
                ' ArgumentOutOfRangeException and ends the load in the Catch.
                DateTimePicker2.Value = data_row14("taa43")
                TextBox12.Text = data_row14("taa15")
                TextBox1.Text = data_row14("taa21")
                TextBox15.Text = data_row14("taa22")
                TextBox16.Text = data_row14("taa23")
                TextBox17.Text = data_row14("taa24")
                TextBox18.Text = data_row14("taa25")
                TextBox19.Text = data_row14("taa26")
                TextBox21.Text = data_row14("taa27")
                TextBox24.Text = data_row14("taa28")
                TextBox31.Text = data_row14("taa29")
                TextBox69.Text = data_row14("taa44")
                TextBox70.Text = data_row14("taa45")
                TextBox71.Text = data_row14("taa46")

                TextBox25.Text = data_row14("taa30")
                TextBox11.Text = data_row14("taa16")
                TextBox10.Text = data_row14("taa17")

                TextBox26.Text = data_row14("taa31")
                TextBox9.Text = data_row14("taa32")
                TextBox27.Text = data_row14("taa33")

                TextBox8.Text = data_row14("taa19")
                TextBox29.Text = data_row14("taa34")
                TextBox28.Text = data_row14("taa35")
                TextBox30.Text = data_row14("taa36")

                TextBox7.Text = data_row14("taa20")
                ' Boolean.FalseString is the string "False", which is converted to False for
                ' Visible; the new-entry branch shows the same label with TrueString.
                ToolStripLabel5.Visible = Boolean.FalseString

                ' Old images are disposed before new ones are assigned, so repeated lookups do not
                ' keep earlier bitmaps or file handles alive.
                ClearPics()
                ' Each FromFile call makes a separate Image of the placeholder for each box, and
                ' these are the images ClearPics disposes on the next call. PictureBox6 is not
                ' touched here, in ClearPics or in the photo loop.
                pht = pp1 & "dp1.png"
                PictureBox1.Image = Image.FromFile(pht)
                PictureBox2.Image = Image.FromFile(pht)
                PictureBox3.Image = Image.FromFile(pht)
                PictureBox4.Image = Image.FromFile(pht)
                PictureBox5.Image = Image.FromFile(pht)

                PictureBox7.Image = Image.FromFile(pht)
                PictureBox8.Image = Image.FromFile(pht)
                PictureBox9.Image = Image.FromFile(pht)
                PictureBox10.Image = Image.FromFile(pht)
                ' PictureBox11 is set to Nothing without disposing its previous image and is not
                ' part of ClearPics.
                PictureBox11.Image = Nothing

                ' Fetches the stored photos keyed by the unpadded number now shown in
                ' ToolStripTextBox1.
                query3 = "select * from phta where txt = @txt "
                data_adapter3 = New SqlClient.SqlDataAdapter(query3, CSUD)
                data_adapter3.SelectCommand.Parameters.AddWithValue("@txt", ToolStripTextBox1.Text)
                data_set3 = New DataSet
                data_adapter3.Fill(data_set3)
                ' All nine flags are reset to an empty string first. A flag reads "B" afterward
                ' only if a photo for its box came back in this lookup; boxes without one keep the
                ' placeholder.
                picok = ""
                picok1 = ""
                picok2 = ""
                picok3 = ""
                picok4 = ""
                picok5 = ""
                picok6 = ""
                picok7 = ""
                picok8 = ""

                ' shet4 is a String, and comparing it with integer literals converts it to a
                ' number, so "1" and "01" both select PictureBox1.
                Dim shet4 As String
                ' Only row indexes 0 through 8 have a branch, so at most nine photos are applied.
                ' A tenth or later row is read into data_row3 but otherwise skipped.
                For i As Integer = 0 To data_set3.Tables(0).Rows.Count - 1
                    data_row3 = data_set3.Tables(0).Rows(i)
                    ' txtx chooses the box: 1 to 5 go to PictureBox1 to PictureBox5, and 7 to 10
                    ' go to PictureBox7 to PictureBox10. The flags are picok for 1, picok5 to
                    ' picok8 for 2 to 5, and picok4 down to picok1 for 7 to 10. Any other value,
                    ' such as 6, loads nothing, and a later row with the same txtx replaces the
                    ' earlier image.
                    If i = 0 Then

                        shet4 = data_row3("txtx")
                        ' The photo column is cast straight to a byte array, so a null photo
                        ' throws and stops the rest of the load in the Catch.
                        Dim data As Byte() = CType(data_set3.Tables(0).Rows(i).Item("photo"), Byte())
                        ' The stream is not closed here, because an Image made by FromStream needs
                        ' its stream to stay open while the image is in use.
                        Dim ms As New System.IO.MemoryStream(data)
                        If shet4 = 1 Then

                            PictureBox1.Image = Image.FromStream(ms)
                            picok = "B"
                        ElseIf shet4 = 10 Then
                            PictureBox10.Image = Image.FromStream(ms)
                            picok1 = "B"

                        ElseIf shet4 = 9 Then
                            PictureBox9.Image = Image.FromStream(ms)
                            picok2 = "B"
                        ElseIf shet4 = 8 Then
                            PictureBox8.Image = Image.FromStream(ms)
                            picok3 = "B"
                        ElseIf shet4 = 7 Then
                            PictureBox7.Image = Image.FromStream(ms)
                            picok4 = "B"
                        ElseIf shet4 = 2 Then
                            PictureBox2.Image = Image.FromStream(ms)
                            picok5 = "B"
                        ElseIf shet4 = 3 Then
                            PictureBox3.Image = Image.FromStream(ms)
                            picok6 = "B"
                        ElseIf shet4 = 4 Then
                            PictureBox4.Image = Image.FromStream(ms)
                            picok7 = "B"
                        ElseIf shet4 = 5 Then
                            PictureBox5.Image = Image.FromStream(ms)
                            picok8 = "B"
                        End If
                    ElseIf i = 1 Then
                        ' Rows 1 to 8 repeat the row 0 handling exactly; only the row index
                        ' differs.
                        shet4 = data_row3("txtx")
                        Dim data As Byte() = CType(data_set3.Tables(0).Rows(i).Item("photo"), Byte())
                        Dim ms As New System.IO.MemoryStream(data)
                        If shet4 = 1 Then

                            PictureBox1.Image = Image.FromStream(ms)
                            picok = "B"
                        ElseIf shet4 = 10 Then
                            PictureBox10.Image = Image.FromStream(ms)
                            picok1 = "B"

                        ElseIf shet4 = 9 Then
                            PictureBox9.Image = Image.FromStream(ms)
                            picok2 = "B"
                        ElseIf shet4 = 8 Then
                            PictureBox8.Image = Image.FromStream(ms)
                            picok3 = "B"
                        ElseIf shet4 = 7 Then
                            PictureBox7.Image = Image.FromStream(ms)
                            picok4 = "B"
                        ElseIf shet4 = 2 Then
                            PictureBox2.Image = Image.FromStream(ms)
                            picok5 = "B"
                        ElseIf shet4 = 3 Then
                            PictureBox3.Image = Image.FromStream(ms)
                            picok6 = "B"
                        ElseIf shet4 = 4 Then
                            PictureBox4.Image = Image.FromStream(ms)
                            picok7 = "B"
                        ElseIf shet4 = 5 Then
                            PictureBox5.Image = Image.FromStream(ms)
                            picok8 = "B"
                        End If
                    ElseIf i = 2 Then
                        shet4 = data_row3("txtx")
                        Dim data As Byte() = CType(data_set3.Tables(0).Rows(i).Item("photo"), Byte())
                        Dim ms As New System.IO.MemoryStream(data)
                        If shet4 = 1 Then

                            PictureBox1.Image = Image.FromStream(ms)
                            picok = "B"
                        ElseIf shet4 = 10 Then
                            PictureBox10.Image = Image.FromStream(ms)
                            picok1 = "B"

                        ElseIf shet4 = 9 Then
                            PictureBox9.Image = Image.FromStream(ms)
                            picok2 = "B"
                        ElseIf shet4 = 8 Then
                            PictureBox8.Image = Image.FromStream(ms)
                            picok3 = "B"
                        ElseIf shet4 = 7 Then
                            PictureBox7.Image = Image.FromStream(ms)
                            picok4 = "B"
                        ElseIf shet4 = 2 Then
                            PictureBox2.Image = Image.FromStream(ms)
                            picok5 = "B"
                        ElseIf shet4 = 3 Then
                            PictureBox3.Image = Image.FromStream(ms)
                            picok6 = "B"
                        ElseIf shet4 = 4 Then
                            PictureBox4.Image = Image.FromStream(ms)
                            picok7 = "B"
                        ElseIf shet4 = 5 Then
                            PictureBox5.Image = Image.FromStream(ms)
                            picok8 = "B"
                        End If
                    ElseIf i = 3 Then
                        shet4 = data_row3("txtx")
                        Dim data As Byte() = CType(data_set3.Tables(0).Rows(i).Item("photo"), Byte())
                        Dim ms As New System.IO.MemoryStream(data)
                        If shet4 = 1 Then

                            PictureBox1.Image = Image.FromStream(ms)
                            picok = "B"
                        ElseIf shet4 = 10 Then
                            PictureBox10.Image = Image.FromStream(ms)
                            picok1 = "B"

                        ElseIf shet4 = 9 Then
                            PictureBox9.Image = Image.FromStream(ms)
                            picok2 = "B"
                        ElseIf shet4 = 8 Then
                            PictureBox8.Image = Image.FromStream(ms)
                            picok3 = "B"
                        ElseIf shet4 = 7 Then
                            PictureBox7.Image = Image.FromStream(ms)
                            picok4 = "B"
                        ElseIf shet4 = 2 Then
                            PictureBox2.Image = Image.FromStream(ms)
                            picok5 = "B"
                        ElseIf shet4 = 3 Then
                            PictureBox3.Image = Image.FromStream(ms)
                            picok6 = "B"
                        ElseIf shet4 = 4 Then
                            PictureBox4.Image = Image.FromStream(ms)
                            picok7 = "B"
                        ElseIf shet4 = 5 Then
                            PictureBox5.Image = Image.FromStream(ms)
                            picok8 = "B"
                        End If
                    ElseIf i = 4 Then
                        shet4 = data_row3("txtx")
                        Dim data As Byte() = CType(data_set3.Tables(0).Rows(i).Item("photo"), Byte())
                        Dim ms As New System.IO.MemoryStream(data)
                        If shet4 = 1 Then

                            PictureBox1.Image = Image.FromStream(ms)
                            picok = "B"
                        ElseIf shet4 = 10 Then
                            PictureBox10.Image = Image.FromStream(ms)
                            picok1 = "B"

                        ElseIf shet4 = 9 Then
                            PictureBox9.Image = Image.FromStream(ms)
                            picok2 = "B"
                        ElseIf shet4 = 8 Then
                            PictureBox8.Image = Image.FromStream(ms)
                            picok3 = "B"
                        ElseIf shet4 = 7 Then
                            PictureBox7.Image = Image.FromStream(ms)
                            picok4 = "B"
                        ElseIf shet4 = 2 Then
                            PictureBox2.Image = Image.FromStream(ms)
                            picok5 = "B"
                        ElseIf shet4 = 3 Then
                            PictureBox3.Image = Image.FromStream(ms)
                            picok6 = "B"
                        ElseIf shet4 = 4 Then
                            PictureBox4.Image = Image.FromStream(ms)
                            picok7 = "B"
                        ElseIf shet4 = 5 Then
                            PictureBox5.Image = Image.FromStream(ms)
                            picok8 = "B"
                        End If
                    ElseIf i = 5 Then
                        shet4 = data_row3("txtx")
                        Dim data As Byte() = CType(data_set3.Tables(0).Rows(i).Item("photo"), Byte())
                        Dim ms As New System.IO.MemoryStream(data)
                        If shet4 = 1 Then

                            PictureBox1.Image = Image.FromStream(ms)
                            picok = "B"
                        ElseIf shet4 = 10 Then
                            PictureBox10.Image = Image.FromStream(ms)
                            picok1 = "B"

                        ElseIf shet4 = 9 Then
                            PictureBox9.Image = Image.FromStream(ms)
                            picok2 = "B"
                        ElseIf shet4 = 8 Then
                            PictureBox8.Image = Image.FromStream(ms)
                            picok3 = "B"
                        ElseIf shet4 = 7 Then
                            PictureBox7.Image = Image.FromStream(ms)
                            picok4 = "B"
                        ElseIf shet4 = 2 Then
                            PictureBox2.Image = Image.FromStream(ms)
                            picok5 = "B"
                        ElseIf shet4 = 3 Then
                            PictureBox3.Image = Image.FromStream(ms)
                            picok6 = "B"
                        ElseIf shet4 = 4 Then
                            PictureBox4.Image = Image.FromStream(ms)
                            picok7 = "B"
                        ElseIf shet4 = 5 Then
                            PictureBox5.Image = Image.FromStream(ms)
                            picok8 = "B"
                        End If
                    ElseIf i = 6 Then
                        shet4 = data_row3("txtx")
                        Dim data As Byte() = CType(data_set3.Tables(0).Rows(i).Item("photo"), Byte())
                        Dim ms As New System.IO.MemoryStream(data)
                        If shet4 = 1 Then

                            PictureBox1.Image = Image.FromStream(ms)
                            picok = "B"
                        ElseIf shet4 = 10 Then
                            PictureBox10.Image = Image.FromStream(ms)
                            picok1 = "B"

                        ElseIf shet4 = 9 Then
                            PictureBox9.Image = Image.FromStream(ms)
                            picok2 = "B"
                        ElseIf shet4 = 8 Then
                            PictureBox8.Image = Image.FromStream(ms)
                            picok3 = "B"
                        ElseIf shet4 = 7 Then
                            PictureBox7.Image = Image.FromStream(ms)
                            picok4 = "B"
                        ElseIf shet4 = 2 Then
                            PictureBox2.Image = Image.FromStream(ms)
                            picok5 = "B"
                        ElseIf shet4 = 3 Then
                            PictureBox3.Image = Image.FromStream(ms)
                            picok6 = "B"
                        ElseIf shet4 = 4 Then
                            PictureBox4.Image = Image.FromStream(ms)
                            picok7 = "B"
                        ElseIf shet4 = 5 Then
                            PictureBox5.Image = Image.FromStream(ms)
                            picok8 = "B"
                        End If
                    ElseIf i = 7 Then
                        shet4 = data_row3("txtx")
                        Dim data As Byte() = CType(data_set3.Tables(0).Rows(i).Item("photo"), Byte())
                        Dim ms As New System.IO.MemoryStream(data)
                        If shet4 = 1 Then

                            PictureBox1.Image = Image.FromStream(ms)
                            picok = "B"
                        ElseIf shet4 = 10 Then
                            PictureBox10.Image = Image.FromStream(ms)
                            picok1 = "B"

                        ElseIf shet4 = 9 Then
                            PictureBox9.Image = Image.FromStream(ms)
                            picok2 = "B"
                        ElseIf shet4 = 8 Then
                            PictureBox8.Image = Image.FromStream(ms)
                            picok3 = "B"
                        ElseIf shet4 = 7 Then
                            PictureBox7.Image = Image.FromStream(ms)
                            picok4 = "B"
                        ElseIf shet4 = 2 Then
                            PictureBox2.Image = Image.FromStream(ms)
                            picok5 = "B"
                        ElseIf shet4 = 3 Then
                            PictureBox3.Image = Image.FromStream(ms)
                            picok6 = "B"
                        ElseIf shet4 = 4 Then
                            PictureBox4.Image = Image.FromStream(ms)
                            picok7 = "B"
                        ElseIf shet4 = 5 Then
                            PictureBox5.Image = Image.FromStream(ms)
                            picok8 = "B"
                        End If
                    ElseIf i = 8 Then
                        ' Index 8 is the last handled row, so with nine or fewer rows every row is
                        ' applied in order.
                        shet4 = data_row3("txtx")
                        Dim data As Byte() = CType(data_set3.Tables(0).Rows(i).Item("photo"), Byte())
                        Dim ms As New System.IO.MemoryStream(data)
                        If shet4 = 1 Then

                            PictureBox1.Image = Image.FromStream(ms)
                            picok = "B"
                        ElseIf shet4 = 10 Then
                            PictureBox10.Image = Image.FromStream(ms)
                            picok1 = "B"

                        ElseIf shet4 = 9 Then
                            PictureBox9.Image = Image.FromStream(ms)
                            picok2 = "B"
                        ElseIf shet4 = 8 Then
                            PictureBox8.Image = Image.FromStream(ms)
                            picok3 = "B"
                        ElseIf shet4 = 7 Then
                            PictureBox7.Image = Image.FromStream(ms)
                            picok4 = "B"
                        ElseIf shet4 = 2 Then
                            PictureBox2.Image = Image.FromStream(ms)
                            picok5 = "B"
                        ElseIf shet4 = 3 Then
                            PictureBox3.Image = Image.FromStream(ms)
                            picok6 = "B"
                        ElseIf shet4 = 4 Then
                            PictureBox4.Image = Image.FromStream(ms)
                            picok7 = "B"
                        ElseIf shet4 = 5 Then
                            PictureBox5.Image = Image.FromStream(ms)
                            picok8 = "B"
                        End If
                    End If
                Next
            Else

                ' With no match, the number is shown unpadded and ToolStripLabel5 is made visible,
                ' which happens only on this branch.
                ToolStripTextBox1.Text = t1
                ToolStripLabel5.Visible = Boolean.TrueString
                ' Only the controls listed in this branch are reset. Others filled on load, such
                ' as TextBox39 to TextBox72, TextBox32 to TextBox37 and the date pickers, keep
                ' whatever the previous lookup put in them.
                ListView1.Items.Clear()

                TextBox4.Text = ""
                ListBox3.Visible = Boolean.FalseString
                ' Defaults for a new entry: the ComboBox11 value the load branch tests for, zero
                ' for TextBox14, TextBox20 and TextBox22, and 12 for TextBox13. Label123 is not
                ' recalculated here.
                ComboBox11.Text = "شهري"
                TextBox14.Text = "0"
                TextBox20.Text = "0"
                TextBox13.Text = "12"
                TextBox22.Text = "0"
                TextBox23.Text = ""
                TextBox2.Text = ""
                TextBox3.Text = ""
                TextBox5.Text = ""
                TextBox52.Text = ""
                TextBox6.Text = ""

                TextBox12.Text = ""
                TextBox11.Text = ""
                TextBox10.Text = ""


                TextBox9.Text = ""

                TextBox8.Text = ""
                TextBox7.Text = ""
                ClearPics()
                ' "n" marks every box as having no stored photo because the entry is new, which
                ' differs from the empty string set when an existing record simply lacks a photo.
                picok = "n"
                picok1 = "n"
                picok2 = "n"
                picok3 = "n"
                picok4 = "n"
                picok5 = "n"
                picok6 = "n"
                picok7 = "n"
                picok8 = "n"
                ' Loads the same placeholder as the found branch, after ClearPics has disposed the
                ' previous images.
                pht = pp1 & "dp1.png"
                PictureBox1.Image = Image.FromFile(pht)
                PictureBox2.Image = Image.FromFile(pht)
                PictureBox3.Image = Image.FromFile(pht)
                PictureBox4.Image = Image.FromFile(pht)
                PictureBox5.Image = Image.FromFile(pht)

                PictureBox7.Image = Image.FromFile(pht)
                PictureBox8.Image = Image.FromFile(pht)
                PictureBox9.Image = Image.FromFile(pht)
                PictureBox10.Image = Image.FromFile(pht)
                PictureBox11.Image = Nothing
            End If
        Catch ex As Exception

            ' Failures from the database, a conversion, a missing placeholder file or unreadable
            ' image bytes all end here. Controls already assigned before the failure keep their
            ' new values.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "DorroRio - A2336")
            Exit Sub
        End Try

    End Sub

    ''' <summary>
    ''' Each box is set to Nothing before its old image is disposed, so the control never holds a
    ''' disposed image while it might repaint.
    ''' </summary>
    Private Sub ClearPics()
        ' PictureBox6 and PictureBox11 are not in this list, so their images are never disposed
        ' here.
        For Each pb As PictureBox In New PictureBox() {PictureBox1, PictureBox2, PictureBox3, PictureBox4, PictureBox5, PictureBox7, PictureBox8, PictureBox9, PictureBox10}
            Dim old As Image = pb.Image
            pb.Image = Nothing
            ' Disposing releases the bitmap memory and, for images made by FromFile, the lock on
            ' the placeholder file; boxes that already hold Nothing are skipped.
            If old IsNot Nothing Then old.Dispose()
        Next
    End Sub
End Class
