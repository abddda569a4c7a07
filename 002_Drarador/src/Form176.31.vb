Imports System.Data.SqlClient

Partial Public Class Form176
    Inherits Form

    ''' <summary>
    ''' Saves each returned grid line, then picks a receipt layout from the settings flags, may
    ''' print directly, and shows the preview.
    ''' </summary>
    Private Sub ToolStripButton10_Click(sender As Object, e As EventArgs) Handles ToolStripButton10.Click
        Try
            Print_b = 2
            Dim h As String
            Dim g As Integer
            Dim r As Integer
            Dim ih As Integer = 0

            g = DataGridView1.CurrentCell.ColumnIndex
            Dim ic As Integer = DataGridView1.CurrentRow.Index
            r = ic.ToString

            Lap_datagridveiw1()


            ' The "/" in the pattern becomes the current culture's date separator, so the stored
            ' text follows the machine's settings.
            h = Format(DateTimePicker1.Value, "yyyy/MM/dd")
            delet_caltevik_n("caltevik", "hamza40", tarkhname)

            Dim h2 As String
            h2 = "فاتورة نقطة بيع"


            R_print_photo(h2)
            R_print_photoQR(h2)
            query3 = "select * from hamzatt where hamza1 = @hamza1 and hamza15 = @hamza15"
            data_adapter3 = New SqlDataAdapter(query3, CSUD)
            data_adapter3.SelectCommand.Parameters.AddWithValue("@hamza1", h2)
            ' Appending "" turns a Nothing user name into an empty string, because AddWithValue
            ' with Nothing leaves the parameter without a value and the query fails.
            data_adapter3.SelectCommand.Parameters.AddWithValue("@hamza15", user_name & "")
            data_set3 = New DataSet
            data_adapter3.Fill(data_set3)
            ' Holds the row count minus one, so -1 means no header row exists for this layout name
            ' and user.
            kk3 = data_set3.Tables(0).Rows.Count - 1

            ' Only use_kind "0" writes records; any other value goes straight to layout choice and
            ' preview.
            If use_kind = "0" Then


                dateh = Format(DateTimePicker2.Value, "yyyy/MM/dd")

                Dim f1, f2, f3, f4, f5, f6, f7, f8 As Decimal
                f3 = "0"
                f1 = "0"
                f2 = "0"
                f4 = "0"
                Dim f As Integer
                ' cr11 must be the last grid row index; the loop is inclusive and reads Rows(f)
                ' directly, so a larger value throws.
                For f = "0" To cr11
                    ' Val reads leading digits only, so text or empty cells add 0 instead of
                    ' failing.
                    f1 = f1 + Val(DataGridView1.Rows(f).Cells("Column10").Value())
                    f4 = f4 + Val(DataGridView1.Rows(f).Cells("Column3").Value())
                Next
                Dim gg, gg1 As Decimal
                Dim gg3 As String
                Dim mtt33 As String
                Dim D_1 As String

                ' 12-hour time with an AM/PM designator, e.g. "02:30 PM".
                gg3 = DateTimePicker2.Value.ToString("hh:mm tt")


                If bas63 = "" Then
                    D_1 = "برنامج ليبرا للمحاسبة"
                ElseIf bas63 = "0" Then
                    D_1 = "برنامج ليبرا للمحاسبة"
                Else
                    D_1 = ""
                End If
                If bas18 = "1" Then
                    mtt33 = "خصم الاسطر"
                    gg1 = +(Val(TextBox40.Text.Trim()))
                Else
                    mtt33 = ""
                    gg1 = 0
                End If
                ' Sums two text fields, e.g. 100 and 15 give 115; text that is not a number counts
                ' as 0.
                gg = Val(Label29.Text.Trim()) + Val(TextBox17.Text.Trim())
                Dim mtt As String
                mtt = Get_String_A(TextBox17.Text)
                mtt = mtt & " " & ComboBox3.Text
                Inse_d(ToolStripLabel3.Text.Trim(), ToolStripComboBox3.Text, dateh, gg3, gg)
                Dim hh6, hh7, hh8 As String
                Dim s77 As String
                Dim qq6, qq7, qq8, qq9 As Decimal
                ' Wrapped as "( 12 )" for records built from a header row; blank-header records
                ' get the raw text.
                Dim fgu = "( " & ToolStripTextBox1.Text & " )"
                ' A hidden Column12 selects the merge path, which adds the returned quantity to an
                ' existing matching record; a visible Column12 inserts one new record per grid row
                ' without any lookup.
                If Column12.Visible = False Then
                    ih = "0"
                    For f = "0" To cr11
                        qq7 = DataGridView1.Rows(f).Cells("Column7").Value() - DataGridView1.Rows(f).Cells("Column9").Value()
                        hh6 = DataGridView1.Rows(f).Cells("Column4").Value() & " " & DataGridView1.Rows(f).Cells("Column3").Value
                        hh6 = DataGridView1.Rows(f).Cells("Column3").Value
                        qq8 = DataGridView1.Rows(f).Cells("Column7").Value()
                        hh8 = DataGridView1.Rows(f).Cells("Column4").Value
                        hh7 = DataGridView1.Rows(f).Cells("Column2").Value
                        strSQL2 = "select * from caltevik where tba49 = @tba49 and tba44= @tba44 and tba39 = @tba39"
                        data_adapter2 = New SqlDataAdapter(strSQL2, CSUD)
                        ' For the same reason, a Nothing cell becomes "" so each parameter always
                        ' has a value.
                        data_adapter2.SelectCommand.Parameters.AddWithValue("@tba49", If(hh7, ""))
                        data_adapter2.SelectCommand.Parameters.AddWithValue("@tba44", If(hh8, ""))
                        ' The price is compared as text produced by CStr under the current
                        ' culture, e.g. "10.5" or "10,5", so a value stored in another format will
                        ' not match and the line is inserted as new.
                        data_adapter2.SelectCommand.Parameters.AddWithValue("@tba39", CStr(qq8))
                        data_set2 = New DataSet
                        data_adapter2.Fill(data_set2)
                        kk2 = data_set2.Tables(0).Rows.Count - 1

                        If kk2 >= 0 Then

                            ' With several matches, only the last returned row is merged.
                            data_row2 = data_set2.Tables(0).Rows(kk2)

                            ' Adds the returned quantity to the stored one and reprices the total,
                            ' e.g. stored 5 plus returned 2 gives 7, and a price of 10 gives 70.
                            qq6 = CDbl(data_row2("tba46")) + CDbl(DataGridView1.Rows(f).Cells("Column3").Value)
                            hh6 = DataGridView1.Rows(f).Cells("Column4").Value & " " & qq6
                            qq9 = qq8 * qq6
                            ' Passing the total through the countn format keeps it at the same
                            ' number of decimals as the display.
                            qq9 = CDbl(qq9.ToString(countn))


                            Update_20("caltevik", hh7, qq6, hh6, qq9)

                        ElseIf kk2 < 0 Then

                            If bas136 = "0" Then
                                s77 = DataGridView1.Rows(f).Cells("Column2").Value
                            Else
                                s77 = DataGridView1.Rows(f).Cells("Column15").Value
                            End If

                            ' kk3 is the last index of the header query, so 0 means exactly one
                            ' header row matched; with none or several, the record is saved with
                            ' blank header fields instead.
                            If kk3 = "0" Then
                                data_row = data_set3.Tables(0).Rows(kk3)

                                Insert_record_caltevik("caltevik", data_row("hamza1"), data_row("hamza2"), data_row("hamza3"), data_row("hamza4"), data_row("hamza5"), data_row("hamza6"), data_row("hamza7"), data_row("hamza8"), data_row("hamza9"), data_row("hamza10"), data_row("hamza11"), data_row("hamza12"), data_row("hamza13"), data_row("hamza14"), data_row("hamza15"), data_row("hamza16"), data_row("hamza17"), data_row("hamza18"), data_row("hamza19"), data_row("hamza20"), data_row("hamza21"), data_row("hamza22"), data_row("hamza23"), data_row("hamza24"), data_row("hamza25"), data_row("hamza26"), data_row("hamza27"), data_row("hamza28"), data_row("hamza29"), data_row("hamza30"), data_row("hamza31"), data_row("hamza32"), data_row("hamza33"), data_row("hamza34"), data_row("hamza35"), data_row("hamza36"), data_row("hamza37"), data_row("hamza38"), data_row("hamza39"), tarkhname, data_row("hamza41"), data_row("hamza42"), data_row("hamza43"), data_row("hamza44"), data_row("hamza45"), data_row("hamza46"), data_row("hamza47"), data_row("hamza48"), Label25.Text, data_row("hamza50"), "", "", "", "", "", "", "", TextBox3.Text.Trim(), hh6, CDbl(qq7.ToString(countn)), bas60, bas59, mtt33, D_1, gg1, f4, f1, Label48.Text, TextBox6.Text.Trim(), TextBox17.Text.Trim(), h, ComboBox1.Text, TextBox3.Text.Trim(), fgu, bas420, TextBox2.Text.Trim(), mtt, mtt9, mtt8, gg3, mtt6, mtt5, mtt4, mtt3, mtt2, mtt1, DataGridView1.Rows(f).Cells("Column10").Value(), DataGridView1.Rows(f).Cells("Column10").Value(), DataGridView1.Rows(f).Cells("Column7").Value(), DataGridView1.Rows(f).Cells("Column20").Value(), DataGridView1.Rows(f).Cells("Column7").Value(), DataGridView1.Rows(f).Cells("Column5").Value(), DataGridView1.Rows(f).Cells("Column19").Value(), DataGridView1.Rows(f).Cells("Column4").Value(), DataGridView1.Rows(f).Cells("Column14").Value(), DataGridView1.Rows(f).Cells("Column3").Value(), DataGridView1.Rows(f).Cells("Column13").Value(), DataGridView1.Rows(f).Cells("Column12").Value(), s77, DataGridView1.Rows(f).Cells("Column1").Value(), "رقم فاتورة المبيعات", TextBox4.Text.Trim())
                                ih = ih + 1
                            Else
                                Insert_record_caltevik("caltevik", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", tarkhname, "", "", "", "", "", "", "", "", Label25.Text, "", "", "", "", "", "", "", "", TextBox3.Text.Trim(), hh6, CDbl(qq7.ToString(countn)), bas60, bas59, mtt33, D_1, gg1, f4, f1, Label48.Text, TextBox6.Text.Trim(), TextBox17.Text.Trim(), h, ComboBox1.Text, TextBox3.Text.Trim(), ToolStripTextBox1.Text, bas420, TextBox2.Text.Trim(), mtt, mtt9, mtt8, gg3, mtt6, mtt5, mtt4, mtt3, mtt2, mtt1, DataGridView1.Rows(f).Cells("Column10").Value(), DataGridView1.Rows(f).Cells("Column10").Value(), DataGridView1.Rows(f).Cells("Column7").Value(), DataGridView1.Rows(f).Cells("Column20").Value(), DataGridView1.Rows(f).Cells("Column7").Value(), DataGridView1.Rows(f).Cells("Column5").Value(), DataGridView1.Rows(f).Cells("Column19").Value(), DataGridView1.Rows(f).Cells("Column4").Value(), DataGridView1.Rows(f).Cells("Column14").Value(), DataGridView1.Rows(f).Cells("Column3").Value(), DataGridView1.Rows(f).Cells("Column13").Value(), DataGridView1.Rows(f).Cells("Column12").Value(), s77, DataGridView1.Rows(f).Cells("Column1").Value(), "رقم فاتورة المبيعات", TextBox4.Text.Trim())
                                ih = ih + 1
                            End If

                        End If
                    Next
                    ' ih counts only the lines inserted in this pass; merged lines are not
                    ' included.
                    Update_record8("caltevik", "tba18", ih)
                Else
                    For f = "0" To cr11
                        qq7 = DataGridView1.Rows(f).Cells("Column7").Value() - DataGridView1.Rows(f).Cells("Column8").Value()
                        hh6 = DataGridView1.Rows(f).Cells("Column4").Value() & " " & DataGridView1.Rows(f).Cells("Column3").Value
                        If bas136 = "0" Then
                            s77 = DataGridView1.Rows(f).Cells("Column2").Value
                        Else
                            s77 = DataGridView1.Rows(f).Cells("Column15").Value
                        End If
                        If kk3 = "0" Then
                            data_row = data_set3.Tables(0).Rows(kk3)

                            Insert_record_caltevik("caltevik", data_row("hamza1"), data_row("hamza2"), data_row("hamza3"), data_row("hamza4"), data_row("hamza5"), data_row("hamza6"), data_row("hamza7"), data_row("hamza8"), data_row("hamza9"), data_row("hamza10"), data_row("hamza11"), data_row("hamza12"), data_row("hamza13"), data_row("hamza14"), data_row("hamza15"), data_row("hamza16"), data_row("hamza17"), data_row("hamza18"), data_row("hamza19"), data_row("hamza20"), data_row("hamza21"), data_row("hamza22"), data_row("hamza23"), data_row("hamza24"), data_row("hamza25"), data_row("hamza26"), data_row("hamza27"), data_row("hamza28"), data_row("hamza29"), data_row("hamza30"), data_row("hamza31"), data_row("hamza32"), data_row("hamza33"), data_row("hamza34"), data_row("hamza35"), data_row("hamza36"), data_row("hamza37"), data_row("hamza38"), data_row("hamza39"), tarkhname, data_row("hamza41"), data_row("hamza42"), data_row("hamza43"), data_row("hamza44"), data_row("hamza45"), data_row("hamza46"), data_row("hamza47"), data_row("hamza48"), data_row("hamza49"), data_row("hamza50"), "", "", "", "", "", "", "", TextBox3.Text.Trim(), hh6, CDbl(qq7.ToString(countn)), bas60, bas59, mtt33, D_1, gg1, f4, f1, Label48.Text, TextBox6.Text.Trim(), TextBox17.Text.Trim(), h, ComboBox1.Text, TextBox3.Text.Trim(), fgu, bas420, TextBox2.Text.Trim(), mtt, mtt9, mtt8, gg3, mtt6, mtt5, mtt4, mtt3, mtt2, mtt1, DataGridView1.Rows(f).Cells("Column10").Value(), DataGridView1.Rows(f).Cells("Column10").Value(), DataGridView1.Rows(f).Cells("Column7").Value(), DataGridView1.Rows(f).Cells("Column20").Value(), DataGridView1.Rows(f).Cells("Column7").Value(), DataGridView1.Rows(f).Cells("Column5").Value(), DataGridView1.Rows(f).Cells("Column19").Value(), DataGridView1.Rows(f).Cells("Column4").Value(), DataGridView1.Rows(f).Cells("Column14").Value(), DataGridView1.Rows(f).Cells("Column3").Value(), DataGridView1.Rows(f).Cells("Column13").Value(), DataGridView1.Rows(f).Cells("Column12").Value(), s77, DataGridView1.Rows(f).Cells("Column1").Value())
                        Else
                            Insert_record_caltevik("caltevik", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", tarkhname, "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", TextBox3.Text.Trim(), hh6, CDbl(qq7.ToString(countn)), bas60, bas59, mtt33, D_1, gg1, f4, f1, Label48.Text, TextBox6.Text.Trim(), TextBox17.Text.Trim(), h, ComboBox1.Text, TextBox3.Text.Trim(), ToolStripTextBox1.Text, bas420, TextBox2.Text.Trim(), mtt, mtt9, mtt8, gg3, mtt6, mtt5, mtt4, mtt3, mtt2, mtt1, DataGridView1.Rows(f).Cells("Column10").Value(), DataGridView1.Rows(f).Cells("Column10").Value(), DataGridView1.Rows(f).Cells("Column7").Value(), DataGridView1.Rows(f).Cells("Column20").Value(), DataGridView1.Rows(f).Cells("Column7").Value(), DataGridView1.Rows(f).Cells("Column5").Value(), DataGridView1.Rows(f).Cells("Column19").Value(), DataGridView1.Rows(f).Cells("Column4").Value(), DataGridView1.Rows(f).Cells("Column14").Value(), DataGridView1.Rows(f).Cells("Column3").Value(), DataGridView1.Rows(f).Cells("Column13").Value(), DataGridView1.Rows(f).Cells("Column12").Value(), s77, DataGridView1.Rows(f).Cells("Column1").Value())
                        End If

                    Next
                End If

            End If


            If bas764 = "0" Then
                qr02()
            Else
                qr01()
            End If
            ' bas653 "1" lets bas764 pick the layout; bas764 "1" sets none, so lode_rep keeps
            ' whatever it already held.
            If bas653 = "1" Then
                If bas764 = "0" Then
                    lode_rep = "Report350.rdlc"
                ElseIf bas764 = "1" Then

                ElseIf bas764 = "2" Then

                    If bas431 = "2" Then
                        lode_rep = "Report73.rdlc"
                    ElseIf bas431 = "1" Then
                        If bas432 = "0" Then
                            If bas653 = "1" Then
                                lode_rep = "Report310.rdlc"
                            Else
                                lode_rep = "Report224.rdlc"
                            End If
                        ElseIf bas432 = "1" Then
                            lode_rep = "Report76.rdlc"
                        End If
                    ElseIf bas431 = 4 Then
                        lode_rep = "Report75.rdlc"
                    ElseIf bas431 = 6 Then
                        ' Layout 6 prints straight to the printer in portrait and sets no report
                        ' file; the preview below still opens.
                        PrintDocument1.DefaultPageSettings.Landscape = False
                        from_row = "0"
                        to_row = -1
                        PrintDocument1.Print()
                    Else
                        ' An unknown layout value is written back as 1/1, so later runs take the
                        ' Report76 path directly.
                        bas431 = "1"
                        bas432 = "1"
                        lode_rep = "Report76.rdlc"
                    End If

                End If
            Else

                If bas431 = "2" Then
                    lode_rep = "Report73.rdlc"
                ElseIf bas431 = "1" Then
                    If bas432 = "0" Then
                        If bas653 = "1" Then
                            lode_rep = "Report310.rdlc"
                        Else
                            lode_rep = "Report224.rdlc"
                        End If
                    ElseIf bas432 = "1" Then
                        lode_rep = "Report76.rdlc"
                    End If
                ElseIf bas431 = 4 Then
                    lode_rep = "Report75.rdlc"
                ElseIf bas431 = 6 Then
                    PrintDocument1.DefaultPageSettings.Landscape = False
                    from_row = "0"
                    to_row = -1
                    PrintDocument1.Print()
                Else
                    bas431 = "1"
                    bas432 = "1"
                    lode_rep = "Report76.rdlc"
                End If
            End If

            Dim frm As Form76
            frm = New Form76
            frm.Text = "معاينة فاتورة مرتجع نقطة بيع"
            frm.Width = 350
            frm.ShowDialog()


            ' Cleared only after the modal preview closes, so lode_rep stays set while the preview
            ' is shown; if an exception occurs, it is not cleared.
            lode_rep = ""
        Catch ex As Exception
            ' Rows already saved before a failing step stay saved; nothing here rolls them back.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2570")
        End Try
    End Sub
End Class
