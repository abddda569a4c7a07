' Loads one drarador027 record into this form when a row is picked in ListView1, and prepares a
' blank record with the next sequence number when ToolStripButton4 is clicked. Selection runs one
' parameterised query on taa03 and taa08, copies columns taa01 to taa66 into text boxes, combo
' boxes and labels, then loads a photo from lib_add keyed on taa65. The new-record path must run
' in order: new_n clears the inputs, then get_number sets new_number, then Label55 and Label57
' show it. The two paths share form-level fields, above all nee, which is "o" for a loaded record,
' "" while a number is being got and "n" for a new record.
Imports System.Data.SqlClient
Imports System.IO
Partial Public Class Form138
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Reads the key pair from the selected row, fetches the matching record and fills every input
    ''' from it; any failure is shown in a message box and the form keeps whatever it held.
    ''' </summary>
    Private Sub ListView1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ListView1.SelectedIndexChanged
        Try


            ' Marks the form as showing an existing record; the new-record button sets nee to "n"
            ' instead.
            nee = "o"
            ' When several rows are selected, the last one's values win; when none is selected,
            ' nn1 and nn keep their earlier values and the query reuses them.
            For Each item As ListViewItem In ListView1.SelectedItems
                nn1 = item.SubItems(1).Text.Trim
                nn = item.SubItems(2).Text.Trim
            Next
            ' SubItems(1) is matched against taa03 and SubItems(2) against taa08, so the list
            ' columns must stay in that order for a lookup to hit.
            strSQL17 = "select * from drarador027 where taa03 = @taa03 and taa08 = @taa08  "

            data_adapter17 = New SqlDataAdapter(strSQL17, CSUD)
            data_adapter17.SelectCommand.Parameters.AddWithValue("@taa03", nn1)
            data_adapter17.SelectCommand.Parameters.AddWithValue("@taa08", nn)

            ' A fresh DataSet for each selection means no rows from an earlier lookup stay in
            ' table 0.
            data_set17 = New DataSet

            data_adapter17.Fill(data_set17)
            ' kk17 is the last row index, so it is 0 only when exactly one record matches; for
            ' example 1 row gives 0 and the fields load, 0 rows give -1 and 2 rows give 1, and in
            ' both of those cases nothing on the form changes.
            kk17 = data_set17.Tables(0).Rows.Count - 1
            If kk17 = 0 Then
                data_row17 = data_set17.Tables(0).Rows(kk17)
                ' sar keeps the serial column of the loaded row for use outside this handler.
                sar = data_row17.Item("serial")

                ' Each column from here on follows the same rule: a stored "0" is shown as an
                ' empty control, and any other value is copied as text.
                If data_row17.Item("taa01") <> "0" Then
                    TextBox7.Text = data_row17.Item("taa01")
                Else
                    TextBox7.Text = ""
                End If
                If data_row17.Item("taa02") <> "0" Then
                    TextBox6.Text = data_row17.Item("taa02")
                Else
                    TextBox6.Text = ""
                End If
                If data_row17.Item("taa03") <> "0" Then
                    Label10.Text = data_row17.Item("taa03")
                Else
                    Label10.Text = ""
                End If
                If data_row17.Item("taa04") <> "0" Then
                    TextBox15.Text = data_row17.Item("taa04")
                Else
                    TextBox15.Text = ""
                End If
                If data_row17.Item("taa05") <> "0" Then
                    TextBox21.Text = data_row17.Item("taa05")
                Else
                    TextBox21.Text = ""
                End If

                ' Combo boxes receive their value through Text, so a value that is not in the
                ' drop-down list still appears as typed text.
                If data_row17.Item("taa06") <> "0" Then
                    ComboBox1.Text = data_row17.Item("taa06")
                Else
                    ComboBox1.Text = ""
                End If
                ' taa07 is not copied to any control; the next column loaded after taa06 is taa08,
                ' the second key.
                If data_row17.Item("taa08") <> "0" Then
                    TextBox1.Text = data_row17.Item("taa08")
                Else
                    TextBox1.Text = ""
                End If
                If data_row17.Item("taa09") <> "0" Then
                    TextBox2.Text = data_row17.Item("taa09")
                Else
                    TextBox2.Text = ""
                End If
                If data_row17.Item("taa10") <> "0" Then
                    TextBox3.Text = data_row17.Item("taa10")
                Else
                    TextBox3.Text = ""
                End If
                If data_row17.Item("taa11") <> "0" Then
                    TextBox4.Text = data_row17.Item("taa11")
                Else
                    TextBox4.Text = ""
                End If
                If data_row17.Item("taa12") <> "0" Then
                    TextBox17.Text = data_row17.Item("taa12")
                Else
                    TextBox17.Text = ""
                End If
                If data_row17.Item("taa13") <> "0" Then
                    TextBox5.Text = data_row17.Item("taa13")
                Else
                    TextBox5.Text = ""
                End If
                If data_row17.Item("taa14") <> "0" Then
                    TextBox8.Text = data_row17.Item("taa14")
                Else
                    TextBox8.Text = ""
                End If
                If data_row17.Item("taa15") <> "0" Then
                    TextBox9.Text = data_row17.Item("taa15")
                Else
                    TextBox9.Text = ""
                End If
                ' taa16, taa17 and taa18 fill three combo boxes in a row; keep this
                ' column-to-control pairing if controls are renamed.
                If data_row17.Item("taa16") <> "0" Then
                    ComboBox12.Text = data_row17.Item("taa16")
                Else
                    ComboBox12.Text = ""
                End If
                If data_row17.Item("taa17") <> "0" Then
                    ComboBox13.Text = data_row17.Item("taa17")
                Else
                    ComboBox13.Text = ""
                End If
                If data_row17.Item("taa18") <> "0" Then
                    ComboBox14.Text = data_row17.Item("taa18")
                Else
                    ComboBox14.Text = ""
                End If

                If data_row17.Item("taa19") <> "0" Then
                    TextBox11.Text = data_row17.Item("taa19")
                Else
                    TextBox11.Text = ""
                End If
                If data_row17.Item("taa20") <> "0" Then
                    TextBox12.Text = data_row17.Item("taa20")
                Else
                    TextBox12.Text = ""
                End If
                If data_row17.Item("taa21") <> "0" Then
                    TextBox14.Text = data_row17.Item("taa21")
                Else
                    TextBox14.Text = ""
                End If
                If data_row17.Item("taa22") <> "0" Then
                    TextBox13.Text = data_row17.Item("taa22")
                Else
                    TextBox13.Text = ""
                End If
                If data_row17.Item("taa23") <> "0" Then
                    TextBox16.Text = data_row17.Item("taa23")
                Else
                    TextBox16.Text = ""
                End If
                If data_row17.Item("taa24") <> "0" Then
                    TextBox19.Text = data_row17.Item("taa24")
                Else
                    TextBox19.Text = ""
                End If
                If data_row17.Item("taa25") <> "0" Then
                    TextBox20.Text = data_row17.Item("taa25")
                Else
                    TextBox20.Text = ""
                End If
                If data_row17.Item("taa26") <> "0" Then
                    TextBox22.Text = data_row17.Item("taa26")
                Else
                    TextBox22.Text = ""
                End If
                If data_row17.Item("taa27") <> "0" Then
                    TextBox23.Text = data_row17.Item("taa27")
                Else
                    TextBox23.Text = ""
                End If

                If data_row17.Item("taa28") <> "0" Then
                    TextBox18.Text = data_row17.Item("taa28")
                Else
                    TextBox18.Text = ""
                End If
                If data_row17.Item("taa29") <> "0" Then
                    TextBox24.Text = data_row17.Item("taa29")
                Else
                    TextBox24.Text = ""
                End If
                If data_row17.Item("taa30") <> "0" Then
                    TextBox25.Text = data_row17.Item("taa30")
                Else
                    TextBox25.Text = ""
                End If

                If data_row17.Item("taa31") <> "0" Then
                    TextBox31.Text = data_row17.Item("taa31")
                Else
                    TextBox31.Text = ""
                End If
                If data_row17.Item("taa32") <> "0" Then
                    TextBox29.Text = data_row17.Item("taa32")
                Else
                    TextBox29.Text = ""
                End If
                If data_row17.Item("taa33") <> "0" Then
                    TextBox30.Text = data_row17.Item("taa33")
                Else
                    TextBox30.Text = ""
                End If
                If data_row17.Item("taa34") <> "0" Then
                    TextBox33.Text = data_row17.Item("taa34")
                Else
                    TextBox33.Text = ""
                End If
                If data_row17.Item("taa35") <> "0" Then
                    TextBox32.Text = data_row17.Item("taa35")
                Else
                    TextBox32.Text = ""
                End If
                If data_row17.Item("taa36") <> "0" Then
                    TextBox28.Text = data_row17.Item("taa36")
                Else
                    TextBox28.Text = ""
                End If
                ' The pairing of columns and controls is not in numeric control order, for example
                ' taa37 goes to ComboBox2 and taa41 to ComboBox5, so check each pair before
                ' editing.
                If data_row17.Item("taa37") <> "0" Then
                    ComboBox2.Text = data_row17.Item("taa37")
                Else
                    ComboBox2.Text = ""
                End If
                If data_row17.Item("taa38") <> "0" Then
                    ComboBox3.Text = data_row17.Item("taa38")
                Else
                    ComboBox3.Text = ""
                End If
                If data_row17.Item("taa39") <> "0" Then
                    TextBox34.Text = data_row17.Item("taa39")
                Else
                    TextBox34.Text = ""
                End If
                If data_row17.Item("taa40") <> "0" Then
                    TextBox37.Text = data_row17.Item("taa40")
                Else
                    TextBox37.Text = ""
                End If

                If data_row17.Item("taa41") <> "0" Then
                    ComboBox5.Text = data_row17.Item("taa41")
                Else
                    ComboBox5.Text = ""
                End If
                If data_row17.Item("taa42") <> "0" Then
                    ComboBox4.Text = data_row17.Item("taa42")
                Else
                    ComboBox4.Text = ""
                End If

                If data_row17.Item("taa43") <> "0" Then
                    TextBox36.Text = data_row17.Item("taa43")
                Else
                    TextBox36.Text = ""
                End If
                If data_row17.Item("taa44") <> "0" Then
                    TextBox38.Text = data_row17.Item("taa44")
                Else
                    TextBox38.Text = ""
                End If

                If data_row17.Item("taa45") <> "0" Then
                    ComboBox7.Text = data_row17.Item("taa45")
                Else
                    ComboBox7.Text = ""
                End If
                If data_row17.Item("taa46") <> "0" Then
                    ComboBox6.Text = data_row17.Item("taa46")
                Else
                    ComboBox6.Text = ""
                End If

                If data_row17.Item("taa47") <> "0" Then
                    TextBox39.Text = data_row17.Item("taa47")
                Else
                    TextBox39.Text = ""
                End If
                If data_row17.Item("taa48") <> "0" Then
                    TextBox40.Text = data_row17.Item("taa48")
                Else
                    TextBox40.Text = ""
                End If

                If data_row17.Item("taa49") <> "0" Then
                    ComboBox9.Text = data_row17.Item("taa49")
                Else
                    ComboBox9.Text = ""
                End If
                If data_row17.Item("taa50") <> "0" Then
                    ComboBox8.Text = data_row17.Item("taa50")
                Else
                    ComboBox8.Text = ""
                End If

                If data_row17.Item("taa51") <> "0" Then
                    TextBox41.Text = data_row17.Item("taa51")
                Else
                    TextBox41.Text = ""
                End If
                If data_row17.Item("taa52") <> "0" Then
                    TextBox42.Text = data_row17.Item("taa52")
                Else
                    TextBox42.Text = ""
                End If

                If data_row17.Item("taa53") <> "0" Then
                    ComboBox11.Text = data_row17.Item("taa53")
                Else
                    ComboBox11.Text = ""
                End If
                If data_row17.Item("taa54") <> "0" Then
                    ComboBox10.Text = data_row17.Item("taa54")
                Else
                    ComboBox10.Text = ""
                End If

                If data_row17.Item("taa55") <> "0" Then
                    TextBox43.Text = data_row17.Item("taa55")
                Else
                    TextBox43.Text = ""
                End If
                If data_row17.Item("taa56") <> "0" Then
                    TextBox44.Text = data_row17.Item("taa56")
                Else
                    TextBox44.Text = ""
                End If

                If data_row17.Item("taa57") <> "0" Then
                    TextBox45.Text = data_row17.Item("taa57")
                Else
                    TextBox45.Text = ""
                End If
                If data_row17.Item("taa58") <> "0" Then
                    TextBox47.Text = data_row17.Item("taa58")
                Else
                    TextBox47.Text = ""
                End If

                If data_row17.Item("taa59") <> "0" Then
                    TextBox46.Text = data_row17.Item("taa59")
                Else
                    TextBox46.Text = ""
                End If
                If data_row17.Item("taa60") <> "0" Then
                    TextBox48.Text = data_row17.Item("taa60")
                Else
                    TextBox48.Text = ""
                End If

                If data_row17.Item("taa61") <> "0" Then
                    TextBox49.Text = data_row17.Item("taa61")
                Else
                    TextBox49.Text = ""
                End If
                If data_row17.Item("taa62") <> "0" Then
                    TextBox50.Text = data_row17.Item("taa62")
                Else
                    TextBox50.Text = ""
                End If

                If data_row17.Item("taa63") <> "0" Then
                    TextBox51.Text = data_row17.Item("taa63")
                Else
                    TextBox51.Text = ""
                End If
                If data_row17.Item("taa64") <> "0" Then
                    TextBox52.Text = data_row17.Item("taa64")
                Else
                    TextBox52.Text = ""
                End If
                If data_row17.Item("taa65") <> "0" Then
                    ' Val turns the stored text into a number before it is shown, so a value of
                    ' "0012" appears as "12"; idi keeps the raw value for the photo lookup below.
                    Label55.Text = Val(data_row17.Item("taa65"))
                    idi = data_row17.Item("taa65")
                Else
                    Label55.Text = ""
                    ' A "0" sequence value falls back to 1, so the photo lookup then searches
                    ' lib_add for txt = "1".
                    idi = 1
                End If
                If data_row17.Item("taa66") <> "0" Then
                    TextBox10.Text = data_row17.Item("taa66")
                Else
                    TextBox10.Text = ""
                End If


                ' The photo row is found by its txt column, compared with idi as a string, which
                ' ties each record's picture to its taa65 value.
                strSQL4 = "select * from lib_add where txt = @txt "
                data_adapter4 = New SqlDataAdapter(strSQL4, CSUD)
                data_adapter4.SelectCommand.Parameters.AddWithValue("@txt", CStr(idi))
                data_set4 = New DataSet

                data_adapter4.Fill(data_set4)
                kk4 = data_set4.Tables(0).Rows.Count - 1
                ' Only exactly one matching photo row is used; no match or several matches fall
                ' through to the default picture.
                If kk4 = 0 Then
                    Dim array3() As Byte
                    array3 = data_set4.Tables(0).Rows(kk4).Item("photo")
                    ' The MemoryStream is left open because Image.FromStream needs its stream to
                    ' stay alive for as long as the image is used.
                    Dim ms As New MemoryStream(array3)
                    PictureBox1.Image = Image.FromStream(ms)
                Else
                    Try
                        ' pp1 is joined directly to the file name, so it must already end with a
                        ' path separator; if the default picture cannot be loaded, the error is
                        ' ignored and the old image stays.
                        PictureBox1.Image = Image.FromFile(pp1 + "user.jpg")
                    Catch ex As Exception

                    End Try
                End If

            End If
        Catch ex As Exception
            ' Any error during the lookup or the copying is shown with code A3145, and the fields
            ' already filled stay as they are.
            MsgBox(ex.Message, 48, "DorroRio - A3145")
        End Try


    End Sub

    ''' <summary>
    ''' Starts a new record: it stamps today's date, clears the form, gets the next number and
    ''' reloads the lists.
    ''' </summary>
    Private Sub ToolStripButton4_Click(sender As Object, e As EventArgs) Handles ToolStripButton4.Click
        Try
            ' In a .NET custom format the "/" is replaced by the current culture's date separator,
            ' so the label can show dots or dashes instead of slashes.
            Label18.Text = Format(Now, "yyyy/MM/dd")
            new_n()
            ' If get_number fails it shows a message and passes the error on, so Label55 and
            ' Label57 are not set from an old number and, with nee cleared, nothing is saved.
            nee = ""
            get_number("drarador027")
            Label55.Text = new_number
            Label57.Text = new_number
            ' "n" is set only after get_number succeeds, which marks the form as holding a new,
            ' numbered record.
            nee = "n"

            LOD_CO1()
            LOD_CO2()
            LOD_CO3()
            ' The progress bar starts empty again for the new record.
            ProgressBar1.Value = 0

        Catch ex As Exception
            MsgBox(ex.Message, 48, "DorroRio - A4472")
        End Try
    End Sub


    ''' <summary>
    ''' Resets every input to its blank state for a new entry and puts focus on TextBox7; errors are
    ''' reported with code A3146 and not passed on.
    ''' </summary>
    Sub new_n()
        Try

            ' Label77 is shown on top of the other controls while a new record is being entered.
            Label77.Visible = True
            Label77.BringToFront()
            TextBox7.Text = ""
            TextBox6.Text = ""
            Label10.Text = ""
            TextBox15.Text = ""
            TextBox21.Text = ""
            ComboBox1.Text = ""
            TextBox10.Text = ""
            ' IM is cleared together with the fields, so nothing carried over from the last record
            ' stays in it.
            IM = ""
            TextBox1.Text = ""
            TextBox2.Text = ""
            TextBox3.Text = ""
            TextBox4.Text = ""
            TextBox17.Text = ""
            TextBox5.Text = ""
            TextBox8.Text = ""
            TextBox9.Text = ""
            ComboBox12.Text = ""
            ComboBox13.Text = ""
            ComboBox14.Text = ""
            TextBox11.Text = ""
            TextBox12.Text = ""
            TextBox14.Text = ""
            TextBox13.Text = ""
            TextBox16.Text = ""
            TextBox19.Text = ""
            TextBox20.Text = ""
            TextBox22.Text = ""
            TextBox23.Text = ""
            TextBox18.Text = ""
            TextBox24.Text = ""
            TextBox25.Text = ""
            TextBox31.Text = ""
            ' TextBox29 is the only field given a starting value, bas244, rather than being left
            ' empty.
            TextBox29.Text = bas244
            TextBox30.Text = ""
            TextBox33.Text = ""
            TextBox32.Text = ""
            TextBox28.Text = ""
            ComboBox2.Text = ""
            ComboBox3.Text = ""
            TextBox34.Text = ""
            TextBox37.Text = ""
            ComboBox5.Text = ""
            ComboBox4.Text = ""
            TextBox36.Text = ""
            TextBox38.Text = ""
            ComboBox7.Text = ""
            ComboBox6.Text = ""
            TextBox39.Text = ""
            TextBox40.Text = ""
            ComboBox8.Text = ""
            ComboBox9.Text = ""
            TextBox41.Text = ""
            TextBox42.Text = ""
            ComboBox11.Text = ""
            ComboBox10.Text = ""
            TextBox43.Text = ""
            TextBox44.Text = ""
            TextBox45.Text = ""
            TextBox46.Text = ""
            TextBox47.Text = ""
            TextBox48.Text = ""
            TextBox49.Text = ""
            TextBox50.Text = ""
            TextBox51.Text = ""
            TextBox52.Text = ""
            ' ListView2 is hidden whenever the form is reset.
            ListView2.Visible = False

            ToolStripLabel3.Text = comp_name
            Label63.Text = user_name

            ' The new picture is assigned before the old one is disposed, so the PictureBox never
            ' holds a disposed image; disposing frees the graphics handle of the replaced picture.
            Dim oldImage As Image = PictureBox1.Image
            PictureBox1.Image = Image.FromFile(pp1 + "user.jpg")
            If oldImage IsNot Nothing Then oldImage.Dispose()
            DateTimePicker1.Value = Now

            ' picok is set back to "n", so no photo counts as chosen for the new record.
            picok = "n"
            ' Label31 and Label12 go back to the neutral colour; ComboBox1's change handler clears
            ' Label31 to the same colour.
            Label31.BackColor = Color.WhiteSmoke
            Label12.BackColor = Color.WhiteSmoke
            ' The toolbar filter goes back to its fixed show-all text.
            ToolStripComboBox1.Text = "عرض الكل"
            TextBox7.Select()
            TextBox7.Focus()

        Catch ex As Exception
            MsgBox(ex.Message, 48, "DorroRio - A3146")
        End Try
    End Sub
    ''' <summary>
    ''' Sets new_number to one more than the highest taa65 in the given table, or to 1 when the
    ''' table is empty.
    ''' </summary>
    Private Sub get_number(table_name As String)
        Try

            Dim adapter As SqlDataAdapter
            Dim set1 As DataSet
            Dim sql As String

            'حساب رقم تسلسلى جديد 
            'get new number 
            sql = "select * from " & table_name & " order by taa65"
            ' Every row of the table is read to find the largest value; ORDER BY is ascending by
            ' default, so the last row holds the highest taa65.
            adapter = New SqlDataAdapter(sql, CSUD)
            set1 = New DataSet
            Dim rows_count1 As Integer
            adapter.Fill(set1)
            ' A row count of 0 gives -1 here, which is the empty-table case.
            rows_count1 = set1.Tables(0).Rows.Count - 1
            If rows_count1 < 0 Then
                new_number = 1
                Exit Sub
            Else
                data_row = set1.Tables(0).Rows(rows_count1)
                ' For taa65 values 3, 7 and 12, the last row holds 12 and new_number becomes 13;
                ' data_row is a form-level field and is overwritten by this call.
                new_number = data_row.Item("taa65") + 1
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2034")
            ' The error is shown and then thrown again, so ToolStripButton4_Click skips setting
            ' the labels and nee stays empty.
            Throw
        End Try
    End Sub
    ''' <summary>
    ''' Any change of selection in ComboBox1 clears Label31's highlight back to WhiteSmoke.
    ''' </summary>
    Private Sub ComboBox1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox1.SelectedIndexChanged
        Label31.BackColor = Color.WhiteSmoke


    End Sub


End Class
