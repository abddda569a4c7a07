' Fills a large record form from a SQL Server database when the user picks an entry in ListView1,
' through one event handler of the partial Form88 class. The code in the list's second column is
' padded to five digits and used to fetch one qq1 row, whose columns are copied into text boxes,
' combo boxes, labels and radio buttons. The unpadded code then finds up to nine photos in pq1,
' and the row's taa05 value finds the related drarador012 rows shown in DataGridView2. The handler
' reads and writes variables it does not declare, such as CSUD, pp1, the numbered adapters, data
' sets and rows, ffm and the picok flags, so their values remain after it returns. The steps run
' in a fixed order: early fields, default pictures, stored photos, remaining fields, then the
' grid.
Imports System.Data.SqlClient
Imports System.Drawing.Text
Imports System.IO
Imports Microsoft.VisualBasic.Compatibility
Imports Microsoft.VisualBasic.Compatibility.VB6
Imports System.Management
Imports System.Data.Common
Partial Public Class Form88
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Loads the selected entry into the form. The record is filled only when exactly one qq1 row
    ''' matches; its photos come from pq1, and its related entries come from drarador012. Any
    ''' exception jumps to the Catch, so the controls already set keep their new values and the rest
    ''' keep the previous record's.
    ''' </summary>
    Private Sub ListView1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ListView1.SelectedIndexChanged
        Try
            Dim itemCode As String
            Dim lst As ListViewItem
            ' With several items selected, every one is visited and the last one's second-column
            ' text wins, so the form loads that entry; the first column (index 0) is never used as
            ' the key.
            For Each lst In ListView1.SelectedItems
                ' Trim removes spaces around the list text, so the numeric tests and the padding
                ' below see only the code itself.
                itemCode = lst.SubItems(1).Text.Trim
            Next
            ' itemCode is a String compared with Integer literals, so VB converts it to a number
            ' for each test, and text that is not numeric raises a conversion error that goes to
            ' the Catch before any query runs. The chain left-pads to five characters: 7 becomes
            ' 00007, 42 becomes 00042, 1234 becomes 01234, and 12345 or more is left as it is.
            If itemCode <= 9 Then
                itemCode = "0000" & itemCode
            ElseIf itemCode <= 99 Then
                itemCode = "000" & itemCode
            ElseIf itemCode <= 999 Then
                itemCode = "00" & itemCode
            ElseIf itemCode <= 9999 Then
                itemCode = "0" & itemCode
            End If
            ' The padded code is sent as a parameter rather than joined into the SQL text, so its
            ' leading zeros reach the server unchanged as a string to match taa01.
            strSQL4 = "select * from qq1 where taa01 = @taa01 "
            data_adapter4 = New SqlClient.SqlDataAdapter(strSQL4, CSUD)
            ' AddWithValue takes its type from the String value, so the parameter is sent as text,
            ' not as a number.
            data_adapter4.SelectCommand.Parameters.AddWithValue("@taa01", itemCode)
            ' A new DataSet on each selection keeps rows from an earlier selection out of this
            ' one; Fill puts the result in Tables(0).
            data_set4 = New DataSet
            data_adapter4.Fill(data_set4)
            ' kk4 is the last row index: one match gives 0, no match gives -1 and two matches give
            ' 1. Only the single-match case passes the test, and any other count leaves the whole
            ' form untouched without a message.
            kk4 = data_set4.Tables(0).Rows.Count - 1
            If kk4 = 0 Then
                ' data_row4 keeps pointing at this row after the method ends, and every field
                ' below is read from it.
                data_row4 = data_set4.Tables(0).Rows(kk4)
                ' ffm keeps this record's taa05 value after the method returns. Each direct
                ' assignment here converts the column value to String implicitly, so a database
                ' NULL (DBNull) in any of them throws and skips every step after it.
                ffm = data_row4("taa05")
                ' Val turns the padded taa01 back into a plain number, so 00042 shows as 42. This
                ' unpadded text is also the key of the photo lookup below.
                Label8.Text = Val(data_row4("taa01"))
                ' TextBox52 shows the same taa05 value that ffm holds and that later selects the
                ' drarador012 rows.
                TextBox52.Text = data_row4("taa05")
                ' Setting a ComboBox's Text shows the stored value even when it is not one of the
                ' list's items.
                ComboBox5.Text = data_row4("taa02")
                ComboBox7.Text = data_row4("taa03")
                ComboBox8.Text = data_row4("taa04")
                ComboBox9.Text = data_row4("taa138")
                ComboBox10.Text = data_row4("taa139")


                ComboBox4.Text = data_row4("taa06")
                ComboBox11.Text = data_row4("taa140")
                TextBox176.Text = data_row4("taa192")
                Dim ds2 As New DataSet
                ' The nine photo boxes listed here are first reset to dp1.png in the folder held
                ' by pp1, and PictureBox11 is emptied. A slot with no stored photo for this record
                ' then shows the default rather than the previous record's photo.
                pht = pp1 & "dp1.png"
                SetPicture(PictureBox1, pht)
                SetPicture(PictureBox2, pht)
                SetPicture(PictureBox3, pht)
                SetPicture(PictureBox4, pht)
                SetPicture(PictureBox5, pht)
                SetPicture(PictureBox7, pht)
                SetPicture(PictureBox8, pht)
                SetPicture(PictureBox9, pht)
                SetPicture(PictureBox10, pht)
                PictureBox11.Image = Nothing
                Dim tx As String
                Dim tx1 As String
                ' pq1 is searched by Label8's unpadded number, not by the five-digit code used for
                ' qq1, so the code 00042 looks for txt = 42.
                Dim strSQLpic As String = "select * from pq1 where txt = @txt "
                Dim data_adapterpic As New SqlClient.SqlDataAdapter(strSQLpic, CSUD)
                data_adapterpic.SelectCommand.Parameters.AddWithValue("@txt", Label8.Text)
                ds2 = New DataSet
                data_adapterpic.Fill(ds2)
                ' kk2 is the last row index, so with no stored photos it is -1 and the loop below
                ' does nothing.
                Dim kk2 As Integer = ds2.Tables(0).Rows.Count - 1
                ' Each pq1 row carries a slot number in txtx and its image bytes in photo. Only
                ' row indexes 0 to 8 have a branch, so at most nine photos are placed and any
                ' further row is read but ignored.
                For i2 As Integer = 0 To kk2
                    data_row3 = ds2.Tables(0).Rows(i2)
                    ' The nine branches below for rows 0 to 8 do the same work: read txtx, wrap
                    ' the photo bytes in a MemoryStream and show the image in the PictureBox whose
                    ' number matches txtx.
                    If i2 = 0 Then
                        tx = data_row3("txtx").ToString
                        ' CType to Byte() needs binary data, so a NULL photo column throws and
                        ' goes to the Catch, leaving the remaining photos and all later fields
                        ' unloaded.
                        Dim originalimage As Byte() = CType(ds2.Tables(0).Rows(i2)("photo"), Byte())
                        ' The stream stays open here, which Image.FromStream requires for as long
                        ' as the image is shown.
                        Dim picture As MemoryStream = New MemoryStream(originalimage)

                        ' tx is a String compared with numbers, so the match is numeric: txtx 1
                        ' goes to PictureBox1, 10 to PictureBox10, and 2 to 5 and 7 to 9 to the
                        ' boxes of those numbers, while 6 or any other value matches no box and
                        ' its photo is dropped. Each placed photo sets its own flag to B: picok
                        ' for 1, picok1 to picok4 for 10 down to 7, and picok5 to picok8 for 2 to
                        ' 5. The flags are set in this method and not cleared here.
                        If tx = 1 Then
                            PictureBox1.Image = Image.FromStream(picture)
                            picok = "B"
                        ElseIf tx = 10 Then
                            PictureBox10.Image = Image.FromStream(picture)
                            picok1 = "B"
                        ElseIf tx = 9 Then
                            PictureBox9.Image = Image.FromStream(picture)
                            picok2 = "B"
                        ElseIf tx = 8 Then
                            PictureBox8.Image = Image.FromStream(picture)
                            picok3 = "B"
                        ElseIf tx = 7 Then
                            PictureBox7.Image = Image.FromStream(picture)
                            picok4 = "B"
                        ElseIf tx = 2 Then
                            PictureBox2.Image = Image.FromStream(picture)
                            picok5 = "B"
                        ElseIf tx = 3 Then
                            PictureBox3.Image = Image.FromStream(picture)
                            picok6 = "B"
                        ElseIf tx = 4 Then
                            PictureBox4.Image = Image.FromStream(picture)
                            picok7 = "B"
                        ElseIf tx = 5 Then
                            PictureBox5.Image = Image.FromStream(picture)
                            picok8 = "B"
                        End If
                    ElseIf i2 = 1 Then
                        ' tx is reread from the current row, so each branch acts only on its own
                        ' row's slot number.
                        tx = data_row3("txtx").ToString
                        Dim originalimage As Byte() = CType(ds2.Tables(0).Rows(i2)("photo"), Byte())
                        Dim picture As MemoryStream = New MemoryStream(originalimage)
                        If tx = 1 Then
                            PictureBox1.Image = Image.FromStream(picture)
                            picok = "B"
                        ElseIf tx = 10 Then
                            PictureBox10.Image = Image.FromStream(picture)
                            picok1 = "B"
                        ElseIf tx = 9 Then
                            PictureBox9.Image = Image.FromStream(picture)
                            picok2 = "B"
                        ElseIf tx = 8 Then
                            PictureBox8.Image = Image.FromStream(picture)
                            picok3 = "B"
                        ElseIf tx = 7 Then
                            PictureBox7.Image = Image.FromStream(picture)
                            picok4 = "B"
                        ElseIf tx = 2 Then
                            PictureBox2.Image = Image.FromStream(picture)
                            picok5 = "B"
                        ElseIf tx = 3 Then
                            PictureBox3.Image = Image.FromStream(picture)
                            picok6 = "B"
                        ElseIf tx = 4 Then
                            PictureBox4.Image = Image.FromStream(picture)
                            picok7 = "B"
                        ElseIf tx = 5 Then
                            PictureBox5.Image = Image.FromStream(picture)
                            picok8 = "B"
                        End If
                    ElseIf i2 = 2 Then
                        tx = data_row3("txtx").ToString
                        Dim originalimage As Byte() = CType(ds2.Tables(0).Rows(i2)("photo"), Byte())
                        Dim picture As MemoryStream = New MemoryStream(originalimage)
                        If tx = 1 Then
                            PictureBox1.Image = Image.FromStream(picture)
                            picok = "B"
                        ElseIf tx = 10 Then
                            PictureBox10.Image = Image.FromStream(picture)
                            picok1 = "B"
                        ElseIf tx = 9 Then
                            PictureBox9.Image = Image.FromStream(picture)
                            picok2 = "B"
                        ElseIf tx = 8 Then
                            PictureBox8.Image = Image.FromStream(picture)
                            picok3 = "B"
                        ElseIf tx = 7 Then
                            PictureBox7.Image = Image.FromStream(picture)
                            picok4 = "B"
                        ElseIf tx = 2 Then
                            PictureBox2.Image = Image.FromStream(picture)
                            picok5 = "B"
                        ElseIf tx = 3 Then
                            PictureBox3.Image = Image.FromStream(picture)
                            picok6 = "B"
                        ElseIf tx = 4 Then
                            PictureBox4.Image = Image.FromStream(picture)
                            picok7 = "B"
                        ElseIf tx = 5 Then
                            PictureBox5.Image = Image.FromStream(picture)
                            picok8 = "B"
                        End If
                    ElseIf i2 = 3 Then
                        tx = data_row3("txtx").ToString
                        Dim originalimage As Byte() = CType(ds2.Tables(0).Rows(i2)("photo"), Byte())
                        Dim picture As MemoryStream = New MemoryStream(originalimage)
                        If tx = 1 Then
                            PictureBox1.Image = Image.FromStream(picture)
                            picok = "B"
                        ElseIf tx = 10 Then
                            PictureBox10.Image = Image.FromStream(picture)
                            picok1 = "B"
                        ElseIf tx = 9 Then
                            PictureBox9.Image = Image.FromStream(picture)
                            picok2 = "B"
                        ElseIf tx = 8 Then
                            PictureBox8.Image = Image.FromStream(picture)
                            picok3 = "B"
                        ElseIf tx = 7 Then
                            PictureBox7.Image = Image.FromStream(picture)
                            picok4 = "B"
                        ElseIf tx = 2 Then
                            PictureBox2.Image = Image.FromStream(picture)
                            picok5 = "B"
                        ElseIf tx = 3 Then
                            PictureBox3.Image = Image.FromStream(picture)
                            picok6 = "B"
                        ElseIf tx = 4 Then
                            PictureBox4.Image = Image.FromStream(picture)
                            picok7 = "B"
                        ElseIf tx = 5 Then
                            PictureBox5.Image = Image.FromStream(picture)
                            picok8 = "B"
                        End If

                    ElseIf i2 = 4 Then
                        tx = data_row3("txtx").ToString
                        Dim originalimage As Byte() = CType(ds2.Tables(0).Rows(i2)("photo"), Byte())
                        Dim picture As MemoryStream = New MemoryStream(originalimage)
                        If tx = 1 Then
                            PictureBox1.Image = Image.FromStream(picture)
                            picok = "B"
                        ElseIf tx = 10 Then
                            PictureBox10.Image = Image.FromStream(picture)
                            picok1 = "B"
                        ElseIf tx = 9 Then
                            PictureBox9.Image = Image.FromStream(picture)
                            picok2 = "B"
                        ElseIf tx = 8 Then
                            PictureBox8.Image = Image.FromStream(picture)
                            picok3 = "B"
                        ElseIf tx = 7 Then
                            PictureBox7.Image = Image.FromStream(picture)
                            picok4 = "B"
                        ElseIf tx = 2 Then
                            PictureBox2.Image = Image.FromStream(picture)
                            picok5 = "B"
                        ElseIf tx = 3 Then
                            PictureBox3.Image = Image.FromStream(picture)
                            picok6 = "B"
                        ElseIf tx = 4 Then
                            PictureBox4.Image = Image.FromStream(picture)
                            picok7 = "B"
                        ElseIf tx = 5 Then
                            PictureBox5.Image = Image.FromStream(picture)
                            picok8 = "B"
                        End If
                    ElseIf i2 = 5 Then
                        tx = data_row3("txtx").ToString
                        Dim originalimage As Byte() = CType(ds2.Tables(0).Rows(i2)("photo"), Byte())
                        Dim picture As MemoryStream = New MemoryStream(originalimage)
                        If tx = 1 Then
                            PictureBox1.Image = Image.FromStream(picture)
                            picok = "B"
                        ElseIf tx = 10 Then
                            PictureBox10.Image = Image.FromStream(picture)
                            picok1 = "B"
                        ElseIf tx = 9 Then
                            PictureBox9.Image = Image.FromStream(picture)
                            picok2 = "B"
                        ElseIf tx = 8 Then
                            PictureBox8.Image = Image.FromStream(picture)
                            picok3 = "B"
                        ElseIf tx = 7 Then
                            PictureBox7.Image = Image.FromStream(picture)
                            picok4 = "B"
                        ElseIf tx = 2 Then
                            PictureBox2.Image = Image.FromStream(picture)
                            picok5 = "B"
                        ElseIf tx = 3 Then
                            PictureBox3.Image = Image.FromStream(picture)
                            picok6 = "B"
                        ElseIf tx = 4 Then
                            PictureBox4.Image = Image.FromStream(picture)
                            picok7 = "B"
                        ElseIf tx = 5 Then
                            PictureBox5.Image = Image.FromStream(picture)
                            picok8 = "B"
                        End If
                    ElseIf i2 = 6 Then
                        tx = data_row3("txtx").ToString
                        Dim originalimage As Byte() = CType(ds2.Tables(0).Rows(i2)("photo"), Byte())
                        Dim picture As MemoryStream = New MemoryStream(originalimage)
                        If tx = 1 Then
                            PictureBox1.Image = Image.FromStream(picture)
                            picok = "B"
                        ElseIf tx = 10 Then
                            PictureBox10.Image = Image.FromStream(picture)
                            picok1 = "B"
                        ElseIf tx = 9 Then
                            PictureBox9.Image = Image.FromStream(picture)
                            picok2 = "B"
                        ElseIf tx = 8 Then
                            PictureBox8.Image = Image.FromStream(picture)
                            picok3 = "B"
                        ElseIf tx = 7 Then
                            PictureBox7.Image = Image.FromStream(picture)
                            picok4 = "B"
                        ElseIf tx = 2 Then
                            PictureBox2.Image = Image.FromStream(picture)
                            picok5 = "B"
                        ElseIf tx = 3 Then
                            PictureBox3.Image = Image.FromStream(picture)
                            picok6 = "B"
                        ElseIf tx = 4 Then
                            PictureBox4.Image = Image.FromStream(picture)
                            picok7 = "B"
                        ElseIf tx = 5 Then
                            PictureBox5.Image = Image.FromStream(picture)
                            picok8 = "B"
                        End If
                    ElseIf i2 = 7 Then
                        tx = data_row3("txtx").ToString
                        Dim originalimage As Byte() = CType(ds2.Tables(0).Rows(i2)("photo"), Byte())
                        Dim picture As MemoryStream = New MemoryStream(originalimage)
                        If tx = 1 Then
                            PictureBox1.Image = Image.FromStream(picture)
                            picok = "B"
                        ElseIf tx = 10 Then
                            PictureBox10.Image = Image.FromStream(picture)
                            picok1 = "B"
                        ElseIf tx = 9 Then
                            PictureBox9.Image = Image.FromStream(picture)
                            picok2 = "B"
                        ElseIf tx = 8 Then
                            PictureBox8.Image = Image.FromStream(picture)
                            picok3 = "B"
                        ElseIf tx = 7 Then
                            PictureBox7.Image = Image.FromStream(picture)
                            picok4 = "B"
                        ElseIf tx = 2 Then
                            PictureBox2.Image = Image.FromStream(picture)
                            picok5 = "B"
                        ElseIf tx = 3 Then
                            PictureBox3.Image = Image.FromStream(picture)
                            picok6 = "B"
                        ElseIf tx = 4 Then
                            PictureBox4.Image = Image.FromStream(picture)
                            picok7 = "B"
                        ElseIf tx = 5 Then
                            PictureBox5.Image = Image.FromStream(picture)
                            picok8 = "B"
                        End If
                    ElseIf i2 = 8 Then
                        tx = data_row3("txtx").ToString
                        Dim originalimage As Byte() = CType(ds2.Tables(0).Rows(i2)("photo"), Byte())
                        Dim picture As MemoryStream = New MemoryStream(originalimage)
                        If tx = 1 Then
                            PictureBox1.Image = Image.FromStream(picture)
                            picok = "B"
                        ElseIf tx = 10 Then
                            PictureBox10.Image = Image.FromStream(picture)
                            picok1 = "B"
                        ElseIf tx = 9 Then
                            PictureBox9.Image = Image.FromStream(picture)
                            picok2 = "B"
                        ElseIf tx = 8 Then
                            PictureBox8.Image = Image.FromStream(picture)
                            picok3 = "B"
                        ElseIf tx = 7 Then
                            PictureBox7.Image = Image.FromStream(picture)
                            picok4 = "B"
                        ElseIf tx = 2 Then
                            PictureBox2.Image = Image.FromStream(picture)
                            picok5 = "B"
                        ElseIf tx = 3 Then
                            PictureBox3.Image = Image.FromStream(picture)
                            picok6 = "B"
                        ElseIf tx = 4 Then
                            PictureBox4.Image = Image.FromStream(picture)
                            picok7 = "B"
                        ElseIf tx = 5 Then
                            PictureBox5.Image = Image.FromStream(picture)
                            picok8 = "B"
                        End If
                    End If
                Next
                ' Val reads the leading number from the text and gives 0 for empty or non-numeric
                ' text, so 12.5 m shows as 12.5 and abc as 0. These four fields therefore show a
                ' number rather than the stored text.
                TextBox16.Text = Val(data_row4("taa148"))
                TextBox79.Text = Val(data_row4("taa149"))
                TextBox80.Text = Val(data_row4("taa150"))
                TextBox81.Text = Val(data_row4("taa151"))
                ' taa152 selects one of four radio buttons: 0 checks RadioButton11, 1
                ' RadioButton10, 2 RadioButton9 and 3 RadioButton4. Any other value checks none of
                ' them, so the button left checked by the previous record stays checked.
                If Val(data_row4("taa152")) = 0 Then
                    RadioButton11.Checked = True
                ElseIf Val(data_row4("taa152")) = 1 Then
                    RadioButton10.Checked = True
                ElseIf Val(data_row4("taa152")) = 2 Then
                    RadioButton9.Checked = True
                ElseIf Val(data_row4("taa152")) = 3 Then
                    RadioButton4.Checked = True
                End If
                ' taa07 also passes through Val, unlike the columns after it, which are copied as
                ' text.
                TextBox91.Text = Val(data_row4("taa07"))
                TextBox104.Text = data_row4("taa08")
                TextBox100.Text = data_row4("taa09")
                TextBox73.Text = data_row4("taa146")
                TextBox99.Text = data_row4("taa10")
                TextBox98.Text = data_row4("taa11")
                TextBox97.Text = data_row4("taa12")
                TextBox96.Text = data_row4("taa13")
                TextBox46.Text = data_row4("taa14")
                TextBox64.Text = data_row4("taa15")
                TextBox6.Text = data_row4("taa16")
                TextBox63.Text = data_row4("taa17")
                TextBox62.Text = data_row4("taa18")
                TextBox61.Text = data_row4("taa19")
                TextBox60.Text = data_row4("taa20")
                TextBox59.Text = data_row4("taa21")
                TextBox2.Text = data_row4("taa22")
                TextBox58.Text = data_row4("taa23")
                TextBox57.Text = data_row4("taa24")
                TextBox47.Text = data_row4("taa25")
                TextBox48.Text = data_row4("taa26")
                TextBox49.Text = data_row4("taa27")
                TextBox50.Text = data_row4("taa28")
                TextBox45.Text = data_row4("taa29")
                TextBox43.Text = data_row4("taa30")
                TextBox65.Text = data_row4("taa31")
                TextBox66.Text = data_row4("taa32")
                TextBox67.Text = data_row4("taa33")
                TextBox69.Text = data_row4("taa34")
                TextBox68.Text = data_row4("taa35")
                TextBox38.Text = data_row4("taa36")
                TextBox42.Text = data_row4("taa37")
                TextBox44.Text = data_row4("taa38")
                TextBox37.Text = data_row4("taa39")
                TextBox71.Text = data_row4("taa40")
                TextBox70.Text = data_row4("taa41")
                TextBox72.Text = data_row4("taa42")
                TextBox3.Text = data_row4("taa43")
                TextBox4.Text = data_row4("taa44")
                TextBox41.Text = data_row4("taa45")
                TextBox56.Text = data_row4("taa51")
                TextBox109.Text = data_row4("taa52")
                TextBox27.Text = data_row4("taa53")
                TextBox108.Text = data_row4("taa54")
                ' taa55 is compared exactly with four fixed Arabic labels, each checking one radio
                ' button: RadioButton8, RadioButton7, RadioButton1 or RadioButton2. A value that
                ' differs in any character checks none and leaves the earlier choice in place.
                If data_row4("taa55") = "محل تجاري" Then
                    RadioButton8.Checked = True
                ElseIf data_row4("taa55") = "صالة عرض" Then
                    RadioButton7.Checked = True
                ElseIf data_row4("taa55") = "مكتب تجاري" Then
                    RadioButton1.Checked = True
                ElseIf data_row4("taa55") = "عيادة" Then
                    RadioButton2.Checked = True
                End If
                TextBox107.Text = data_row4("taa56")
                TextBox106.Text = data_row4("taa57")
                TextBox105.Text = data_row4("taa58")
                TextBox103.Text = data_row4("taa59")
                TextBox31.Text = data_row4("taa60")
                TextBox101.Text = data_row4("taa61")
                TextBox95.Text = data_row4("taa62")
                TextBox19.Text = data_row4("taa63")
                TextBox18.Text = data_row4("taa64")
                TextBox17.Text = data_row4("taa65")
                TextBox94.Text = data_row4("taa66")
                TextBox93.Text = data_row4("taa67")
                TextBox55.Text = data_row4("taa68")
                TextBox54.Text = data_row4("taa69")
                TextBox53.Text = data_row4("taa70")
                TextBox36.Text = data_row4("taa71")
                TextBox102.Text = data_row4("taa72")
                TextBox35.Text = data_row4("taa73")
                TextBox110.Text = data_row4("taa74")
                TextBox92.Text = data_row4("taa75")
                TextBox112.Text = data_row4("taa76")
                TextBox20.Text = data_row4("taa77")
                TextBox111.Text = data_row4("taa78")
                TextBox21.Text = data_row4("taa79")
                TextBox90.Text = data_row4("taa80")
                TextBox34.Text = data_row4("taa81")
                TextBox33.Text = data_row4("taa82")
                TextBox32.Text = data_row4("taa83")
                TextBox30.Text = data_row4("taa84")
                TextBox29.Text = data_row4("taa85")
                TextBox22.Text = data_row4("taa86")
                TextBox140.Text = data_row4("taa92")
                TextBox152.Text = data_row4("taa93")
                TextBox127.Text = data_row4("taa94")
                TextBox151.Text = data_row4("taa95")
                TextBox147.Text = data_row4("taa96")
                TextBox131.Text = data_row4("taa97")
                ' taa98 is handled the same way with three fixed labels for RadioButton5,
                ' RadioButton6 and RadioButton3; any other value leaves the earlier choice.
                If data_row4("taa98") = "مزروعة" Then
                    RadioButton5.Checked = True
                ElseIf data_row4("taa98") = "صالحة للزراعة" Then
                    RadioButton6.Checked = True
                ElseIf data_row4("taa98") = "منظمة للبناء" Then
                    RadioButton3.Checked = True
                End If
                TextBox119.Text = data_row4("taa99")
                TextBox146.Text = data_row4("taa100")
                TextBox118.Text = data_row4("taa101")
                TextBox117.Text = data_row4("taa102")
                TextBox148.Text = data_row4("taa103")
                TextBox144.Text = data_row4("taa104")
                TextBox145.Text = data_row4("taa105")
                TextBox143.Text = data_row4("taa106")
                TextBox150.Text = data_row4("taa107")
                TextBox139.Text = data_row4("taa108")
                TextBox149.Text = data_row4("taa109")
                TextBox138.Text = data_row4("taa110")
                TextBox116.Text = data_row4("taa111")
                TextBox137.Text = data_row4("taa112")
                TextBox115.Text = data_row4("taa113")
                TextBox136.Text = data_row4("taa114")
                TextBox114.Text = data_row4("taa115")
                TextBox135.Text = data_row4("taa116")
                TextBox113.Text = data_row4("taa117")
                TextBox142.Text = data_row4("taa118")
                TextBox121.Text = data_row4("taa119")
                TextBox120.Text = data_row4("taa120")
                TextBox141.Text = data_row4("taa121")
                TextBox130.Text = data_row4("taa122")
                TextBox129.Text = data_row4("taa123")
                TextBox134.Text = data_row4("taa124")
                TextBox133.Text = data_row4("taa125")
                TextBox122.Text = data_row4("taa126")
                TextBox132.Text = data_row4("taa127")
                TextBox128.Text = data_row4("taa128")
                ' taa91 is read here, out of column order, into TextBox23; column numbers and
                ' control numbers follow no common sequence in this block.
                TextBox23.Text = data_row4("taa91")
                TextBox126.Text = data_row4("taa129")
                TextBox125.Text = data_row4("taa130")
                TextBox124.Text = data_row4("taa131")
                TextBox123.Text = data_row4("taa132")
                TextBox9.Text = data_row4("taa141")
                TextBox10.Text = data_row4("taa142")
                TextBox11.Text = data_row4("taa143")
                TextBox12.Text = data_row4("taa144")
                TextBox13.Text = data_row4("taa145")
                TextBox14.Text = data_row4("taa147")
                TextBox78.Text = data_row4("taa133")

                TextBox5.Text = data_row4("taa46")
                TextBox7.Text = data_row4("taa47")
                TextBox8.Text = data_row4("taa48")
                TextBox39.Text = data_row4("taa49")
                TextBox77.Text = data_row4("taa134")
                TextBox76.Text = data_row4("taa135")
                TextBox75.Text = data_row4("taa136")
                TextBox74.Text = data_row4("taa137")
                TextBox40.Text = data_row4("taa50")
                TextBox28.Text = data_row4("taa87")
                TextBox26.Text = data_row4("taa88")
                TextBox25.Text = data_row4("taa89")
                TextBox24.Text = data_row4("taa90")
                TextBox174.Text = data_row4("taa153")
                TextBox182.Text = data_row4("taa154")
                ' Labels receive column values too, so these fields are shown but cannot be edited
                ' in place.
                Label175.Text = data_row4("taa155")
                Label180.Text = data_row4("taa156")
                TextBox158.Text = data_row4("taa157")
                TextBox157.Text = data_row4("taa158")
                TextBox162.Text = data_row4("taa159")
                TextBox159.Text = data_row4("taa160")
                TextBox180.Text = data_row4("taa161")
                TextBox165.Text = data_row4("taa162")
                TextBox181.Text = data_row4("taa163")
                TextBox179.Text = data_row4("taa164")
                TextBox183.Text = data_row4("taa165")
                TextBox178.Text = data_row4("taa166")
                TextBox177.Text = data_row4("taa167")
                TextBox173.Text = data_row4("taa168")
                TextBox172.Text = data_row4("taa169")
                TextBox171.Text = data_row4("taa188")
                TextBox175.Text = data_row4("taa189")
                TextBox168.Text = data_row4("taa170")
                TextBox160.Text = data_row4("taa171")
                TextBox153.Text = data_row4("taa172")
                ' Two more column values go into labels rather than text boxes, like Label175 and
                ' Label180 above.
                Label190.Text = data_row4("taa173")
                Label184.Text = data_row4("taa174")
                TextBox167.Text = data_row4("taa175")
                TextBox166.Text = data_row4("taa176")
                TextBox155.Text = data_row4("taa177")
                TextBox154.Text = data_row4("taa178")
                TextBox156.Text = data_row4("taa179")
                TextBox163.Text = data_row4("taa180")
                TextBox164.Text = data_row4("taa181")
                TextBox161.Text = data_row4("taa182")
                TextBox89.Text = data_row4("taa183")
                TextBox88.Text = data_row4("taa184")
                TextBox87.Text = data_row4("taa185")
                TextBox86.Text = data_row4("taa186")
                TextBox85.Text = data_row4("taa187")
                TextBox169.Text = data_row4("taa190")
                TextBox170.Text = data_row4("taa191")
                ' The grid is emptied before it is refilled, so rows from the previous record do
                ' not remain, and so the row index i1 below matches the row each Rows.Add creates.
                DataGridView2.Rows.Clear()

                ' The link to drarador012 is taa05 of this record matched against taa30 there, not
                ' the taa01 code.
                tx1 = data_row4("taa05")
                ' Related rows come back sorted by taa29, the same value placed in column 4, so
                ' the grid lists them in that order.
                strSQL5 = "select * from drarador012 where taa30 = @taa30 order by taa29"
                data_adapter5 = New SqlClient.SqlDataAdapter(strSQL5, CSUD)
                data_adapter5.SelectCommand.Parameters.AddWithValue("@taa30", tx1)
                data_set5 = New DataSet
                data_adapter5.Fill(data_set5)
                ' With no related rows kk5 is -1, the loop is skipped and the grid stays empty.
                kk5 = data_set5.Tables(0).Rows.Count - 1
                For i1 As Integer = 0 To kk5
                    ' data_row5 is not local, so after the loop it still holds the last related
                    ' row.
                    data_row5 = data_set5.Tables(0).Rows(i1)

                    ' Cells are addressed as DataGridView2(column, row), and the grid needs at
                    ' least ten columns, indexes 0 to 9, or the writes below throw.
                    DataGridView2.Rows.Add()
                    ' Only taa01 goes through Val, so its leading zeros are dropped and 00042
                    ' appears as 42, matching the form shown in Label8.
                    DataGridView2(0, i1).Value = Val(data_row5("taa01"))
                    DataGridView2(1, i1).Value = data_row5("taa03")
                    DataGridView2(2, i1).Value = data_row5("taa04")
                    DataGridView2(3, i1).Value = data_row5("taa06")
                    DataGridView2(4, i1).Value = data_row5("taa29")
                    DataGridView2(5, i1).Value = data_row5("taa14")
                    DataGridView2(6, i1).Value = data_row5("taa15")
                    DataGridView2(7, i1).Value = data_row5("taa17")
                    DataGridView2(8, i1).Value = data_row5("taa19")
                    DataGridView2(9, i1).Value = data_row5("taa21")

                Next

                ' Both calls run once, after every related row has been added, so they work on the
                ' complete list.
                AutoNumberDataGridRows(DataGridView2)

                coloring_rows_DataGridView(DataGridView2)

            End If

        Catch ex As Exception
            ' The title carries the fixed code A2644 alongside the exception text; nothing is
            ' retried, and the list selection stays as the user left it.
            MsgBox(ex.Message, vbExclamation, "DorroRio - A2644")
        End Try
    End Sub
End Class
