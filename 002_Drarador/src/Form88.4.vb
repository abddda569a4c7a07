' Resets the form to a blank new record, fills a five-level lookup table on demand, and keeps a
' running total label in step with two input boxes. The toolbar handler reads the last row of qq1
' to pick the next number, then clears or defaults every field, picture and flag and moves focus
' to the first input. chekcmo walks the five combo boxes level by level, checks qq2 for each
' prefix and calls insert_rec to add any that are missing. The adapters, datasets and row counters
' these methods fill are not local, so their last values stay visible after each call.
Imports System.Data.SqlClient
Imports DevComponents.DotNetBar

Partial Public Class Form88
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Starts a new record: the next number is the last row's taa01 plus one. If that row holds
    ''' "17", Val gives 17 and Label8 shows 18. If qq1 is empty, Label8 shows 1. Non-numeric text
    ''' makes Val return 0, which also gives 1.
    ''' </summary>
    Private Sub ToolStripButton1_Click(sender As Object, e As EventArgs) Handles ToolStripButton1.Click
        Try
            lode_city()
            strSQL2 = "select * from qq1 order by taa01"
            data_adapter2 = New SqlDataAdapter(strSQL2, CSUD)
            data_set2 = New DataSet
            data_adapter2.Fill(data_set2)
            ' Index of the last row, or -1 when the query returns nothing. The If below tests this
            ' to tell the two cases apart.
            kk2 = data_set2.Tables(0).Rows.Count - 1
            If kk2 >= 0 Then
                data_row2 = data_set2.Tables(0).Rows(kk2)
                nnb = Val(data_row2("taa01"))
                nnb = nnb + 1
            Else
                nnb = 1
            End If
            Label8.Text = nnb
            ComboBox5.Text = ""
            ComboBox7.Text = ""
            ComboBox8.Text = ""
            ComboBox9.Text = ""
            ComboBox10.Text = ""
            ' These two combos get their default choice text back instead of being blanked, so a
            ' new record starts pre-set.
            ComboBox4.Text = "عقار سكني"
            ComboBox11.Text = "بيع"
            TextBox52.Text = ""
            TextBox82.Text = ""
            TextBox83.Text = ""
            TextBox1.Text = ""
            TextBox15.Text = ""
            TextBox176.Text = ""
            Label6.BackColor = Color.Transparent
            ListView1.Items.Clear()
            TextBox16.Text = ""
            TextBox79.Text = ""
            TextBox80.Text = ""
            TextBox81.Text = ""
            RadioButton11.Checked = True
            ' Clearing TextBox91 and TextBox104 raises their TextChanged handlers when the text
            ' actually changes. That resets TextBox84 and Label9 to 0.
            TextBox91.Text = ""
            TextBox104.Text = ""
            ' These numeric boxes restart at "0", and TextBox98 restarts at "24", instead of being
            ' left empty.
            TextBox100.Text = "0"
            TextBox73.Text = "0"
            TextBox99.Text = "0"
            TextBox98.Text = "24"
            TextBox97.Text = "0"
            TextBox96.Text = ""
            TextBox46.Text = ""
            TextBox64.Text = ""
            TextBox6.Text = ""
            TextBox63.Text = ""
            TextBox62.Text = ""
            TextBox61.Text = ""
            TextBox60.Text = ""
            TextBox59.Text = ""
            TextBox2.Text = ""
            TextBox58.Text = ""
            TextBox57.Text = ""
            TextBox47.Text = ""
            TextBox48.Text = ""
            TextBox49.Text = ""
            TextBox50.Text = ""
            TextBox45.Text = ""
            TextBox43.Text = ""
            TextBox65.Text = ""
            TextBox66.Text = ""
            TextBox67.Text = ""
            TextBox69.Text = ""
            TextBox68.Text = ""
            TextBox38.Text = ""
            TextBox42.Text = ""
            TextBox44.Text = ""
            TextBox37.Text = ""
            TextBox71.Text = ""
            TextBox70.Text = ""
            TextBox72.Text = ""
            TextBox3.Text = ""
            TextBox4.Text = ""
            TextBox41.Text = ""
            TextBox56.Text = ""
            TextBox109.Text = ""
            TextBox27.Text = ""
            TextBox108.Text = ""
            RadioButton8.Checked = True
            TextBox107.Text = ""
            TextBox106.Text = ""
            TextBox105.Text = ""
            TextBox103.Text = ""
            TextBox31.Text = ""
            TextBox101.Text = ""
            TextBox95.Text = ""
            TextBox19.Text = ""
            TextBox18.Text = ""
            TextBox17.Text = ""
            TextBox94.Text = ""
            TextBox93.Text = ""
            TextBox55.Text = ""
            TextBox54.Text = ""
            TextBox53.Text = ""
            TextBox36.Text = ""
            TextBox102.Text = ""
            TextBox35.Text = ""
            TextBox110.Text = ""
            TextBox92.Text = ""
            TextBox112.Text = ""
            TextBox20.Text = ""
            TextBox111.Text = ""
            TextBox21.Text = ""
            TextBox90.Text = ""
            TextBox34.Text = ""
            TextBox33.Text = ""
            TextBox32.Text = ""
            TextBox30.Text = ""
            TextBox29.Text = ""
            TextBox22.Text = ""
            TextBox23.Text = ""
            TextBox140.Text = ""
            TextBox152.Text = ""
            TextBox127.Text = ""
            TextBox151.Text = ""
            TextBox147.Text = ""
            TextBox131.Text = ""
            RadioButton5.Checked = True
            TextBox119.Text = ""
            TextBox146.Text = ""
            TextBox118.Text = ""
            TextBox117.Text = ""
            TextBox148.Text = ""
            TextBox144.Text = ""
            TextBox145.Text = ""
            TextBox143.Text = ""
            TextBox150.Text = ""
            TextBox139.Text = ""
            TextBox149.Text = ""
            TextBox138.Text = ""
            TextBox116.Text = ""
            TextBox137.Text = ""
            TextBox115.Text = ""
            TextBox136.Text = ""
            TextBox114.Text = ""
            TextBox135.Text = ""
            TextBox113.Text = ""
            TextBox142.Text = ""
            TextBox121.Text = ""
            TextBox120.Text = ""
            TextBox141.Text = ""
            TextBox130.Text = ""
            TextBox129.Text = ""
            TextBox134.Text = ""
            TextBox133.Text = ""
            TextBox122.Text = ""
            TextBox132.Text = ""
            TextBox128.Text = ""
            TextBox23.Text = ""
            TextBox126.Text = ""
            TextBox125.Text = ""
            TextBox124.Text = ""
            TextBox123.Text = ""
            TextBox9.Text = ""
            TextBox10.Text = ""
            TextBox11.Text = ""
            TextBox12.Text = ""
            TextBox13.Text = ""
            TextBox174.Text = ""
            TextBox182.Text = ""
            TextBox158.Text = ""
            TextBox157.Text = ""
            TextBox162.Text = ""
            TextBox159.Text = ""
            TextBox183.Text = ""
            TextBox180.Text = ""
            TextBox165.Text = ""
            TextBox181.Text = ""
            TextBox179.Text = ""
            TextBox178.Text = ""
            TextBox177.Text = ""
            TextBox173.Text = ""
            TextBox172.Text = ""
            Label175.Text = ""
            Label180.Text = ""
            TextBox168.Text = ""
            TextBox160.Text = ""
            TextBox153.Text = ""
            TextBox167.Text = ""
            TextBox166.Text = ""
            TextBox155.Text = ""
            TextBox154.Text = ""
            TextBox89.Text = ""
            TextBox156.Text = ""
            TextBox163.Text = ""
            TextBox164.Text = ""
            TextBox161.Text = ""
            TextBox88.Text = ""
            TextBox87.Text = ""
            TextBox86.Text = ""
            TextBox85.Text = ""
            Label190.Text = ""
            Label184.Text = ""
            TextBox14.Text = ""
            TextBox78.Text = ""
            TextBox5.Text = ""
            TextBox7.Text = ""
            TextBox8.Text = ""
            TextBox39.Text = ""
            TextBox77.Text = ""
            TextBox76.Text = ""
            TextBox75.Text = ""
            TextBox74.Text = ""
            TextBox40.Text = ""
            TextBox28.Text = ""
            TextBox26.Text = ""
            TextBox25.Text = ""
            TextBox24.Text = ""
            ' The file name is appended straight onto pp1, so pp1 must already end with a path
            ' separator for the path to resolve.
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
            ' PictureBox11 is emptied instead of receiving the placeholder image the others get.
            PictureBox11.Image = Nothing
            ' All nine flags go back to "n" together with the picture reset.
            picok = "n"
            picok1 = "n"
            picok2 = "n"
            picok3 = "n"
            picok4 = "n"
            picok5 = "n"
            picok6 = "n"
            picok7 = "n"
            picok8 = "n"
            ComboBox3.Text = "عقار سكني"
            ComboBox15.Text = "بيع"
            DateTimePicker1.Value = Now
            ' Switching the tab before selecting TextBox52 lets the focus land on a visible
            ' control.
            TabControl3.SelectedTab = TabItem4
            TextBox52.Select()
        Catch ex As Exception
            ' Any exception stops the reset where it occurred, so the fields after that point keep
            ' their old values.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2294")
        End Try
    End Sub
    ''' <summary>
    ''' Ensures qq2 has one row for each prefix of the five combo values, with taa12 holding the
    ''' prefix length from 1 to 5. For example, with ComboBox5 "A" and ComboBox7 "B", level 1 looks
    ''' for taa01='A' with taa12=1. Level 2 looks for 'A','B' with taa12=2. Levels 3 to 5 match
    ''' empty strings in the remaining columns. Each missing row is inserted. The levels run in
    ''' order, so a parent row is written before its children.
    ''' </summary>
    Sub chekcmo()
        Try
            strSQL3 = "select * from qq2 where taa01 = @taa01 and taa12 = 1"
            data_adapter3 = New SqlDataAdapter(strSQL3, CSUD)
            ' Trim makes values that differ only by surrounding spaces match the same row. The
            ' inserts below use the same trimmed text, so lookups and inserts stay consistent.
            data_adapter3.SelectCommand.Parameters.AddWithValue("@taa01", ComboBox5.Text.Trim)
            data_set3 = New DataSet
            data_adapter3.Fill(data_set3)
            kk3 = data_set3.Tables(0).Rows.Count - 1
            ' No matching row at this level. A row is added whose unused columns hold empty
            ' strings, so later lookups with empty combo text find it.
            If kk3 < 0 Then
                ' The trailing level number is an integer passed to a String parameter, so it
                ' arrives as "1".
                insert_rec("qq2", ComboBox5.Text.Trim, "", "", "", "", "", "", "", "", "", "", 1)
            End If
            ''''''''''''''''''''''''''''''''''''''''''''''''''
            strSQL3 = "select * from qq2 where taa01 = @taa01 and taa02 = @taa02 and taa12 = 2"
            data_adapter3 = New SqlDataAdapter(strSQL3, CSUD)
            data_adapter3.SelectCommand.Parameters.AddWithValue("@taa01", ComboBox5.Text.Trim)
            data_adapter3.SelectCommand.Parameters.AddWithValue("@taa02", ComboBox7.Text.Trim)
            data_set3 = New DataSet
            data_adapter3.Fill(data_set3)
            kk3 = data_set3.Tables(0).Rows.Count - 1
            ' Same test for level 2; at this level the match also depends on ComboBox7.
            If kk3 < 0 Then
                insert_rec("qq2", ComboBox5.Text.Trim, ComboBox7.Text.Trim, "", "", "", "", "", "", "", "", "", 2)
            End If
            ''''''''''''''''''''''''''''''''''''''''''''''''''
            strSQL3 = "select * from qq2 where taa01 = @taa01 and taa02 = @taa02 and taa03 = @taa03 and taa12 = 3"
            data_adapter3 = New SqlDataAdapter(strSQL3, CSUD)
            data_adapter3.SelectCommand.Parameters.AddWithValue("@taa01", ComboBox5.Text.Trim)
            data_adapter3.SelectCommand.Parameters.AddWithValue("@taa02", ComboBox7.Text.Trim)
            data_adapter3.SelectCommand.Parameters.AddWithValue("@taa03", ComboBox8.Text.Trim)
            data_set3 = New DataSet
            data_adapter3.Fill(data_set3)
            kk3 = data_set3.Tables(0).Rows.Count - 1
            If kk3 < 0 Then
                insert_rec("qq2", ComboBox5.Text.Trim, ComboBox7.Text.Trim, ComboBox8.Text.Trim, "", "", "", "", "", "", "", "", 3)
            End If
            ''''''''''''''''''''''''''''''''''''''''''''''''''
            strSQL3 = "select * from qq2 where taa01 = @taa01 and taa02 = @taa02 and taa03 = @taa03 and taa04 = @taa04 and taa12 = 4"
            data_adapter3 = New SqlDataAdapter(strSQL3, CSUD)
            data_adapter3.SelectCommand.Parameters.AddWithValue("@taa01", ComboBox5.Text.Trim)
            data_adapter3.SelectCommand.Parameters.AddWithValue("@taa02", ComboBox7.Text.Trim)
            data_adapter3.SelectCommand.Parameters.AddWithValue("@taa03", ComboBox8.Text.Trim)
            data_adapter3.SelectCommand.Parameters.AddWithValue("@taa04", ComboBox9.Text.Trim)
            data_set3 = New DataSet
            data_adapter3.Fill(data_set3)
            kk3 = data_set3.Tables(0).Rows.Count - 1
            If kk3 < 0 Then
                insert_rec("qq2", ComboBox5.Text.Trim, ComboBox7.Text.Trim, ComboBox8.Text.Trim, ComboBox9.Text.Trim, "", "", "", "", "", "", "", 4)
            End If
            ''''''''''''''''''''''''''''''''''''''''''''''''''
            strSQL3 = "select * from qq2 where taa01 = @taa01 and taa02 = @taa02 and taa03 = @taa03 and taa04 = @taa04 and taa05 = @taa05 and taa12 = 5"
            data_adapter3 = New SqlDataAdapter(strSQL3, CSUD)
            data_adapter3.SelectCommand.Parameters.AddWithValue("@taa01", ComboBox5.Text.Trim)
            data_adapter3.SelectCommand.Parameters.AddWithValue("@taa02", ComboBox7.Text.Trim)
            data_adapter3.SelectCommand.Parameters.AddWithValue("@taa03", ComboBox8.Text.Trim)
            data_adapter3.SelectCommand.Parameters.AddWithValue("@taa04", ComboBox9.Text.Trim)
            data_adapter3.SelectCommand.Parameters.AddWithValue("@taa05", ComboBox10.Text.Trim)
            data_set3 = New DataSet
            data_adapter3.Fill(data_set3)
            kk3 = data_set3.Tables(0).Rows.Count - 1
            If kk3 < 0 Then
                insert_rec("qq2", ComboBox5.Text.Trim, ComboBox7.Text.Trim, ComboBox8.Text.Trim, ComboBox9.Text.Trim, ComboBox10.Text.Trim, "", "", "", "", "", "", 5)
            End If
        Catch ex As Exception
            ' insert_rec handles its own errors. So only query failures reach this handler, and
            ' they skip the remaining levels. Rows already inserted stay in place.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2523")
        End Try
    End Sub
    ''' <summary>
    ''' Inserts one row of twelve values by position. The target table must have exactly twelve
    ''' columns, in this order. The table name is placed into the command text, while every value is
    ''' sent as a parameter.
    ''' </summary>
    Sub insert_rec(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String _
                   , ByVal t3 As String, ByVal t4 As String _
                   , ByVal t5 As String, ByVal t6 As String _
                   , ByVal t7 As String, ByVal t8 As String _
                   , ByVal t9 As String, ByVal t10 As String, ByVal t11 As String, ByVal t12 As String)
        ' oCmd only carries the connection. The separate command object below is the one that
        ' executes.
        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSUD)
        Dim command As SqlCommand = New SqlCommand("", oCmd.Connection)
        Try
            oCmd.Connection.Open()
            command.CommandText = "insert into " & table_name & " values ( @t1,@t2,@t3,@t4,@t5,@t6,@t7,@t8,@t9,@t10,@t11,@t12)"
            ' If(t, "") turns a Nothing argument into an empty string, so every parameter has a
            ' value and none is sent as missing.
            command.Parameters.AddWithValue("@t1", If(t1, ""))
            command.Parameters.AddWithValue("@t2", If(t2, ""))
            command.Parameters.AddWithValue("@t3", If(t3, ""))
            command.Parameters.AddWithValue("@t4", If(t4, ""))
            command.Parameters.AddWithValue("@t5", If(t5, ""))
            command.Parameters.AddWithValue("@t6", If(t6, ""))
            command.Parameters.AddWithValue("@t7", If(t7, ""))
            command.Parameters.AddWithValue("@t8", If(t8, ""))
            command.Parameters.AddWithValue("@t9", If(t9, ""))
            command.Parameters.AddWithValue("@t10", If(t10, ""))
            command.Parameters.AddWithValue("@t11", If(t11, ""))
            command.Parameters.AddWithValue("@t12", If(t12, ""))
            ' A failed insert is reported here and not rethrown. The caller therefore carries on
            ' with its next level.
            command.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2295")
        Finally
            ' Runs whether Open or the insert failed, so the connection opened for this single
            ' insert is not left open.
            oCmd.Connection.Close()
        End Try
    End Sub

    ''' <summary>
    ''' TextBox84 mirrors TextBox91 as a number; Val reads "12abc" as 12 and "" as 0. Label9 holds
    ''' the sum of both boxes: "150" and "25.5" give 175.5. Val always treats the period as the
    ''' decimal point, whatever the culture.
    ''' </summary>
    Private Sub TextBox91_TextChanged(sender As Object, e As EventArgs) Handles TextBox91.TextChanged
        TextBox84.Text = Val(TextBox91.Text.Trim)
        Label9.Text = Val(TextBox91.Text.Trim) + Val(TextBox104.Text.Trim)
    End Sub

    ''' <summary>
    ''' Uses the same sum as the TextBox91 handler, so Label9 stays correct whichever box changes.
    ''' </summary>
    Private Sub TextBox104_TextChanged(sender As Object, e As EventArgs) Handles TextBox104.TextChanged
        Label9.Text = Val(TextBox91.Text.Trim) + Val(TextBox104.Text.Trim)
    End Sub
End Class
