' Picks and previews pictures on a form, converts date strings to text and writes long rows of
' text values to SQL Server. ching_date turns a date string into year/month/day text, and the
' shared d_type_last setting chooses how: either by counting days from StartDate through a table
' of month lengths, or by formatting the Gregorian date with melady. The two label handlers open a
' file dialog starting in the shared folder pth22, keep the chosen path in picok or picok1, and
' show the picture in PictureBox1 or PictureBox10; clicking a thumbnail copies its image into
' PictureBox11. insert_record04 and update_record1 each open a new connection from CSUD and bind
' every argument as a parameter, turning Nothing into an empty string. Both report errors in a
' message box instead of raising them.
Imports Microsoft.Reporting.WinForms
Imports System.Windows.Forms.VisualStyles.VisualStyleElement
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports DevComponents.DotNetBar
Imports DevComponents.Editors
Imports System.Drawing.Drawing2D
Imports System.Globalization
Partial Public Class Form88

    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Full path of the picture last chosen through Label126_Click; Label11_Click fills picok1 the
    ''' same way for PictureBox10.
    ''' </summary>
    Dim picok As String
    Dim picok1 As String
    ''' <summary>
    ''' Replaced on every call of insert_record04 and update_record1. Only its Connection is used,
    ''' as the connection the parameterised command runs on.
    ''' </summary>
    Dim oCmd As SqlCommand

    Friend WithEvents PictureBox7 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox8 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox9 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox10 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox5 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox4 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox3 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    ''' <summary>
    ''' Shared by both label handlers, so each handler resets InitialDirectory, FileName and
    ''' FilterIndex before calling ShowDialog.
    ''' </summary>
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    ''' <summary>
    ''' Preview box: each thumbnail click handler below puts the clicked box's image here.
    ''' </summary>
    Friend WithEvents PictureBox11 As System.Windows.Forms.PictureBox

    ''' <summary>
    ''' Returns Nothing when d_type_last falls in neither group of values. It also returns Nothing
    ''' when parsing fails, after showing the message box. The function has no declared type, so
    ''' callers receive an Object.
    ''' </summary>
    Function ching_date(ByVal t1 As String)
        Dim Hdate As String
        Try
            ' The picker only holds the parsed value. Assigning a date outside its MinDate/MaxDate
            ' range throws, and that lands in the Catch just like a CDate failure.
            Dim dtToday = New DateTimePicker()
            dtToday.Value = CDate(t1)

            If (d_type_last = 10) Or (d_type_last = 1) Or (d_type_last = 12) Or d_type_last = 2 Then
                Dim jj = 0, XX As Integer
                ' Day number counted from StartDate, with StartDate itself as day 1; the week
                ' arguments have no effect on a day interval.
                XX = DateDiff(DateInterval.Day, StartDate, dtToday.Value, FirstDayOfWeek.Sunday, FirstWeekOfYear.Jan1) + 1
                ' Peels whole months off the day count. Month jj has 29 days plus Val of its
                ' HDateSequence entry, so an entry of "1" gives 30 days and a non-numeric entry
                ' counts as 0. Example: XX = 35 with HDateSequence(0) = "1" leaves XX = 5 and jj =
                ' 1.
                While XX > 29 + Val(HDateSequence(jj))
                    XX = XX - (29 + Val(HDateSequence(jj)))
                    jj = jj + 1
                End While
                ' jj counts the full months passed: jj \ 12 adds whole years to 1301, and jj Mod
                ' 12 + 1 gives a month from 1 to 12. Continuing the example, jj = 1 and XX = 5
                ' give "1301/02/05", while jj = 13 would give year 1302, month 02. A date before
                ' StartDate makes XX zero or negative, so the loop never runs and the day part
                ' comes out as "00" or, for example, "-03".
                Hdate = (1301 + jj \ 12) & "/" & Format(jj Mod 12 + 1, "00") & "/" & Format(XX, "00")
            ElseIf (d_type_last = 6) Or (d_type_last = 0) Or (d_type_last = 23) Then
                ' Gregorian branch: the same date rendered as yyyy/MM/dd through melady.
                Hdate = melady(dtToday.Value, "yyyy/MM/dd")
            End If


            Return Hdate
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4030")
        End Try
    End Function
    Function melady(ByVal gDate As Date, Optional ByVal format As String = Nothing) As String
        ' A fixed en-US culture keeps the Gregorian calendar and Western digits whatever the
        ' machine's culture is. When format is left as Nothing, ToString uses this culture's
        ' general date and time pattern.
        Dim arabiac As New Globalization.CultureInfo("en-US")
        Return gDate.ToString(format, arabiac)
    End Function
    ''' <summary>
    ''' The statement lists no columns, so the table named by table_name must take exactly 50 values
    ''' in column order, with t1 for the first column. table_name is pasted into the SQL text, while
    ''' the values travel as parameters.
    ''' </summary>
    Sub insert_record04(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String, ByVal t5 As String, ByVal t6 As String, ByVal t7 As String, ByVal t8 As String, ByVal t9 As String, ByVal t10 As String, ByVal t11 As String, ByVal t12 As String, ByVal t13 As String, ByVal t14 As String, ByVal t15 As String, ByVal t16 As String, ByVal t17 As String, ByVal t18 As String, ByVal t19 As String, ByVal t20 As String, ByVal t21 As String, ByVal t22 As String, ByVal t23 As String, ByVal t24 As String, ByVal t25 As String, ByVal t26 As String, ByVal t27 As String, ByVal t28 As String, ByVal t29 As String, ByVal t30 As String, ByVal t31 As String, ByVal t32 As String, ByVal t33 As String, ByVal t34 As String, ByVal t35 As String, ByVal t36 As String, ByVal t37 As String, ByVal t38 As String, ByVal t39 As String, ByVal t40 As String, ByVal t41 As String, ByVal t42 As String, ByVal t43 As String, ByVal t44 As String, ByVal t45 As String, ByVal t46 As String, ByVal t47 As String, ByVal t48 As String, ByVal t49 As String, ByVal t50 As String)

        oCmd = New SqlCommand()
        oCmd.Connection = New SqlConnection(CSUD)
        Dim jj As String = "insert into " & (table_name) & " values ( @t1,@t2,@t3,@t4,@t5,@t6,@t7,@t8,@t9,@t10,@t11,@t12,@t13,@t14,@t15,@t16,@t17,@t18,@t19,@t20,@t21,@t22,@t23,@t24,@t25,@t26,@t27,@t28,@t29,@t30,@t31,@t32,@t33,@t34,@t35,@t36,@t37,@t38,@t39,@t40,@t41,@t42,@t43,@t44,@t45,@t46,@t47,@t48,@t49,@t50)"
        Dim Cmd As New SqlCommand(jj, oCmd.Connection)
        Dim vals() As String = {t1, t2, t3, t4, t5, t6, t7, t8, t9, t10,
            t11, t12, t13, t14, t15, t16, t17, t18, t19, t20,
            t21, t22, t23, t24, t25, t26, t27, t28, t29, t30,
            t31, t32, t33, t34, t35, t36, t37, t38, t39, t40,
            t41, t42, t43, t44, t45, t46, t47, t48, t49, t50}
        For k As Integer = 0 To vals.Length - 1
            ' The names @t1 to @t50 match the placeholders by position. Nothing becomes an empty
            ' string because a parameter whose value is null counts as not supplied, and the
            ' command would then fail.
            Cmd.Parameters.AddWithValue("@t" & (k + 1), If(vals(k), ""))
        Next
        Try
            ' Open sits inside the Try, so a connection failure is reported the same way as a
            ' failing insert. Finally closes the connection on both paths.
            oCmd.Connection.Open()

            Cmd.ExecuteNonQuery()
        Catch ex As Exception
            ' The error is shown but not rethrown, so the caller carries on as if the row had been
            ' written.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4017")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Each thumbnail handler below works the same way: it shows the clicked box's image in
    ''' PictureBox11, and only the error code in the message differs.
    ''' </summary>
    Private Sub PictureBox1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox1.Click
        Try
            PictureBox11.Image = PictureBox1.Image
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2299")
        End Try
    End Sub
    Private Sub PictureBox10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox10.Click
        Try
            PictureBox11.Image = PictureBox10.Image
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2300")
        End Try
    End Sub
    Private Sub PictureBox9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox9.Click

        Try
            PictureBox11.Image = PictureBox9.Image
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2301")
        End Try
    End Sub
    Private Sub PictureBox8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox8.Click

        Try
            PictureBox11.Image = PictureBox8.Image
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2302")
        End Try
    End Sub
    Private Sub PictureBox7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox7.Click

        Try
            PictureBox11.Image = PictureBox7.Image
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2303")
        End Try
    End Sub
    Private Sub PictureBox2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox2.Click

        Try
            PictureBox11.Image = PictureBox2.Image
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2304")
        End Try
    End Sub
    Private Sub PictureBox3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox3.Click

        Try
            PictureBox11.Image = PictureBox3.Image
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2305")
        End Try
    End Sub
    Private Sub PictureBox4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox4.Click

        Try
            PictureBox11.Image = PictureBox4.Image
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2306")
        End Try
    End Sub
    Private Sub PictureBox5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox5.Click

        Try
            PictureBox11.Image = PictureBox5.Image
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2307")
        End Try
    End Sub
    Private Sub Label126_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label126.Click
        ' An empty shared folder falls back to the root of drive C.
        If pth22 = "" Then
            pth22 = "c:"
        End If
        OpenFileDialog1.InitialDirectory = pth22
        OpenFileDialog1.FileName = ""

        ' FilterIndex is 1-based, so 2 selects the second entry of the dialog's Filter.
        OpenFileDialog1.FilterIndex = 2
        If OpenFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            picok = OpenFileDialog1.FileName()
            ' pth22 holds the folder of the last picked file and becomes the starting point of
            ' the next dialog. Label11_Click shares it.
            pth22 = IO.Path.GetDirectoryName(OpenFileDialog1.FileName())
            ' SetPicture is given the target box and the chosen path, not an Image.
            SetPicture(PictureBox1, OpenFileDialog1.FileName)

        End If

    End Sub


    ''' <summary>
    ''' Same flow as Label126_Click, except the path goes to picok1 and the picture to PictureBox10.
    ''' Both handlers update pth22, so whichever ran last sets the next starting folder.
    ''' </summary>
    Private Sub Label11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label11.Click
        If pth22 = "" Then
            pth22 = "c:"
        End If
        OpenFileDialog1.InitialDirectory = pth22
        OpenFileDialog1.FileName = ""

        OpenFileDialog1.FilterIndex = 2
        If OpenFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            picok1 = OpenFileDialog1.FileName()
            pth22 = IO.Path.GetDirectoryName(OpenFileDialog1.FileName())
            SetPicture(PictureBox10, OpenFileDialog1.FileName)

        End If
    End Sub

    ''' <summary>
    ''' Updates one row of qq1 found by column taa01: t1 only selects the row, and t2 to t210
    ''' replace columns taa02 to taa210.
    ''' </summary>
    Sub update_record1(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String, ByVal t5 As String, ByVal t6 As String, ByVal t7 As String, ByVal t8 As String, ByVal t9 As String, ByVal t10 As String, ByVal t11 As String, ByVal t12 As String, ByVal t13 As String, ByVal t14 As String, ByVal t15 As String, ByVal t16 As String, ByVal t17 As String, ByVal t18 As String, ByVal t19 As String, ByVal t20 As String, ByVal t21 As String, ByVal t22 As String, ByVal t23 As String, ByVal t24 As String, ByVal t25 As String, ByVal t26 As String, ByVal t27 As String, ByVal t28 As String, ByVal t29 As String, ByVal t30 As String, ByVal t31 As String, ByVal t32 As String, ByVal t33 As String, ByVal t34 As String, ByVal t35 As String, ByVal t36 As String, ByVal t37 As String, ByVal t38 As String, ByVal t39 As String, ByVal t40 As String, ByVal t41 As String, ByVal t42 As String, ByVal t43 As String, ByVal t44 As String, ByVal t45 As String, ByVal t46 As String, ByVal t47 As String _
, ByVal t48 As String, ByVal t49 As String, ByVal t50 As String, ByVal t51 As String, ByVal t52 As String, ByVal t53 As String, ByVal t54 As String, ByVal t55 As String, ByVal t56 As String, ByVal t57 As String, ByVal t58 As String, ByVal t59 As String, ByVal t60 As String, ByVal t61 As String, ByVal t62 As String, ByVal t63 As String, ByVal t64 As String, ByVal t65 As String, ByVal t66 As String, ByVal t67 As String, ByVal t68 As String, ByVal t69 As String, ByVal t70 As String, ByVal t71 As String, ByVal t72 As String, ByVal t73 As String, ByVal t74 As String, ByVal t75 As String, ByVal t76 As String, ByVal t77 As String, ByVal t78 As String, ByVal t79 As String, ByVal t80 As String, ByVal t81 As String, ByVal t82 As String, ByVal t83 As String, ByVal t84 As String, ByVal t85 As String, ByVal t86 As String, ByVal t87 As String, ByVal t88 As String, ByVal t89 As String, ByVal t90 As String, _
ByVal t91 As String, ByVal t92 As String, ByVal t93 As String, ByVal t94 As String, ByVal t95 As String, ByVal t96 As String, ByVal t97 As String, ByVal t98 As String, ByVal t99 As String, ByVal t100 As String, ByVal t101 As String, ByVal t102 As String, ByVal t103 As String, ByVal t104 As String, ByVal t105 As String, ByVal t106 As String, ByVal t107 As String, ByVal t108 As String, ByVal t109 As String, ByVal t110 As String, ByVal t111 As String, ByVal t112 As String, ByVal t113 As String, ByVal t114 As String, ByVal t115 As String, ByVal t116 As String, ByVal t117 As String, ByVal t118 As String, ByVal t119 As String, ByVal t120 As String, ByVal t121 As String, ByVal t122 As String, ByVal t123 As String, ByVal t124 As String, ByVal t125 As String, ByVal t126 As String, ByVal t127 As String, ByVal t128 As String, ByVal t129 As String, ByVal t130 As String, ByVal t131 As String, ByVal t132 As String, ByVal t133 As String, ByVal t134 As String, ByVal t135 As String, ByVal t136 As String, ByVal t137 As String, ByVal t138 As String, ByVal t139 As String, ByVal t140 As String, _
ByVal t141 As String, ByVal t142 As String, ByVal t143 As String, ByVal t144 As String, ByVal t145 As String, ByVal t146 As String, ByVal t147 As String, ByVal t148 As String, ByVal t149 As String, ByVal t150 As String, ByVal t151 As String, ByVal t152 As String, ByVal t153 As String, ByVal t154 As String, ByVal t155 As String, ByVal t156 As String, ByVal t157 As String, ByVal t158 As String, ByVal t159 As String, ByVal t160 As String, ByVal t161 As String, ByVal t162 As String, ByVal t163 As String, ByVal t164 As String, ByVal t165 As String, ByVal t166 As String, ByVal t167 As String, ByVal t168 As String, ByVal t169 As String, ByVal t170 As String, ByVal t171 As String, ByVal t172 As String, ByVal t173 As String, ByVal t174 As String, ByVal t175 As String, ByVal t176 As String, ByVal t177 As String, ByVal t178 As String, ByVal t179 As String, ByVal t180 As String, ByVal t181 As String, ByVal t182 As String, ByVal t183 As String, ByVal t184 As String, ByVal t185 As String, ByVal t186 As String, _
ByVal t187 As String, ByVal t188 As String, ByVal t189 As String, ByVal t190 As String, ByVal t191 As String, ByVal t192 As String, ByVal t193 As String, ByVal t194 As String, ByVal t195 As String, ByVal t196 As String, ByVal t197 As String, ByVal t198 As String, ByVal t199 As String, ByVal t200 As String, ByVal t201 As String, ByVal t202 As String, ByVal t203 As String, ByVal t204 As String, ByVal t205 As String, ByVal t206 As String, ByVal t207 As String, ByVal t208 As String, ByVal t209 As String, ByVal t210 As String)
        oCmd = New SqlCommand()
        oCmd.Connection = New SqlConnection(CSUD)

        Dim vals() As String = {t1, t2, t3, t4, t5, t6, t7, t8, t9, t10,
            t11, t12, t13, t14, t15, t16, t17, t18, t19, t20,
            t21, t22, t23, t24, t25, t26, t27, t28, t29, t30,
            t31, t32, t33, t34, t35, t36, t37, t38, t39, t40,
            t41, t42, t43, t44, t45, t46, t47, t48, t49, t50,
            t51, t52, t53, t54, t55, t56, t57, t58, t59, t60,
            t61, t62, t63, t64, t65, t66, t67, t68, t69, t70,
            t71, t72, t73, t74, t75, t76, t77, t78, t79, t80,
            t81, t82, t83, t84, t85, t86, t87, t88, t89, t90,
            t91, t92, t93, t94, t95, t96, t97, t98, t99, t100,
            t101, t102, t103, t104, t105, t106, t107, t108, t109, t110,
            t111, t112, t113, t114, t115, t116, t117, t118, t119, t120,
            t121, t122, t123, t124, t125, t126, t127, t128, t129, t130,
            t131, t132, t133, t134, t135, t136, t137, t138, t139, t140,
            t141, t142, t143, t144, t145, t146, t147, t148, t149, t150,
            t151, t152, t153, t154, t155, t156, t157, t158, t159, t160,
            t161, t162, t163, t164, t165, t166, t167, t168, t169, t170,
            t171, t172, t173, t174, t175, t176, t177, t178, t179, t180,
            t181, t182, t183, t184, t185, t186, t187, t188, t189, t190,
            t191, t192, t193, t194, t195, t196, t197, t198, t199, t200,
            t201, t202, t203, t204, t205, t206, t207, t208, t209, t210}
        ' Builds "update qq1 set taa02 = @t2, taa03 = @t3, ..., taa210 = @t210 where taa01 = @t1".
        ' Format(k, "00") pads only to two digits, so k = 9 gives taa09 and k = 100 gives taa100.
        ' The If leaves out the comma after the last pair.
        Dim trnstr As String = "update qq1 set "
        For k As Integer = 2 To 210
            trnstr &= "taa" & Format(k, "00") & " = @t" & k & If(k < 210, ", ", "")
        Next
        trnstr &= " where taa01 = @t1"

        Try
            Dim Cmd As New SqlCommand(trnstr, oCmd.Connection)
            ' All 210 values are bound, including @t1, which is used only in the WHERE clause.
            ' Nothing becomes an empty string, as in insert_record04.
            For k As Integer = 0 To vals.Length - 1
                Cmd.Parameters.AddWithValue("@t" & (k + 1), If(vals(k), ""))
            Next

            oCmd.Connection.Open()


            ' Changes no row when no row has taa01 equal to t1. The count returned by
            ' ExecuteNonQuery is not checked, so that case shows no message.
            Cmd.ExecuteNonQuery()
        Catch ex As Exception
            ' As in insert_record04, the error is only shown, so the caller cannot tell that the
            ' update failed.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2297")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
End Class
