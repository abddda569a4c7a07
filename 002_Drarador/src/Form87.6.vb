' Loads one record into the form when the user picks an entry in ListView1. The entry's first
' column is zero-padded to five digits and, together with its second column, used to query cc1,
' and the form is filled only when exactly one row matches. That row's taa01, read back as a
' number, keys a second query on pc1, whose rows carry a slot number in txtx and image bytes in
' photo. Nine picture boxes are first reset to a placeholder file and then filled from those rows,
' with a picok flag set for each filled box. The other taa columns are copied into text boxes,
' labels, a check box and pairs of radio buttons, and a fixed group of controls is hidden after
' every selection.
Imports System.Drawing.Imaging
Imports System.Data.SqlClient
Imports System.Runtime.InteropServices
Imports System.IO
Imports Microsoft.Reporting.WinForms

Partial Public Class Form87
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The keys come from the last item in SelectedItems, because each pass of the loop overwrites
    ''' k1 and kk1. Both queries, the image reset and all control fills then depend on that single
    ''' pair. Like any WinForms event handler, this runs on the UI thread each time the selection
    ''' changes, so the two database round trips block the form until they finish.
    ''' </summary>
    Private Sub ListView1_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListView1.SelectedIndexChanged
        Dim k1, kk1 As String
        For Each lvi As ListViewItem In ListView1.SelectedItems
            k1 = lvi.SubItems(1).Text.Trim
            kk1 = lvi.SubItems(0).Text.Trim
        Next
        ' The trimmed text is compared as a number, and zeros are prefixed so that values below
        ' 10000 become five characters. "7" passes the first test and becomes "00007". "42" fails
        ' the test against 9, passes the one against 99 and becomes "00042". "12345" passes no
        ' test and is left as it is.
        If kk1 <= 9 Then
            kk1 = "0000" & kk1
        ElseIf kk1 <= 99 Then
            kk1 = "000" & kk1
        ElseIf kk1 <= 999 Then
            kk1 = "00" & kk1
        ElseIf kk1 <= 9999 Then
            kk1 = "0" & kk1
        End If


        ' cc1 keeps taa01 in the padded five-character form, so the padding above must match how
        ' the rows were stored or no row is found.
        strSQL4 = "select * from cc1 where taa01 = @taa01 and taa04= @taa04 " & "order by taa04 "

        data_adapter4 = New SqlDataAdapter(strSQL4, CSUD)
        ' If(kk1, "") sends an empty string rather than Nothing, because AddWithValue needs a
        ' value for the parameter when no item was selected.
        data_adapter4.SelectCommand.Parameters.AddWithValue("@taa01", If(kk1, ""))
        data_adapter4.SelectCommand.Parameters.AddWithValue("@taa04", If(k1, ""))

        ' A new DataSet is built on every selection, so rows from the previous selection never mix
        ' with the new result.
        data_set4 = New DataSet
        data_adapter4.Fill(data_set4)

        ' kk4 is the last row index, so 0 means exactly one match. No rows (-1) or several rows (1
        ' or more) skip the whole fill and leave the previous record's values on the form.
        kk4 = data_set4.Tables(0).Rows.Count - 1

        If kk4 = 0 Then

            data_row4 = data_set4.Tables(0).Rows(kk4)


            ' Val drops the padding, so "00042" becomes 42 and Label8 shows "42". pc1 is then
            ' queried with that unpadded text, which means pc1.txt holds the number without
            ' leading zeros while cc1.taa01 holds it padded.
            Label8.Text = Val(data_row4.Item("taa01"))


            ' Each column value is converted to String on assignment. A NULL column (DBNull)
            ' cannot be converted and throws, so every column read here must be non-null for the
            ' fill to finish.
            ComboBox4.Text = data_row4.Item("taa02")
            ComboBox3.Text = data_row4.Item("taa03")

            TextBox1.Text = data_row4.Item("taa04")


            Dim DATA_SET1 As New System.Data.DataSet
            Dim SQL_String1 As String

            ' No separator is inserted, so pp1 must already end with one. For example, a folder
            ' value ending in "\" gives that folder's dp1.png.
            pht = pp1 & "dp1.png"

            ' Each box gets its own Image from a separate FromFile call. SetPictureImage disposes
            ' a box's previous image, so sharing one instance would leave other boxes showing a
            ' disposed image after the next swap. A missing placeholder file makes FromFile throw,
            ' which ends the handler before any text fields are filled.
            SetPictureImage(PictureBox1, Image.FromFile(pht))
            SetPictureImage(PictureBox2, Image.FromFile(pht))
            SetPictureImage(PictureBox3, Image.FromFile(pht))
            SetPictureImage(PictureBox4, Image.FromFile(pht))
            SetPictureImage(PictureBox5, Image.FromFile(pht))
            SetPictureImage(PictureBox7, Image.FromFile(pht))
            SetPictureImage(PictureBox8, Image.FromFile(pht))
            SetPictureImage(PictureBox9, Image.FromFile(pht))
            SetPictureImage(PictureBox10, Image.FromFile(pht))
            ' PictureBox11 is emptied instead of given the placeholder, and PictureBox6 is not
            ' touched by this handler.
            PictureBox11.Image = Nothing

            SQL_String1 = "select * from pc1 where txt = @txt "

            Dim data_adapter1 As New SqlDataAdapter(SQL_String1, CSUD)
            ' The key is the display text of Label8, so it depends on the Val conversion above
            ' having run first.
            data_adapter1.SelectCommand.Parameters.AddWithValue("@txt", Label8.Text)
            DATA_SET1 = New DataSet

            data_adapter1.Fill(DATA_SET1)

            Dim kk2, kk3 As Integer
            Dim mm As String
            ' With no pc1 rows, kk2 is -1 and the loop does not run, so all nine boxes keep the
            ' placeholder.
            kk2 = DATA_SET1.Tables(0).Rows.Count - 1


            ' Only rows 0 through 8 are handled, since each branch covers one fixed index and any
            ' later rows are ignored. The query has no ORDER BY, so the rows arrive in whatever
            ' order the server returns. If two rows name the same slot, the later row's image
            ' wins.
            For kk3 = 0 To kk2
                data_row3 = DATA_SET1.Tables(0).Rows(kk3)

                If kk3 = 0 Then
                    ' txtx chooses the target box. Values 1 to 5 go to PictureBox1 to PictureBox5,
                    ' and 7 to 10 go to PictureBox7 to PictureBox10. A value of 6, or any other
                    ' value, matches nothing and the bytes are not shown. mm is a String, so each
                    ' = comparison is numeric: "01" also matches 1, and text that is not numeric
                    ' makes the comparison throw.
                    mm = data_row3.Item("txtx")
                    ' The photo column must hold binary data; a NULL photo cannot be cast to a
                    ' Byte array and throws.
                    Dim imgData() As Byte = DATA_SET1.Tables(0).Rows(kk3).Item("photo")
                    ' The stream is left open on purpose. An Image created by FromStream keeps
                    ' reading from its stream for its whole lifetime, so the stream must stay open
                    ' while the picture is shown.
                    Dim ms As New IO.MemoryStream(imgData)
                    If mm = 1 Then
                        PictureBox1.Image = Image.FromStream(ms)
                        ' picok to picok8 record which boxes now hold a stored photo, but their
                        ' numbering does not follow the box numbers. picok is box 1, picok1 to
                        ' picok4 are boxes 10 down to 7, and picok5 to picok8 are boxes 2 to 5.
                        ' This handler only sets them to "B" and does not reset them.
                        picok = "B"
                    ElseIf mm = 10 Then
                        PictureBox10.Image = Image.FromStream(ms)
                        picok1 = "B"
                    ElseIf mm = 9 Then
                        PictureBox9.Image = Image.FromStream(ms)
                        picok2 = "B"
                    ElseIf mm = 8 Then

                        PictureBox8.Image = Image.FromStream(ms)
                        picok3 = "B"
                    ElseIf mm = 7 Then
                        PictureBox7.Image = Image.FromStream(ms)
                        picok4 = "B"
                    ElseIf mm = 2 Then
                        PictureBox2.Image = Image.FromStream(ms)
                        picok5 = "B"
                    ElseIf mm = 3 Then
                        PictureBox3.Image = Image.FromStream(ms)
                        picok6 = "B"
                    ElseIf mm = 4 Then

                        PictureBox4.Image = Image.FromStream(ms)
                        picok7 = "B"
                    ElseIf mm = 5 Then
                        PictureBox5.Image = Image.FromStream(ms)
                        picok8 = "B"

                    End If

                ElseIf kk3 = 1 Then
                    ' This branch is identical to the kk3 = 0 branch, as are all later branches.
                    ' Any change to the slot mapping or to the picok flags must be repeated in all
                    ' nine branches.
                    mm = data_row3.Item("txtx")
                    Dim imgData() As Byte = DATA_SET1.Tables(0).Rows(kk3).Item("photo")
                    Dim ms As New IO.MemoryStream(imgData)
                    If mm = 1 Then
                        PictureBox1.Image = Image.FromStream(ms)
                        picok = "B"
                    ElseIf mm = 10 Then
                        PictureBox10.Image = Image.FromStream(ms)
                        picok1 = "B"
                    ElseIf mm = 9 Then
                        PictureBox9.Image = Image.FromStream(ms)
                        picok2 = "B"
                    ElseIf mm = 8 Then

                        PictureBox8.Image = Image.FromStream(ms)
                        picok3 = "B"
                    ElseIf mm = 7 Then
                        PictureBox7.Image = Image.FromStream(ms)
                        picok4 = "B"
                    ElseIf mm = 2 Then
                        PictureBox2.Image = Image.FromStream(ms)
                        picok5 = "B"
                    ElseIf mm = 3 Then
                        PictureBox3.Image = Image.FromStream(ms)
                        picok6 = "B"
                    ElseIf mm = 4 Then
                        PictureBox4.Image = Image.FromStream(ms)
                        picok7 = "B"
                    ElseIf mm = 5 Then
                        PictureBox5.Image = Image.FromStream(ms)
                        picok8 = "B"

                    End If

                ElseIf kk3 = 2 Then
                    mm = data_row3.Item("txtx")
                    Dim imgData() As Byte = DATA_SET1.Tables(0).Rows(kk3).Item("photo")
                    Dim ms As New IO.MemoryStream(imgData)
                    If mm = 1 Then
                        PictureBox1.Image = Image.FromStream(ms)
                        picok = "B"
                    ElseIf mm = 10 Then
                        PictureBox10.Image = Image.FromStream(ms)
                        picok1 = "B"
                    ElseIf mm = 9 Then
                        PictureBox9.Image = Image.FromStream(ms)
                        picok2 = "B"
                    ElseIf mm = 8 Then

                        PictureBox8.Image = Image.FromStream(ms)
                        picok3 = "B"
                    ElseIf mm = 7 Then
                        PictureBox7.Image = Image.FromStream(ms)
                        picok4 = "B"
                    ElseIf mm = 2 Then
                        PictureBox2.Image = Image.FromStream(ms)
                        picok5 = "B"
                    ElseIf mm = 3 Then
                        PictureBox3.Image = Image.FromStream(ms)
                        picok6 = "B"
                    ElseIf mm = 4 Then
                        PictureBox4.Image = Image.FromStream(ms)
                        picok7 = "B"
                    ElseIf mm = 5 Then
                        PictureBox5.Image = Image.FromStream(ms)
                        picok8 = "B"

                    End If
                ElseIf kk3 = 3 Then
                    mm = data_row3.Item("txtx")
                    Dim imgData() As Byte = DATA_SET1.Tables(0).Rows(kk3).Item("photo")
                    Dim ms As New IO.MemoryStream(imgData)
                    If mm = 1 Then
                        PictureBox1.Image = Image.FromStream(ms)
                        picok = "B"
                    ElseIf mm = 10 Then
                        PictureBox10.Image = Image.FromStream(ms)
                        picok1 = "B"
                    ElseIf mm = 9 Then
                        PictureBox9.Image = Image.FromStream(ms)
                        picok2 = "B"
                    ElseIf mm = 8 Then

                        PictureBox8.Image = Image.FromStream(ms)
                        picok3 = "B"
                    ElseIf mm = 7 Then
                        PictureBox7.Image = Image.FromStream(ms)
                        picok4 = "B"
                    ElseIf mm = 2 Then
                        PictureBox2.Image = Image.FromStream(ms)
                        picok5 = "B"
                    ElseIf mm = 3 Then
                        PictureBox3.Image = Image.FromStream(ms)
                        picok6 = "B"
                    ElseIf mm = 4 Then
                        PictureBox4.Image = Image.FromStream(ms)
                        picok7 = "B"
                    ElseIf mm = 5 Then
                        PictureBox5.Image = Image.FromStream(ms)
                        picok8 = "B"

                    End If
                ElseIf kk3 = 4 Then
                    mm = data_row3.Item("txtx")
                    Dim imgData() As Byte = DATA_SET1.Tables(0).Rows(kk3).Item("photo")
                    Dim ms As New IO.MemoryStream(imgData)
                    If mm = 1 Then
                        PictureBox1.Image = Image.FromStream(ms)
                        picok = "B"
                    ElseIf mm = 10 Then
                        PictureBox10.Image = Image.FromStream(ms)
                        picok1 = "B"
                    ElseIf mm = 9 Then
                        PictureBox9.Image = Image.FromStream(ms)
                        picok2 = "B"
                    ElseIf mm = 8 Then

                        PictureBox8.Image = Image.FromStream(ms)
                        picok3 = "B"
                    ElseIf mm = 7 Then
                        PictureBox7.Image = Image.FromStream(ms)
                        picok4 = "B"
                    ElseIf mm = 2 Then
                        PictureBox2.Image = Image.FromStream(ms)
                        picok5 = "B"
                    ElseIf mm = 3 Then
                        PictureBox3.Image = Image.FromStream(ms)
                        picok6 = "B"
                    ElseIf mm = 4 Then
                        PictureBox4.Image = Image.FromStream(ms)
                        picok7 = "B"
                    ElseIf mm = 5 Then
                        PictureBox5.Image = Image.FromStream(ms)
                        picok8 = "B"

                    End If
                ElseIf kk3 = 5 Then
                    mm = data_row3.Item("txtx")
                    Dim imgData() As Byte = DATA_SET1.Tables(0).Rows(kk3).Item("photo")
                    Dim ms As New IO.MemoryStream(imgData)
                    If mm = 1 Then
                        PictureBox1.Image = Image.FromStream(ms)
                        picok = "B"
                    ElseIf mm = 10 Then
                        PictureBox10.Image = Image.FromStream(ms)
                        picok1 = "B"
                    ElseIf mm = 9 Then
                        PictureBox9.Image = Image.FromStream(ms)
                        picok2 = "B"
                    ElseIf mm = 8 Then

                        PictureBox8.Image = Image.FromStream(ms)
                        picok3 = "B"
                    ElseIf mm = 7 Then
                        PictureBox7.Image = Image.FromStream(ms)
                        picok4 = "B"
                    ElseIf mm = 2 Then
                        PictureBox2.Image = Image.FromStream(ms)
                        picok5 = "B"
                    ElseIf mm = 3 Then
                        PictureBox3.Image = Image.FromStream(ms)
                        picok6 = "B"
                    ElseIf mm = 4 Then
                        PictureBox4.Image = Image.FromStream(ms)
                        picok7 = "B"
                    ElseIf mm = 5 Then
                        PictureBox5.Image = Image.FromStream(ms)
                        picok8 = "B"

                    End If
                ElseIf kk3 = 6 Then
                    mm = data_row3.Item("txtx")
                    Dim imgData() As Byte = DATA_SET1.Tables(0).Rows(kk3).Item("photo")
                    Dim ms As New IO.MemoryStream(imgData)
                    If mm = 1 Then
                        PictureBox1.Image = Image.FromStream(ms)
                        picok = "B"
                    ElseIf mm = 10 Then
                        PictureBox10.Image = Image.FromStream(ms)
                        picok1 = "B"
                    ElseIf mm = 9 Then
                        PictureBox9.Image = Image.FromStream(ms)
                        picok2 = "B"
                    ElseIf mm = 8 Then

                        PictureBox8.Image = Image.FromStream(ms)
                        picok3 = "B"
                    ElseIf mm = 7 Then
                        PictureBox7.Image = Image.FromStream(ms)
                        picok4 = "B"
                    ElseIf mm = 2 Then
                        PictureBox2.Image = Image.FromStream(ms)
                        picok5 = "B"
                    ElseIf mm = 3 Then
                        PictureBox3.Image = Image.FromStream(ms)
                        picok6 = "B"
                    ElseIf mm = 4 Then
                        PictureBox4.Image = Image.FromStream(ms)
                        picok7 = "B"
                    ElseIf mm = 5 Then
                        PictureBox5.Image = Image.FromStream(ms)
                        picok8 = "B"

                    End If
                ElseIf kk3 = 7 Then
                    mm = data_row3.Item("txtx")
                    Dim imgData() As Byte = DATA_SET1.Tables(0).Rows(kk3).Item("photo")
                    Dim ms As New IO.MemoryStream(imgData)
                    If mm = 1 Then
                        PictureBox1.Image = Image.FromStream(ms)
                        picok = "B"
                    ElseIf mm = 10 Then
                        PictureBox10.Image = Image.FromStream(ms)
                        picok1 = "B"
                    ElseIf mm = 9 Then
                        PictureBox9.Image = Image.FromStream(ms)
                        picok2 = "B"
                    ElseIf mm = 8 Then

                        PictureBox8.Image = Image.FromStream(ms)
                        picok3 = "B"
                    ElseIf mm = 7 Then
                        PictureBox7.Image = Image.FromStream(ms)
                        picok4 = "B"
                    ElseIf mm = 2 Then
                        PictureBox2.Image = Image.FromStream(ms)
                        picok5 = "B"
                    ElseIf mm = 3 Then
                        PictureBox3.Image = Image.FromStream(ms)
                        picok6 = "B"
                    ElseIf mm = 4 Then
                        PictureBox4.Image = Image.FromStream(ms)
                        picok7 = "B"
                    ElseIf mm = 5 Then
                        PictureBox5.Image = Image.FromStream(ms)
                        picok8 = "B"

                    End If
                ElseIf kk3 = 8 Then
                    ' This is the last handled index, so a tenth or later pc1 row for the same key
                    ' is never read.
                    mm = data_row3.Item("txtx")
                    Dim imgData() As Byte = DATA_SET1.Tables(0).Rows(kk3).Item("photo")
                    Dim ms As New IO.MemoryStream(imgData)
                    If mm = 1 Then
                        PictureBox1.Image = Image.FromStream(ms)
                        picok = "B"
                    ElseIf mm = 10 Then
                        PictureBox10.Image = Image.FromStream(ms)
                        picok1 = "B"
                    ElseIf mm = 9 Then
                        PictureBox9.Image = Image.FromStream(ms)
                        picok2 = "B"
                    ElseIf mm = 8 Then

                        PictureBox8.Image = Image.FromStream(ms)
                        picok3 = "B"
                    ElseIf mm = 7 Then
                        PictureBox7.Image = Image.FromStream(ms)
                        picok4 = "B"
                    ElseIf mm = 2 Then
                        PictureBox2.Image = Image.FromStream(ms)
                        picok5 = "B"
                    ElseIf mm = 3 Then
                        PictureBox3.Image = Image.FromStream(ms)
                        picok6 = "B"
                    ElseIf mm = 4 Then
                        PictureBox4.Image = Image.FromStream(ms)
                        picok7 = "B"
                    ElseIf mm = 5 Then
                        PictureBox5.Image = Image.FromStream(ms)
                        picok8 = "B"

                    End If
                End If
            Next


            ' The loop above overwrites data_row3 but not data_row4, so the matched cc1 row is
            ' still current for the remaining fills.
            TextBox91.Text = data_row4.Item("taa05")
            TextBox104.Text = data_row4.Item("taa06")



            ' taa116 is compared as the text "1" or "0". Any other value leaves CheckBox1 as the
            ' previous selection set it.
            If data_row4.Item("taa116") = "1" Then
                CheckBox1.Checked = True
            ElseIf data_row4.Item("taa116") = "0" Then
                CheckBox1.Checked = False
            End If

            ' taa117 chooses between RadioButton41 and RadioButton42. Both buttons are hidden at
            ' the end of this handler, so the value is loaded but not visible.
            If data_row4.Item("taa117") = "1" Then
                RadioButton41.Checked = True
            ElseIf data_row4.Item("taa117") = "0" Then
                RadioButton42.Checked = True
            End If

            ' TextBox4 and TextBox3 are also hidden at the end, yet they still receive taa118 and
            ' taa119.
            TextBox4.Text = data_row4.Item("taa118")
            TextBox3.Text = data_row4.Item("taa119")

            ' The three labels receive taa07, taa120 and taa121 directly, and the text boxes
            ' between them receive taa08 to taa11.
            Label140.Text = data_row4.Item("taa07")
            TextBox99.Text = data_row4.Item("taa08")

            Label141.Text = data_row4.Item("taa120")
            TextBox98.Text = data_row4.Item("taa09")

            TextBox97.Text = data_row4.Item("taa10")
            Label145.Text = data_row4.Item("taa121")
            TextBox96.Text = data_row4.Item("taa11")

            TextBox46.Text = data_row4.Item("taa12")
            TextBox64.Text = data_row4.Item("taa13")
            TextBox63.Text = data_row4.Item("taa14")
            TextBox62.Text = data_row4.Item("taa15")
            TextBox61.Text = data_row4.Item("taa16")
            TextBox60.Text = data_row4.Item("taa17")
            TextBox59.Text = data_row4.Item("taa18")
            TextBox2.Text = data_row4.Item("taa19")
            TextBox58.Text = data_row4.Item("taa20")
            TextBox57.Text = data_row4.Item("taa21")
            TextBox47.Text = data_row4.Item("taa22")
            TextBox45.Text = data_row4.Item("taa23")
            TextBox43.Text = data_row4.Item("taa24")
            TextBox65.Text = data_row4.Item("taa25")
            TextBox66.Text = data_row4.Item("taa26")
            TextBox67.Text = data_row4.Item("taa27")
            TextBox69.Text = data_row4.Item("taa28")
            TextBox68.Text = data_row4.Item("taa29")
            TextBox38.Text = data_row4.Item("taa30")
            TextBox37.Text = data_row4.Item("taa31")
            TextBox71.Text = data_row4.Item("taa32")
            TextBox70.Text = data_row4.Item("taa33")
            TextBox72.Text = data_row4.Item("taa34")
            TextBox56.Text = data_row4.Item("taa35")
            TextBox55.Text = data_row4.Item("taa36")
            TextBox54.Text = data_row4.Item("taa37")
            TextBox53.Text = data_row4.Item("taa38")
            TextBox52.Text = data_row4.Item("taa39")
            TextBox51.Text = data_row4.Item("taa40")
            TextBox50.Text = data_row4.Item("taa41")
            TextBox49.Text = data_row4.Item("taa42")
            TextBox48.Text = data_row4.Item("taa43")

            ' Val turns empty or non-numeric text into 0, so such values select RadioButton60. Any
            ' other numeric value selects RadioButton59.
            If Val(data_row4.Item("taa44")) = 0 Then
                RadioButton60.Checked = True
            Else
                RadioButton59.Checked = True
            End If

            ' taa45 is a three-way choice: 0, 1 and 2 select RadioButton58, 57 and 61. Any other
            ' value leaves the group unchanged. With AutoCheck on (the WinForms default), checking
            ' one button clears its siblings in the same container.
            If Val(data_row4.Item("taa45")) = 0 Then
                RadioButton58.Checked = True
            ElseIf Val(data_row4.Item("taa45")) = 1 Then
                RadioButton57.Checked = True
            ElseIf Val(data_row4.Item("taa45")) = 2 Then
                RadioButton61.Checked = True
            End If

            TextBox44.Text = data_row4.Item("taa46")
            TextBox40.Text = data_row4.Item("taa47")
            TextBox39.Text = data_row4.Item("taa48")
            TextBox42.Text = data_row4.Item("taa49")
            TextBox41.Text = data_row4.Item("taa50")

            ' From taa51 to taa89, each odd column is a flag and the next even column is the text
            ' shown with it. A flag of 0 checks the first button of the pair, and anything else
            ' checks the second. Unlike taa44, these compare the raw value with 0 without Val, so
            ' a non-numeric string throws instead of counting as 0.
            If data_row4.Item("taa51") = 0 Then
                RadioButton8.Checked = True
            Else
                RadioButton7.Checked = True
            End If

            TextBox17.Text = data_row4.Item("taa52")

            If data_row4.Item("taa53") = 0 Then
                RadioButton1.Checked = True
            Else
                RadioButton2.Checked = True
            End If
            TextBox18.Text = data_row4.Item("taa54")
            If data_row4.Item("taa55") = 0 Then
                RadioButton3.Checked = True
            Else
                RadioButton4.Checked = True
            End If
            TextBox19.Text = data_row4.Item("taa56")

            If data_row4.Item("taa57") = 0 Then
                RadioButton5.Checked = True
            Else
                RadioButton6.Checked = True
            End If
            TextBox20.Text = data_row4.Item("taa58")

            If data_row4.Item("taa59") = 0 Then
                RadioButton9.Checked = True
            Else
                RadioButton10.Checked = True
            End If
            TextBox21.Text = data_row4.Item("taa60")

            If data_row4.Item("taa61") = 0 Then
                RadioButton11.Checked = True
            Else
                RadioButton12.Checked = True
            End If

            TextBox22.Text = data_row4.Item("taa62")
            If data_row4.Item("taa63") = 0 Then
                RadioButton13.Checked = True
            Else
                RadioButton14.Checked = True
            End If
            TextBox23.Text = data_row4.Item("taa64")

            If data_row4.Item("taa65") = 0 Then
                RadioButton15.Checked = True
            Else
                RadioButton16.Checked = True
            End If
            TextBox24.Text = data_row4.Item("taa66")

            ' From taa67 the pairs switch to descending control numbers: RadioButton31/32 down to
            ' 17/18, then 39/40 down to 33/34. The first button of each pair is still the 0
            ' choice.
            If data_row4.Item("taa67") = 0 Then
                RadioButton31.Checked = True
            Else
                RadioButton32.Checked = True
            End If
            TextBox25.Text = data_row4.Item("taa68")

            If data_row4.Item("taa69") = 0 Then
                RadioButton29.Checked = True
            Else
                RadioButton30.Checked = True
            End If
            TextBox26.Text = data_row4.Item("taa70")

            If data_row4.Item("taa71") = 0 Then
                RadioButton27.Checked = True
            Else
                RadioButton28.Checked = True
            End If
            TextBox27.Text = data_row4.Item("taa72")

            If data_row4.Item("taa73") = 0 Then
                RadioButton25.Checked = True
            Else
                RadioButton26.Checked = True
            End If
            TextBox28.Text = data_row4.Item("taa74")

            If data_row4.Item("taa75") = 0 Then
                RadioButton23.Checked = True
            Else
                RadioButton24.Checked = True
            End If
            TextBox29.Text = data_row4.Item("taa76")

            If data_row4.Item("taa77") = 0 Then
                RadioButton21.Checked = True
            Else
                RadioButton22.Checked = True
            End If
            TextBox30.Text = data_row4.Item("taa78")

            If data_row4.Item("taa79") = 0 Then
                RadioButton19.Checked = True
            Else
                RadioButton20.Checked = True
            End If
            TextBox31.Text = data_row4.Item("taa80")

            If data_row4.Item("taa81") = 0 Then
                RadioButton17.Checked = True
            Else
                RadioButton18.Checked = True
            End If
            TextBox32.Text = data_row4.Item("taa82")

            If data_row4.Item("taa83") = 0 Then
                RadioButton39.Checked = True
            Else
                RadioButton40.Checked = True
            End If
            TextBox36.Text = data_row4.Item("taa84")

            If data_row4.Item("taa85") = 0 Then
                RadioButton37.Checked = True
            Else
                RadioButton38.Checked = True
            End If
            TextBox35.Text = data_row4.Item("taa86")

            If data_row4.Item("taa87") = 0 Then
                RadioButton35.Checked = True
            Else
                RadioButton36.Checked = True
            End If
            TextBox34.Text = data_row4.Item("taa88")


            If data_row4.Item("taa89") = 0 Then
                RadioButton33.Checked = True
            Else
                RadioButton34.Checked = True
            End If
            TextBox33.Text = data_row4.Item("taa90")


            ' taa91 through taa115 are plain copies into text boxes. Their order does not follow
            ' the control numbers, so match each column by name when editing.
            TextBox78.Text = data_row4.Item("taa91")
            TextBox77.Text = data_row4.Item("taa92")
            TextBox76.Text = data_row4.Item("taa93")
            TextBox75.Text = data_row4.Item("taa94")
            TextBox74.Text = data_row4.Item("taa95")
            TextBox79.Text = data_row4.Item("taa96")
            TextBox73.Text = data_row4.Item("taa97")
            TextBox16.Text = data_row4.Item("taa98")
            TextBox15.Text = data_row4.Item("taa99")
            TextBox14.Text = data_row4.Item("taa100")
            TextBox9.Text = data_row4.Item("taa101")
            TextBox11.Text = data_row4.Item("taa102")
            TextBox10.Text = data_row4.Item("taa103")
            TextBox13.Text = data_row4.Item("taa104")
            TextBox12.Text = data_row4.Item("taa105")
            TextBox82.Text = data_row4.Item("taa106")
            TextBox81.Text = data_row4.Item("taa107")
            TextBox80.Text = data_row4.Item("taa108")
            TextBox83.Text = data_row4.Item("taa109")
            TextBox85.Text = data_row4.Item("taa110")
            TextBox84.Text = data_row4.Item("taa111")
            TextBox86.Text = data_row4.Item("taa112")
            TextBox89.Text = data_row4.Item("taa113")
            TextBox88.Text = data_row4.Item("taa114")
            TextBox87.Text = data_row4.Item("taa115")


        End If
        ' These lines run after every selection, whether or not a row matched. As a result, these
        ' controls, including the ones filled from taa117 to taa119, are always hidden when the
        ' handler ends.
        Label137.Visible = False
        TextBox4.Visible = False
        Label142.Visible = False
        TextBox3.Visible = False
        Label139.Visible = False
        RadioButton41.Visible = False
        RadioButton42.Visible = False
    End Sub

    ''' <summary>
    ''' Replaces a picture box's image and disposes the one it held, so the box owns the Image it is
    ''' given. A box that was empty has nothing to dispose.
    ''' </summary>
    Private Sub SetPictureImage(ByVal pb As PictureBox, ByVal img As Image)
        Dim old As Image = pb.Image
        pb.Image = img
        ' The new image is assigned before the old one is disposed, so the box never refers to a
        ' disposed Image even briefly, for example during a repaint.
        If old IsNot Nothing Then old.Dispose()
    End Sub

End Class
