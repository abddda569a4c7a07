' Supports a sales-invoice form. It recomputes a remaining amount from a typed value, re-prices or
' restamps the item grid when header selectors change, and switches the payment tab by payment
' type. It also moves logo and QR images between picture boxes and SQL Server tables. lode_hd1hd2
' fills PictureBox1, PictureBox6 and PictureBox3 from stored logos, and R_print_photo later saves
' those same boxes as JPEG bytes into hamzaphp or hamzaphp1, so the load has to run first for the
' print tables to receive the logos. Handlers share form-level flags such as bas62, close_lan and
' cr11, and delet_record2 and Update_20 replace the shared oCmd connection that Update_record8
' reuses.
Imports Microsoft.Reporting.WinForms
Imports System.IO
Imports System.Data.SqlClient
Imports System.Drawing.Imaging
Imports System.Security.Cryptography
Partial Public Class Form103
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Recomputes Label102 as Label99 minus the typed value. Example: Label99 "100" and TextBox16
    ''' "30" give 100 - 30 = 70 in Label102. If the typed value is above Label99, such as 150, the
    ''' box is reset to "0", ex keeps its default of 0 and Label102 shows 100.
    ''' </summary>
    Private Sub TextBox16_TextChanged(sender As Object, e As EventArgs) Handles TextBox16.TextChanged
        Try
            Dim least As Decimal
            Dim max As Decimal
            Dim ex As Decimal
            ' Empty labels are written back as "0" before conversion, so the Decimal conversion
            ' never sees an empty string.
            If Label99.Text = "" Then
                Label99.Text = "0"
                least = Label99.Text
            Else
                least = Label99.Text
            End If
            If Label102.Text = "" Then
                Label102.Text = "0"
                max = Label102.Text
            Else
                max = Label102.Text
            End If
            ' Assigning TextBox16.Text here raises TextChanged again, so this handler re-enters
            ' once with the "0" value.
            If TextBox16.Text = "" Then
                TextBox16.Text = "0"
                ex = TextBox16.Text
            Else
                ' The limit is checked against Label99, the starting amount, and not against the
                ' current remainder in Label102.
                If CDbl(TextBox16.Text.Trim) > CDbl(Label99.Text) Then
                    TextBox16.Text = "0"
                    TextBox16.Focus()
                Else
                    ex = Val(TextBox16.Text.Trim)
                End If
            End If
            ' The result is stored in max, so Label102's earlier value is read only to satisfy the
            ' empty check above and is then overwritten.
            max = least - ex

            ' The result is formatted with countn, converted back to a Double, and then implicitly
            ' converted to text for the label.
            Label102.Text = CDbl(max.ToString(countn))
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2580")

        End Try
    End Sub

    Private Sub Label40_Click(sender As Object, e As EventArgs) Handles Label40.Click
        Button2_Click(sender, e)
    End Sub

    Private Sub Button8_Click(sender As Object, e As EventArgs) Handles Button8.Click
        GroupBox22.Visible = False
        ' tajahl is set to "1" before the exit handlers run, and those handlers can read it during
        ' the calls.
        tajahl = "1"
        Call Process2_Exited(sender, e)
        If CheckBox3.Checked Then
            Call Process6_Exited(sender, e)
        End If
        ' After the calls, tajahl stays "1" only if it is still "1" and dkyf is also "1"; every
        ' other combination sets it to "0".
        If Not (tajahl = "1" And dkyf = "1") Then
            tajahl = "0"
        End If
        ' When clos1 is "0", the discount panel is closed: its fields are reset to zero and the
        ' grid is enabled again.
        If clos1 = "0" Then
            TextBox23.Text = ""
            Label99.Text = "0"
            Label102.Text = "0"
            TextBox16.Text = "0"
            Panel2.Visible = False
            DataGridView1.Enabled = True
        End If

    End Sub

    Private Sub ComboBox6_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox6.SelectedIndexChanged
        ' Re-pricing runs only when add_fa11 is not "0" and hoo1 is "1". With close_lan "1" or "3"
        ' the Arabic prompt appears, and only if msg1_103 is "1". With "2" the English prompt
        ' appears with no further flag. Any other close_lan value skips the prompt.
        If add_fa11 <> "0" Then
            If hoo1 = "1" Then
                If close_lan = "1" Or close_lan = "3" Then
                    If msg1_103 = "1" Then
                        ' Any answer other than No, including a closed dialog, proceeds with the
                        ' price update.
                        If MessageBox.Show("هل تريد تحديث اسعار المواد حسب السعر المختار؟", "تنبيه", MessageBoxButtons.YesNo) <> Windows.Forms.DialogResult.No Then
                            Call Lap_datagridveiw1()
                            ' Rows 0 through cr11 inclusive are re-priced, with cr11 read after
                            ' Lap_datagridveiw1 has run.
                            For i As Integer = "0" To cr11

                                ' Get_price_un receives each row's item cells, the customer text
                                ' and the chosen price type. Column7 is then filled from the
                                ' shared d_price value, so the call has to set d_price for that
                                ' row before the next line reads it.
                                Call Get_price_un(DataGridView1.Rows(i).Cells("Column2").Value, TextBox2.Text.Trim, ComboBox6.Text, DataGridView1.Rows(i).Cells("Column4").Value, DataGridView1.Rows(i).Cells("Column1").Value, DataGridView1.Rows(i).Cells("Column19").Value, i)
                                DataGridView1.Rows(i).Cells("Column7").Value = CDbl(d_price.ToString(countn))


                            Next
                            Call Refdata()
                        End If
                    End If

                ElseIf close_lan = "2" Then
                    If MessageBox.Show("Do you want to update the material prices?", "Warning", MessageBoxButtons.YesNo) <> Windows.Forms.DialogResult.No Then
                        Call Lap_datagridveiw1()
                        For i As Integer = "0" To cr11

                            Call Get_price_un(DataGridView1.Rows(i).Cells("Column2").Value, TextBox2.Text.Trim, ComboBox6.Text, DataGridView1.Rows(i).Cells("Column4").Value, DataGridView1.Rows(i).Cells("Column1").Value, DataGridView1.Rows(i).Cells("Column19").Value, i)
                            DataGridView1.Rows(i).Cells("Column7").Value = CDbl(d_price.ToString(countn))
                        Next
                        Call Refdata()
                    End If
                End If

                ' VB's And binds tighter than Or, so this reads as (no customer and Arabic
                ' customer option) or (no customer and English customer option). In either case
                ' the selector falls back to plain last-sale pricing in the current language.
                If TextBox2.Text.Trim = "" And ComboBox6.Text = "سعرآخر بيع للزبون" Or TextBox2.Text.Trim = "" And ComboBox6.Text = "Last sale customer" Then
                    If close_lan = "1" Or close_lan = "3" Then
                        ComboBox6.Text = "آخر بيع"
                    ElseIf close_lan = "2" Then
                        ComboBox6.Text = "Last sale"
                    End If

                End If
                ' The current cell moves to the first empty row, cr11 + 1, in Column1 when bas62
                ' is "1" and in Column2 otherwise. If that row does not exist, the empty Catch
                ' absorbs the exception and focus stays where it was.
                Try
                    If bas62 = "1" Then
                        Call Lap_datagridveiw1()
                        Me.DataGridView1.Select()
                        Me.DataGridView1.Focus()
                        Me.DataGridView1.CurrentCell = DataGridView1.Rows(cr11 + 1).Cells("Column1")

                    Else
                        Call Lap_datagridveiw1()
                        Me.DataGridView1.Select()
                        Me.DataGridView1.Focus()
                        Me.DataGridView1.CurrentCell = DataGridView1.Rows(cr11 + 1).Cells("Column2")

                    End If
                Catch ex As Exception

                End Try
                hoo1 = "1"
            End If
        End If
    End Sub

    Private Sub Button9_Click(sender As Object, e As EventArgs) Handles Button9.Click
        GroupBox22.Visible = False
        Me.DataGridView1.Focus()
    End Sub

    ''' <summary>
    ''' Each of the three blocks loads an image only when exactly one row matches (kk4 = Rows.Count
    ''' - 1 = 0). With zero or several rows, the picture box is cleared.
    ''' </summary>
    Public Sub lode_hd1hd2(ByVal t1 As String)
        ' ser_read becomes True only after both the photo bytes and the serial are read. On an
        ' error, the row is therefore deleted only when the image bytes failed to decode, not when
        ' the query failed.
        Dim ser_read As Boolean = False
        Try
            strSQL4 = "select * from hamzaph where txt = @txt "
            data_adapter4 = New SqlClient.SqlDataAdapter(strSQL4, CSUD)
            ' A Nothing t1 is sent as an empty string, which matches only rows whose txt is empty.
            data_adapter4.SelectCommand.Parameters.AddWithValue("@txt", If(t1, ""))
            data_set4 = New DataSet
            data_adapter4.Fill(data_set4)
            kk4 = data_set4.Tables(0).Rows.Count - 1
            If kk4 = "0" Then
                Dim byteArray() As Byte
                byteArray = data_set4.Tables(0).Rows(kk4).Item("photo")
                Erorr_ser = data_set4.Tables(0).Rows(kk4).Item("serial")
                ser_read = True
                Dim ms As New System.IO.MemoryStream(byteArray)
                PictureBox1.Image = System.Drawing.Image.FromStream(ms)
            Else
                PictureBox1.Image = Nothing
            End If
        Catch ex As Exception
            MsgBox("هناك خطأ في صورة شعار فاتورة مبيعات الرجاء اعادة حفظها من معالج التقارير لوحة التحكم", MsgBoxStyle.Exclamation, "تنبيه")
            ' The bad row is deleted by its serial so the message does not return on the next
            ' load; the user must then save the logo again.
            If ser_read Then delet_record2("hamzaph", "serial", Erorr_ser)
        End Try
        ser_read = False
        Try
            ' This block looks up a fixed txt value, independent of t1, and fills PictureBox6.
            strSQL4 = "select * from hamzaph where txt = 'فاتورة نقطة بيع' "
            data_adapter4 = New SqlClient.SqlDataAdapter(strSQL4, CSUD)
            data_set4 = New DataSet
            data_adapter4.Fill(data_set4)
            kk4 = data_set4.Tables(0).Rows.Count - 1
            If kk4 = "0" Then
                Dim byteArray() As Byte
                byteArray = data_set4.Tables(0).Rows(kk4).Item("photo")
                Erorr_ser = data_set4.Tables(0).Rows(kk4).Item("serial")
                ser_read = True
                Dim ms As New System.IO.MemoryStream(byteArray)
                PictureBox6.Image = System.Drawing.Image.FromStream(ms)
            Else
                PictureBox6.Image = Nothing
            End If
        Catch ex As Exception
            MsgBox("هناك خطأ في صورة شعار فاتورة نقطة بيع الرجاء اعادة حفظها من معالج التقارير لوحة التحكم", MsgBoxStyle.Exclamation, "تنبيه")
            If ser_read Then delet_record2("hamzaph", "serial", Erorr_ser)
        End Try
        ser_read = False
        Try
            ' The third logo, from hamzaph1 into PictureBox3, is loaded only when bas733 is "2".
            ' Otherwise PictureBox3 keeps whatever image it already had.
            If bas733 = "2" Then
                strSQL4 = "select * from hamzaph1 where txt = @txt "
                data_adapter4 = New SqlClient.SqlDataAdapter(strSQL4, CSUD)
                data_adapter4.SelectCommand.Parameters.AddWithValue("@txt", If(t1, ""))
                data_set4 = New DataSet
                data_adapter4.Fill(data_set4)
                kk4 = data_set4.Tables(0).Rows.Count - 1
                If kk4 = "0" Then
                    Dim byteArray() As Byte
                    byteArray = data_set4.Tables(0).Rows(kk4).Item("photo")
                    Erorr_ser = data_set4.Tables(0).Rows(kk4).Item("serial")
                    ser_read = True
                    Dim ms As New System.IO.MemoryStream(byteArray)
                    PictureBox3.Image = System.Drawing.Image.FromStream(ms)
                Else
                    PictureBox3.Image = Nothing
                End If
            End If
        Catch ex As Exception
            MsgBox("الرجاء التحقق من شعار الفاتورة في لوحة التحكم معالج التقارير", MsgBoxStyle.Exclamation, "تنبيه")
            If ser_read Then delet_record2("hamzaph1", "serial", Erorr_ser)
        End Try

    End Sub
    ''' <summary>
    ''' table_name and t1 are inserted into the SQL text as identifiers, and only the match value t2
    ''' is a parameter. Every row whose t1 column equals t2 is deleted.
    ''' </summary>
    Public Sub delet_record2(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String)
        ' Replaces the form's shared oCmd and its connection, which Update_record8 later opens
        ' without creating its own.
        oCmd = New SqlClient.SqlCommand
        oCmd.Connection = New SqlClient.SqlConnection(CSUD)
        Dim tss As String = "delete from " + table_name + " where " + t1 + " = @t2 "
        Dim session As New SqlClient.SqlCommand(tss, oCmd.Connection)
        session.Parameters.AddWithValue("@t2", If(t2, ""))
        Try
            oCmd.Connection.Open()
            session.ExecuteNonQuery()
        Catch er As Exception
            MsgBox(er.Message, MsgBoxStyle.Exclamation, "DorroRio - A5429")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' If PictureBox4 has no image, the method returns and nothing is inserted. Otherwise the image
    ''' is stored as JPEG bytes in a new hamzaphp row, and earlier rows are not removed.
    ''' </summary>
    Public Sub R_print_photo1(ByVal r_photo As String)

        Try
            Dim stream As New MemoryStream()
            If (PictureBox4.Image Is Nothing) Then
                Return
            End If
            PictureBox4.Image.Save(stream, System.Drawing.Imaging.ImageFormat.Jpeg)
            Dim pic As Byte() = stream.ToArray()
            stream.Close()
            Using thecon As New SqlConnection(CSUD)
            Dim thecmd As New SqlCommand
            Dim sql As String = "INSERT INTO hamzaphp(Photo)VALUES (@Photo)"
            Dim thecmd1 As New SqlCommand(sql, thecon)
            thecmd1.Parameters.Add(New SqlParameter("@Photo", SqlDbType.Image)).Value = pic
            thecon.Open()
            thecmd1.ExecuteNonQuery()
            thecon.Close()
            End Using
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A5353")
        End Try
    End Sub

    ''' <summary>
    ''' Before the image check, the existing QR rows whose taa03 equals the serial are passed to
    ''' Delet_record92. That step therefore runs even when the method returns early without
    ''' inserting.
    ''' </summary>
    Public Sub R_print_photoQR(ByVal r_photo As String)

        Try
            Dim rem1 As String = ToolStripTextBox1.Text.Trim
            Dim rem2 As String = ToolStripComboBox2.Text.Trim
            Dim serial As String = tarkhname
            Call Delet_record92("drarador_phqr", "taa03", serial)

            Dim conn As SqlConnection = Nothing

            Dim stream As New MemoryStream()
            ' When Print_b is 2, the QR comes from PictureBox8; otherwise it comes from
            ' PictureBox7. Either is saved as PNG, and a missing image ends the method with no
            ' insert.
            If Print_b = 2 Then
                If (PictureBox8.Image Is Nothing) Then
                    Return
                End If
                PictureBox8.Image.Save(stream, System.Drawing.Imaging.ImageFormat.Png)
            Else

                If (PictureBox7.Image Is Nothing) Then
                    Return
                End If
                PictureBox7.Image.Save(stream, System.Drawing.Imaging.ImageFormat.Png)
            End If

            Dim pic As Byte() = stream.ToArray()
            conn = New SqlConnection(CSUD)
            ' The new row pairs the image with the two toolstrip note fields and the serial, so a
            ' later lookup by taa03 finds this print's QR.
            Dim cmd As SqlCommand = New SqlCommand("INSERT INTO drarador_phqr (photo,taa01,taa02,taa03) VALUES ( @Image,@taa01,@taa02,@taa03)", conn)
            Dim IMG As SqlParameter = New SqlParameter("@Image", SqlDbType.Image, pic.Length)
            IMG.Value = pic
            cmd.Parameters.Add(IMG)
            cmd.Parameters.AddWithValue("@taa01", If(rem1, ""))
            cmd.Parameters.AddWithValue("@taa02", If(rem2, ""))
            cmd.Parameters.AddWithValue("@taa03", If(serial, ""))
            Try
                conn.Open()
                cmd.ExecuteNonQuery()
            Finally
                conn.Close()
            End Try

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A5353")
        End Try
    End Sub


    Public Sub R_print_photo(ByVal r_photo As String)
        ' PRLOG selects the logo layout. With 1, PictureBox1 goes to hamzaphp, and PictureBox3
        ' goes to hamzaphp1 when bas733 is "2". With 2, PictureBox6 goes to hamzaphp. Any other
        ' value writes nothing.
        If PRLOG = 1 Then
            Try
                Delet_hamzaphp("hamzaphp")
                Dim stream As New MemoryStream()
                ' This Return leaves the whole method, so when PictureBox1 is empty the hamzaphp1
                ' block below is skipped as well.
                If (PictureBox1.Image Is Nothing) Then
                    Return
                End If
                PictureBox1.Image.Save(stream, System.Drawing.Imaging.ImageFormat.Jpeg)
                Dim pic As Byte() = stream.ToArray()
                stream.Close()
                Dim thecon As New SqlConnection(CSUD)
                Dim thecmd As New SqlCommand
                Dim sql As String = "INSERT INTO hamzaphp(Photo)VALUES (@Photo)"
                Dim thecmd1 As New SqlCommand(sql, thecon)
                thecmd1.Parameters.Add(New SqlParameter("@Photo", SqlDbType.Image)).Value = pic
                Try
                    thecon.Open()
                    thecmd1.ExecuteNonQuery()
                Finally
                    thecon.Close()
                End Try
            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A5208")
            End Try
            Try
                If bas733 = "2" Then
                    Delet_hamzaphp("hamzaphp1")
                    Dim stream As New MemoryStream()
                    ' Unlike PictureBox1, an empty PictureBox3 does not stop the insert. The
                    ' stream stays empty, and a zero-length byte array is stored.
                    If (PictureBox3.Image IsNot Nothing) Then
                        PictureBox3.Image.Save(stream, System.Drawing.Imaging.ImageFormat.Jpeg)
                    End If
                    Dim pic As Byte() = stream.ToArray()
                    stream.Close()
                    Dim thecon As New SqlConnection(CSUD)
                    Dim thecmd As New SqlCommand
                    Dim sql As String = "INSERT INTO hamzaphp1(Photo)VALUES (@Photo)"
                    Dim thecmd1 As New SqlCommand(sql, thecon)
                    thecmd1.Parameters.Add(New SqlParameter("@Photo", SqlDbType.Image)).Value = pic
                    Try
                        thecon.Open()
                        thecmd1.ExecuteNonQuery()
                    Finally
                        thecon.Close()
                    End Try
                End If
            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A5188")
            End Try

        ElseIf PRLOG = 2 Then
            Try
                Delet_hamzaphp("hamzaphp")
                Dim stream As New MemoryStream()
                ' An empty PictureBox6 likewise stores a zero-length photo instead of skipping the
                ' insert.
                If (PictureBox6.Image IsNot Nothing) Then
                    PictureBox6.Image.Save(stream, System.Drawing.Imaging.ImageFormat.Jpeg)
                End If
                Dim pic As Byte() = stream.ToArray()
                stream.Close()
                Dim thecon As New SqlConnection(CSUD)
                Dim thecmd As New SqlCommand
                Dim sql As String = "INSERT INTO hamzaphp(Photo)VALUES (@Photo)"
                Dim thecmd1 As New SqlCommand(sql, thecon)
                thecmd1.Parameters.Add(New SqlParameter("@Photo", SqlDbType.Image)).Value = pic
                Try
                    thecon.Open()
                    thecmd1.ExecuteNonQuery()
                Finally
                    thecon.Close()
                End Try
            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A5207")
            End Try
        End If

    End Sub

    ''' <summary>
    ''' Only this print's rows (hamza40 = tarkhname) are updated. This method does not create
    ''' oCmd.Connection; it must already be set, as delet_record2 and Update_20 do.
    ''' </summary>
    Public Sub Update_record8(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String)
        ' t1 is a column name placed into the SQL text, and its new value is passed as @t2.
        Dim sss As String = "update " + table_name + " set " + t1 + " = @t2 where hamza40 = @hamza40 "
        Dim session As New SqlClient.SqlCommand(sss, oCmd.Connection)
        session.Parameters.AddWithValue("@t2", If(t2, ""))
        session.Parameters.AddWithValue("@hamza40", If(tarkhname, ""))
        Try
            oCmd.Connection.Open()
            session.ExecuteNonQuery()
        Catch er As Exception
            MsgBox(er.Message, MsgBoxStyle.Exclamation, "DorroRio - A2502")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' The updated columns are fixed. tba46, tba9 and tba38 receive t2, t3 and t4 on rows where
    ''' tba49 equals t1, so the key is the first argument even though it is bound last.
    ''' </summary>
    Public Sub Update_20(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String)
        ' Replaces the shared oCmd with a new command and connection, like delet_record2.
        oCmd = New SqlClient.SqlCommand
        oCmd.Connection = New SqlClient.SqlConnection(CSUD)
        Dim tss As String = "update " + table_name + " set " + "tba46" + " = @t2, " + "tba9" + " = @t3, " + "tba38" + " = @t4 where " + "tba49" + " = @t1"

        Dim session As New SqlClient.SqlCommand(tss, oCmd.Connection)
        session.Parameters.AddWithValue("@t2", If(t2, ""))
        session.Parameters.AddWithValue("@t3", If(t3, ""))
        session.Parameters.AddWithValue("@t4", If(t4, ""))
        session.Parameters.AddWithValue("@t1", If(t1, ""))
        Try
            oCmd.Connection.Open()
            session.ExecuteNonQuery()
        Catch er As Exception
            MsgBox(er.Message, MsgBoxStyle.Exclamation, "DorroRio - A2587")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub

    Private Sub ComboBox2_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox2.SelectedIndexChanged

        Call Lap_datagridveiw1()

        ' When both per-row columns are hidden, the grid cannot be edited there. Every row, 0
        ' through cr11, then takes its Column11 and Column18 values from ComboBox2 and ComboBox13.
        If Column11.Visible = False And Column18.Visible = False Then
            For i As Integer = "0" To cr11

                DataGridView1.Rows(i).Cells("Column11").Value = ComboBox2.Text
                DataGridView1.Rows(i).Cells("Column18").Value = ComboBox13.Text
            Next
        End If
        Try
            If bas62 = "1" Then
                Call Lap_datagridveiw1()
                Me.DataGridView1.Select()
                Me.DataGridView1.Focus()
                Me.DataGridView1.CurrentCell = DataGridView1.Rows(cr11 + 1).Cells("Column1")

            Else
                Call Lap_datagridveiw1()
                Me.DataGridView1.Select()
                Me.DataGridView1.Focus()
                Me.DataGridView1.CurrentCell = DataGridView1.Rows(cr11 + 1).Cells("Column2")

            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub ComboBox13_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox13.SelectedIndexChanged

        ' Same copy as in ComboBox2's handler, kept here so that changing either selector updates
        ' both hidden columns. This handler does not move the current cell.
        If Column11.Visible = False And Column18.Visible = False Then
            Call Lap_datagridveiw1()
            For i As Integer = "0" To cr11

                DataGridView1.Rows(i).Cells("Column11").Value = ComboBox2.Text
                DataGridView1.Rows(i).Cells("Column18").Value = ComboBox13.Text
            Next
        End If


    End Sub

    Private Sub ComboBox1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox1.SelectedIndexChanged

        Try

            Try
                If bas62 = "1" Then
                    Call Lap_datagridveiw1()
                    Me.DataGridView1.Select()
                    Me.DataGridView1.Focus()
                    Me.DataGridView1.CurrentCell = DataGridView1.Rows(cr11 + 1).Cells("Column1")

                Else
                    Call Lap_datagridveiw1()
                    Me.DataGridView1.Select()
                    Me.DataGridView1.Focus()
                    Me.DataGridView1.CurrentCell = DataGridView1.Rows(cr11 + 1).Cells("Column2")

                End If
            Catch ex As Exception

            End Try

            ' The payment type is matched in both its Arabic and English labels. Credit and cash
            ' hide the card tab; card shows and selects it.
            If ComboBox1.Text = "آجل" Or ComboBox1.Text = "Credit" Then
                ToolStripButton10.Enabled = True
                TabItem2.Visible = False
            ElseIf ComboBox1.Text = "نقدي" Or ComboBox1.Text = "Cash" Then
                ToolStripButton10.Enabled = True
                TabItem2.Visible = False
            ElseIf ComboBox1.Text = "بطاقة" Or ComboBox1.Text = "Card" Then
                ToolStripButton10.Enabled = True
                TabItem2.Visible = True
                TabControl1.SelectedTab = TabItem2
                ' On a card payment with Label91 at zero, TextBox22 is filled with the value from
                ' TextBox17. The second entry of ComboBox12 is chosen if more than one exists, and
                ' focus moves to TextBox9.
                If Val(Label91.Text) = "0" Then
                    TextBox22.Text = Val(TextBox17.Text)
                    If ComboBox12.Items.Count > 1 Then ComboBox12.Text = ComboBox12.Items(1).ToString
                    TextBox9.Select()
                    TextBox9.Focus()
                End If

            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4494")
        End Try
    End Sub

    Private Sub ComboBox4_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox4.SelectedIndexChanged

        Try
            If bas62 = "1" Then
                Call Lap_datagridveiw1()
                Me.DataGridView1.Select()
                Me.DataGridView1.Focus()
                Me.DataGridView1.CurrentCell = DataGridView1.Rows(cr11 + 1).Cells("Column1")

            Else
                Call Lap_datagridveiw1()
                Me.DataGridView1.Select()
                Me.DataGridView1.Focus()
                Me.DataGridView1.CurrentCell = DataGridView1.Rows(cr11 + 1).Cells("Column2")

            End If
        Catch ex As Exception

        End Try

        ' ComboBox4 and ComboBox18 copy their text to each other so that both selectors show the
        ' same choice.
        ComboBox18.Text = ComboBox4.Text

    End Sub

    Private Sub ComboBox18_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox18.SelectedIndexChanged
        ComboBox4.Text = ComboBox18.Text
    End Sub

    Private Sub ToolStripMenuItem27_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem27.Click
        TextBox17.Select()
        TextBox17.Focus()
    End Sub


End Class
