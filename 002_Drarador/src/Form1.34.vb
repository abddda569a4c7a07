' Adds menu and button handlers to the main form, plus a series of fix_A routines that write
' settings or recompute stored values. Each guarded handler checks a string permission flag first.
' A value of "0" puts a denial message in Label120, raises GroupBox5 and stops; otherwise a new
' form instance is shown. The fix routines work through update_record10, update_record11,
' update_record3cw, update_record4cw and ra_table over the CSUD connection. They share fields such
' as strSQL23, data_adapter23, data_set23, kk23 and data_row23, so each query overwrites the last
' one's results, and most of them discard exceptions without notice.
Imports DevComponents.DotNetBar
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    Private Sub ButtonItem72_Click(sender As Object, e As EventArgs) Handles ButtonItem72.Click
        ' Only the exact string "0" denies access; any other value of uc118 falls through. The
        ' same GroupBox5 panel and Label120 serve as the denial notice for every guarded handler
        ' in this file.
        If uc118 = "0" Then
            Label120.Text = "أنت لا تملك صلاحية فتح اعمار الذمم المالية"
            GroupBox5.Visible = True
            GroupBox5.BringToFront()
            Exit Sub
        End If
        ' A new Form197 is created on each click and shown without waiting, so repeated clicks
        ' open separate windows.
        Dim new71 As New Form197

        new71.Show()
    End Sub

    Private Sub ToolStripButton14_Click(sender As Object, e As EventArgs) Handles ToolStripButton14.Click

    End Sub

    Private Sub ButtonItem74_Click(sender As Object, e As EventArgs) Handles ButtonItem74.Click
        ' Same guard pattern, keyed on uc130 for this form.
        If uc130 = "0" Then
            Label120.Text = "أنت لا تملك صلاحية فتح كشف حساب بطاقة عضوية"
            GroupBox5.Visible = True
            GroupBox5.BringToFront()
            Exit Sub
        End If
        Dim newi As New Form199

        newi.Show()
    End Sub

    Private Sub ButtonItem75_Click(sender As Object, e As EventArgs) Handles ButtonItem75.Click
        ' Same guard pattern, keyed on uc132.
        If uc132 = "0" Then
            Label120.Text = "أنت لا تملك صلاحية فتح كشف نقاط عميل بطاقة عضوية"
            GroupBox5.Visible = True
            GroupBox5.BringToFront()
            Exit Sub
        End If
        Dim newj As New Form201

        newj.Show()
    End Sub

    ''' <summary>
    ''' No permission flag is checked here, so Form109 opens for every user.
    ''' </summary>
    Private Sub ButtonItem76_Click(sender As Object, e As EventArgs) Handles ButtonItem76.Click
        Dim newk As New Form109

        newk.Show()
    End Sub

    Private Sub Button8_Click(sender As Object, e As EventArgs) Handles Button8.Click
        ' gvisible is reset to "0" together with hiding GroupBox4, so other code that reads
        ' gvisible sees the panel as closed.
        gvisible = "0"
        GroupBox4.Visible = False
        GroupBox4.SendToBack()
    End Sub

    Private Sub Button9_Click(sender As Object, e As EventArgs) Handles Button9.Click
        ' Hides GroupBox4 and raises GroupBox14 in its place, then moves focus to Button22 so
        ' keyboard input goes to the new panel.
        GroupBox4.Visible = False
        GroupBox14.Visible = True
        GroupBox14.BringToFront()
        gvisible = "0"
        Button22.Select()

    End Sub

    Private Sub Button29_Click(sender As Object, e As EventArgs) Handles Button29.Click
        GroupBox10.Visible = False
        Dim nje As New Form81
        nje.Show()
    End Sub

    Private Sub ButtonItem83_Click(sender As Object, e As EventArgs) Handles ButtonItem83.Click
        Try
            ' Any failure to start the process, such as the executable not being found, is caught
            ' and shown as an exclamation message box rather than stopping the form.
            Process.Start("iexplore.exe", "www.dorrorio.example")
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4139")
        End Try
    End Sub

    Private Sub ButtonItem85_Click(sender As Object, e As EventArgs) Handles ButtonItem85.Click
        ' Form43 is created before the permission check, and Label68_MouseMove runs with an
        ' unassigned event argument. Whatever that handler does happens even when uplists is "0"
        ' and the form is then not shown.
        Dim nje As New Form43
        Dim mye As System.Windows.Forms.MouseEventArgs
        Call Label68_MouseMove(sender, mye)
        If uplists = "0" Then
            Label120.Text = "أنت لا تملك صلاحية عرض قائمة الاسعار"
            GroupBox5.Visible = True
            GroupBox5.BringToFront()
            Exit Sub
        End If
        nje.Show()
    End Sub

    Private Sub ButtonItem0205_Click(sender As Object, e As EventArgs) Handles ButtonItem0205.Click
        Dim mye As System.Windows.Forms.MouseEventArgs
        ' Label49_MouseMove is called with an unassigned MouseEventArgs before Form48 opens, and
        ' no permission flag is checked.
        Call Label49_MouseMove(sender, mye)
        Dim nje As New Form48
        nje.Show()
    End Sub

    ''' <summary>
    ''' Writes a fixed block of basics2 columns one call at a time. Because all calls share one Try,
    ''' an exception in any call skips every later one, and the empty Catch hides that.
    ''' </summary>
    Sub fix_A00001()
        Try

            update_record10("basics2", "bas683", "1")
            update_record10("basics2", "bas684", "رمز المادة")
            update_record10("basics2", "bas685", "120")
            update_record10("basics2", "bas686", "1")
            update_record10("basics2", "bas687", "اسم المادة")
            update_record10("basics2", "bas688", "250")
            update_record10("basics2", "bas689", "0")
            update_record10("basics2", "bas690", "البيان")
            update_record10("basics2", "bas691", "200")
            update_record10("basics2", "bas692", "0")
            update_record10("basics2", "bas693", "الرقم التسلسلي")
            update_record10("basics2", "bas694", "200")
            update_record10("basics2", "bas695", "1")
            update_record10("basics2", "bas696", "70")

            update_record10("basics2", "bas697", "1")
            update_record10("basics2", "bas698", "80")

            update_record10("basics2", "bas699", "0")
            update_record10("basics2", "bas700", "رقم التشغيلة")
            update_record10("basics2", "bas701", "200")
            update_record10("basics2", "bas702", "0")
            update_record10("basics2", "bas703", "100")
            update_record10("basics2", "bas704", "0")
            update_record10("basics2", "bas705", "100")
            update_record10("basics2", "bas706", "1")
            update_record10("basics2", "bas707", "100")
            update_record10("basics2", "bas708", "1")
            update_record10("basics2", "bas709", "فاتورة أول مدة")

        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Sets basics2 columns bas711 to bas716; a failure part way leaves the earlier columns written
    ''' and the rest unchanged.
    ''' </summary>
    Sub fix_A00002()
        Try
            update_record10("basics2", "bas711", "2")
            update_record10("basics2", "bas712", "10")
            update_record10("basics2", "bas713", "0")
            update_record10("basics2", "bas714", "0")
            update_record10("basics2", "bas715", "0")
            update_record10("basics2", "bas716", "رقم التشغيلة")
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Mixes tables: eight taa columns go to drarador014 and the last call goes to basics, so that
    ''' basics write happens only if all earlier calls succeed.
    ''' </summary>
    Sub fix_A00003()
        Try
            update_record10("drarador014", "taa712", "0")
            update_record10("drarador014", "taa713", "20")
            update_record10("drarador014", "taa714", "30")
            update_record10("drarador014", "taa715", "Arial")
            update_record10("drarador014", "taa716", "12")

            update_record10("drarador014", "taa717", "1")
            update_record10("drarador014", "taa718", "0")
            update_record10("drarador014", "taa719", "0")
            update_record10("drarador014", "taa720", "1")
            update_record10("basics", "bas118", "0")

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Sets four basics columns to fixed values, with errors discarded.
    ''' </summary>
    Sub fix_A00004()
        Try
            update_record10("basics", "bas206", "38")
            update_record10("basics", "bas212", "12")
            update_record10("basics", "bas233", "9")
            update_record10("basics", "bas234", "1")

        Catch ex As Exception

        End Try
    End Sub


    Sub fix_A00005()
        Try
            ' The last row of basics supplies fdate. With no rows, ffdate becomes the empty
            ' string, which sorts below the lower bound, so nothing below is written.
            strSQL23 = "select * from basics "
            data_adapter23 = New SqlClient.SqlDataAdapter(strSQL23, CSUD)
            data_set23 = New DataSet
            data_adapter23.Fill(data_set23)
            kk23 = data_set23.Tables(0).Rows.Count - 1
            If kk23 >= 0 Then
                data_row23 = data_set23.Tables(0).Rows(kk23)
                ffdate = data_row23.Item("fdate")
            Else
                ffdate = ""
            End If

            ' The bounds are compared as strings, which orders correctly only while fdate uses the
            ' same zero-padded year/month/day layout as the literals.
            If ffdate >= "2019/01/01" And ffdate <= "2020/12/31" Then
                update_record10("basics2", "bas718", "2020/01/01")
                update_record10("basics2", "bas719", "2020/03/31")
                update_record10("basics1", "bas654", "5")
                update_record10("basics2", "bas721", "2020/04/01")
                update_record10("basics2", "bas722", "2020/06/30")

                update_record10("basics2", "bas720", "5")

                update_record10("basics2", "bas724", "2020/07/01")
                update_record10("basics2", "bas725", "2020/09/30")

                update_record10("basics2", "bas723", "15")

                update_record10("basics2", "bas727", "2020/10/01")
                update_record10("basics2", "bas728", "2020/12/31")
                update_record10("basics2", "bas726", "15")

                ' Only treetable1 rows whose mchek is 1, 4 or 5 are touched. Each gets the same
                ' four trem values, matched on its own serial.
                strSQL23 = "select * from treetable1 where mchek = 1 or mchek = 4 or mchek = 5 order by mfraction"
                data_adapter23 = New SqlClient.SqlDataAdapter(strSQL23, CSUD)
                data_set23 = New DataSet
                data_adapter23.Fill(data_set23)
                kk23 = data_set23.Tables(0).Rows.Count - 1
                For jjf = 0 To kk23
                    data_row23 = data_set23.Tables(0).Rows(jjf)
                    update_record11("treetable1", "trem61", "5", "trem68", "5", "trem69", "15", "trem70", "15", "serial", data_row23.Item("serial"))
                Next jjf
            End If

        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Sets one basics2 flag, with errors discarded.
    ''' </summary>
    Sub fix_A00006()
        Try
            update_record10("basics2", "bas729", "1")


        Catch ex As Exception

        End Try
    End Sub


    ''' <summary>
    ''' Refreshes item details in drarador39 and then drarador37. Each row's taa03 code is looked up
    ''' in treetable1, and its mcom, mname and trem1 are copied into taa02, taa04 and taa05.
    ''' </summary>
    Sub fix_A00007()
        Dim ac01 As String
        Dim ac02 As String
        Dim ac03 As String
        Dim ac04 As String

        Try

            strSQL23 = "select * from drarador39 order by serial"
            data_adapter23 = New SqlClient.SqlDataAdapter(strSQL23, CSUD)
            data_set23 = New DataSet
            data_adapter23.Fill(data_set23)
            kk23 = data_set23.Tables(0).Rows.Count - 1

            For mjq = 0 To kk23
                data_row23 = data_set23.Tables(0).Rows(mjq)
                ser = data_row23.Item("serial")
                ac01 = data_row23.Item("taa03")
                ' The code can match mnumber, trem10 or trem11. When several treetable1 rows
                ' match, the last one returned is used, since Rows(kk24) picks the final index.
                strSQL24 = "select * from treetable1 where mnumber = @code or trem10 = @code or trem11 = @code "
                data_adapter24 = New SqlClient.SqlDataAdapter(strSQL24, CSUD)
                ' The code is bound as a parameter, so its text never becomes part of the SQL
                ' string.
                data_adapter24.SelectCommand.Parameters.AddWithValue("@code", ac01)
                data_set24 = New DataSet
                data_adapter24.Fill(data_set24)
                kk24 = data_set24.Tables(0).Rows.Count - 1
                ' A row with no matching item is left unchanged.
                If kk24 >= 0 Then
                    data_row24 = data_set24.Tables(0).Rows(kk24)
                    ' A row whose matched item has a null in mcom, mname or trem1 is skipped and
                    ' keeps its old values.
                    If IsDBNull(data_row24.Item("mcom")) OrElse IsDBNull(data_row24.Item("mname")) OrElse IsDBNull(data_row24.Item("trem1")) Then Continue For
                    ac02 = data_row24.Item("mcom")
                    ac03 = data_row24.Item("mname")
                    ac04 = data_row24.Item("trem1")
                    update_record3cw("drarador39", "taa02", ac02, "taa04", ac03, "taa05", ac04, "serial", ser)
                End If
            Next mjq

            ' Second pass, same logic on drarador37. It runs only if the first pass raised no
            ' exception, since both share the one Try.
            strSQL23 = "select * from drarador37 order by serial"
            data_adapter23 = New SqlClient.SqlDataAdapter(strSQL23, CSUD)
            data_set23 = New DataSet
            data_adapter23.Fill(data_set23)
            kk23 = data_set23.Tables(0).Rows.Count - 1

            For mjq = 0 To kk23
                data_row23 = data_set23.Tables(0).Rows(mjq)
                ser = data_row23.Item("serial")
                ac01 = data_row23.Item("taa03")
                strSQL24 = "select * from treetable1 where mnumber = @code or trem10 = @code or trem11 = @code "
                data_adapter24 = New SqlClient.SqlDataAdapter(strSQL24, CSUD)
                data_adapter24.SelectCommand.Parameters.AddWithValue("@code", ac01)
                data_set24 = New DataSet
                data_adapter24.Fill(data_set24)
                kk24 = data_set24.Tables(0).Rows.Count - 1
                If kk24 >= 0 Then
                    data_row24 = data_set24.Tables(0).Rows(kk24)
                    If IsDBNull(data_row24.Item("mcom")) OrElse IsDBNull(data_row24.Item("mname")) OrElse IsDBNull(data_row24.Item("trem1")) Then Continue For
                    ac02 = data_row24.Item("mcom")
                    ac03 = data_row24.Item("mname")
                    ac04 = data_row24.Item("trem1")
                    update_record3cw("drarador37", "taa02", ac02, "taa04", ac03, "taa05", ac04, "serial", ser)
                End If
            Next mjq

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Copies one drarador026 value into drarador021.
    ''' </summary>
    Sub fix_A00008()

        Dim ac01 As String

        Try
            ' This account code is skipped deliberately. For every other code, the first drarador026
            ' row's taa01 is copied. If drarador026 is empty, nothing is written.
            If acc_code = "A101094" Then
                Exit Sub
            End If

            strSQL23 = "select * from drarador026 "
            data_adapter23 = New SqlClient.SqlDataAdapter(strSQL23, CSUD)
            data_set23 = New DataSet
            data_adapter23.Fill(data_set23)
            kk23 = data_set23.Tables(0).Rows.Count - 1

            If kk23 >= 0 Then
                ' Rows(0) is read rather than the last row, so only the first row returned matters
                ' even when drarador026 holds several.
                data_row23 = data_set23.Tables(0).Rows(0)
                ac01 = data_row23.Item("taa01")
                update_record10("drarador021", "taa10", ac01)
            End If


        Catch ex As Exception

        End Try
    End Sub

    Sub fix_A00009()

        Try
            update_record10("basics2", "bas730", "المندوب")

        Catch ex As Exception

        End Try
    End Sub

    Sub fix_A00010()

        Try
            update_record10("basics", "snshow", "0")
            update_record10("basics", "fiushow", "المستهلك")
            update_record10("basics", "sdnshow", "0")
        Catch ex As Exception

        End Try
    End Sub
    Sub fix_A00011()

        Try
            update_record10("basics", "bas3", "8")
        Catch ex As Exception

        End Try
    End Sub


    ''' <summary>
    ''' Splits each stored amount in drarador015 into a base and a remainder for rows whose taa02
    ''' string sorts at or after p01. Each run divides the current taa18 again, so running it twice
    ''' shrinks the amounts further.
    ''' </summary>
    Sub fix_A00012()

        Dim ac04 As Decimal
        Dim ac05 As Decimal
        Dim ac06 As Decimal
        Dim p01 As String
        Try
            p01 = "2020/07/01"
            ' p01 is a constant set just above, so the concatenated filter holds no outside input.
            strSQL23 = "select * from drarador015 where taa02 >= '" & p01 & "'"
            data_adapter23 = New SqlClient.SqlDataAdapter(strSQL23, CSUD)
            data_set23 = New DataSet
            data_adapter23.Fill(data_set23)
            kk23 = data_set23.Tables(0).Rows.Count - 1

            For jjf = 0 To kk23
                data_row23 = data_set23.Tables(0).Rows(jjf)

                ' Rows with a null or non-numeric taa18 are skipped and keep their values.
                If IsDBNull(data_row23.Item("taa18")) OrElse Not IsNumeric(data_row23.Item("taa18")) Then Continue For
                ac05 = data_row23.Item("taa18")
                ' Worked example: taa18 = 115 gives 115 / 1.15 = 100, rounded to 100.00 as the new
                ' taa18. taa37 gets 15, and taa39 keeps the original 115.
                ac04 = ac05 / 1.15
                ' Formatting with "n2" and parsing back rounds the base to two decimals, so base
                ' plus remainder still equals the original amount exactly.
                ac04 = CDbl(Format(ac04, "n2"))
                ac06 = ac05 - ac04
                ' Writes the base, the remainder, the original amount and a fixed label text into
                ' four columns of the row matched by serial.
                update_record4cw("drarador015", "taa18", ac04, "taa37", ac06, "taa39", ac05, "taa40", "دائن ضريبة القيمة المضافة  -22301", "serial", data_row23.Item("serial"))
            Next jjf

        Catch ex As Exception

        End Try
    End Sub
    Sub fix_A00013()

        Dim ac01 As String
        Try

            strSQL23 = "select * from basics "
            data_adapter23 = New SqlClient.SqlDataAdapter(strSQL23, CSUD)
            data_set23 = New DataSet
            data_adapter23.Fill(data_set23)
            kk23 = data_set23.Tables(0).Rows.Count - 1
            ' bas42 is read only when basics holds exactly one row; with zero or several rows
            ' nothing is read. Unlike most routines here, errors are shown in a message box.
            If kk23 = 0 Then
                data_row23 = data_set23.Tables(0).Rows(kk23)
                ac01 = data_row23.Item("bas42")

            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A5122")
        End Try
    End Sub


    Sub fix_A00014()

        Try

            ' The same column name and type are passed for both tables, so the two stay in step.
            Call ra_table("hamzatt", "hamza5", "varchar(1600)")
            Call ra_table("caltevik", "hamza5", "varchar(1600)")
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A5127")
        End Try
    End Sub

    Sub fix_A00015()

        Try

            ' Passes the same column again with a larger varchar size than fix_A00014, so running
            ' both in order leaves the larger size.
            Call ra_table("hamzatt", "hamza5", "varchar(3000)")
            Call ra_table("caltevik", "hamza5", "varchar(3000)")
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A5149")
        End Try
    End Sub
    Sub fix_A00016()

        Try

            ' Sets one basics1 column, with errors discarded.
            update_record10("basics1", "bas442", "70")

        Catch ex As Exception
        End Try
    End Sub

    Sub fix_A00017()

        Try
            ' Applies the same column and type to bill2 and bill2e. Errors are discarded, so a
            ' failure on bill2 also skips bill2e.
            Call ra_table("bill2", "sum2", "varchar(1500)")
            Call ra_table("bill2e", "sum2", "varchar(1500)")
        Catch ex As Exception
        End Try
    End Sub
End Class
