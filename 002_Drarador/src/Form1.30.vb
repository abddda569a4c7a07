' Handles the main window's menu buttons for starting a new database and for opening the ledger,
' voucher, invoice and inventory windows. The new-database handler reads the account's stored
' database rows, fills country, currency, accounting-system and calendar defaults from s_countr
' and close_lan, and proposes the next database name from the last stored name. Most other
' handlers test a permission flag, usually a string where "0" means denied, and then either show a
' new form or report the denial, through Label120 on GroupBox5 or through a message box. All of
' them rely on state declared outside these handlers, such as the query objects, the permission
' flags and the language code close_lan.
Imports System.Drawing.Text
Imports System.Windows.Forms.VisualStyles.VisualStyleElement
Imports System.Windows.Forms.VisualStyles.VisualStyleElement.ToolBar
Imports Microsoft.VisualBasic
Imports System
Imports System.Data
Imports System.Drawing
Imports System.Security.Cryptography
Imports System.Windows.Forms.VisualStyles.VisualStyleElement.ToolBar.Button
Imports System.Data.SqlClient
Imports System.Data.OleDb

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Opens GroupPanel1 with a proposed name and regional defaults so that a new database can be
    ''' entered. Each stage has its own Try block. A failure while hiding the group boxes does not
    ''' stop the query, and a failure in the name derivation (message A1962) still lets the date and
    ''' text fields below be reset.
    ''' </summary>
    Private Sub ButtonItem0102_Click(sender As Object, e As EventArgs) Handles ButtonItem0102.Click
        ' When a database name is already set, ButtonItem0101's handler runs first with the same
        ' arguments, before anything on this panel is touched.
        If data_base_name <> "" Then
            ButtonItem0101_Click(sender, e)
        End If
        Dim dat_T As New DataSet
        Try
            ' Clears gvisible and hides both group boxes, sending GroupBox4 to the back so it
            ' cannot cover the panel shown later.
            gvisible = "0"
            GroupBox1.Visible = False
            GroupBox4.Visible = False
            GroupBox4.SendToBack()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1961")
        End Try
        Try
            ' Rows are filtered by the account code and sorted by usname, so the last row holds
            ' the greatest name in that order. A Nothing acc_code is sent as an empty string.
            strSQL4 = "Select * from data_base where dba10 = @acc_code order by usname"
            data_adapter4 = New SqlClient.SqlDataAdapter(strSQL4, CSDD)
            data_adapter4.SelectCommand.Parameters.AddWithValue("@acc_code", If(acc_code, ""))
            data_set4 = New DataSet
            data_adapter4.Fill(data_set4)
            ' kk4 is the index of the last row, or -1 when the account has no rows, which selects
            ' the first-database branch below.
            kk4 = data_set4.Tables(0).Rows.Count - 1
            ' Chooses regional defaults from s_countr, which may hold an Arabic or an English
            ' spelling. "United States" here, and any unlisted country in the Else branch, both
            ' receive the Saudi values. For each country, close_lan "1" or "3" fills Arabic texts
            ' and the currency name in ComboBox3, while "2" fills English texts and the currency
            ' code in ComboBox7. Any other close_lan value changes only the dialling code in
            ' TextBox16.
            If s_countr = "المملكة العربية السعودية" Or s_countr = "Saudi Arabia" Or s_countr = "السعودية" Or s_countr = "United States" Then
                If close_lan = "1" Or close_lan = "3" Then
                    ComboBox9.Text = "السعودية"
                ElseIf close_lan = "2" Then
                    ComboBox9.Text = "Saudi Arabia"
                End If
                TextBox16.Text = "966"
                If close_lan = "1" Or close_lan = "3" Then
                    ComboBox3.Text = "ريال سعودي"
                    ComboBox6.Text = "النظام المحاسبي السعودي"
                    ComboBox5.Text = "التقويم الميلادي العربي (تسمية إنجليزي)"
                ElseIf close_lan = "2" Then
                    ComboBox7.Text = "SAR"
                    ComboBox6.Text = "Standardized accounting system Saudi Arabia"
                    ComboBox5.Text = "English Gregorian calendar"
                End If
            ElseIf s_countr = "الجمهورية العربية السورية" Or s_countr = "Syria" Or s_countr = "سورية" Then
                If close_lan = "1" Or close_lan = "3" Then
                    ComboBox9.Text = "سورية"
                ElseIf close_lan = "2" Then
                    ComboBox9.Text = "Syria"
                End If
                TextBox16.Text = "963"
                If close_lan = "1" Or close_lan = "3" Then
                    ComboBox3.Text = "ليرة سورية"
                    ComboBox6.Text = "النظام المحاسبي السوري"
                    ComboBox5.Text = "التقويم الميلادي العربي"
                ElseIf close_lan = "2" Then
                    ComboBox7.Text = "SYP"
                    ComboBox6.Text = "Standardized accounting system Syria and Lebanon"
                    ComboBox5.Text = "English Gregorian calendar"
                End If
            ElseIf s_countr = "جمهورية مصر العربية" Or s_countr = "Egypt" Or s_countr = "مصر" Then
                If close_lan = "1" Or close_lan = "3" Then
                    ComboBox9.Text = "مصر"
                ElseIf close_lan = "2" Then
                    ComboBox9.Text = "Egypt"
                End If
                TextBox16.Text = "002"
                If close_lan = "1" Or close_lan = "3" Then
                    ComboBox3.Text = "جنيه مصري"
                    ComboBox6.Text = "النظام المحاسبي المصري"
                    ComboBox5.Text = "التقويم الميلادي العربي (تسمية إنجليزي)"
                ElseIf close_lan = "2" Then
                    ComboBox7.Text = "EGP"
                    ComboBox6.Text = "Standardized accounting system Egypt"
                    ComboBox5.Text = "English Gregorian calendar"
                End If
            ElseIf s_countr = "الإمارات العربية المتحدة" Or s_countr = "United Arab Emirates" Or s_countr = "الإمارات" Then
                If close_lan = "1" Or close_lan = "3" Then
                    ComboBox9.Text = "الامارات"
                ElseIf close_lan = "2" Then
                    ComboBox9.Text = "Emirates"
                End If
                TextBox16.Text = "971"
                ' Unlike the other countries, ComboBox3 gets the Arabic currency name here
                ' whatever close_lan is, so in English mode it is filled alongside ComboBox7.
                ComboBox3.Text = "درهم اماراتي"
                If close_lan = "1" Or close_lan = "3" Then
                    ComboBox3.Text = "درهم اماراتي"
                    ComboBox6.Text = "النظام المحاسبي الاماراتي"
                    ComboBox5.Text = "التقويم الميلادي العربي (تسمية إنجليزي)"
                ElseIf close_lan = "2" Then
                    ComboBox7.Text = "AED"
                    ComboBox6.Text = "Standardized accounting system Emirates"
                    ComboBox5.Text = "English Gregorian calendar"
                End If
            Else
                If close_lan = "1" Or close_lan = "3" Then
                    ComboBox9.Text = "السعودية"
                ElseIf close_lan = "2" Then
                    ComboBox9.Text = "Saudi Arabia"
                End If
                TextBox16.Text = "966"
                If close_lan = "1" Or close_lan = "3" Then
                    ComboBox3.Text = "ريال سعودي"
                    ComboBox6.Text = "النظام المحاسبي السعودي"
                    ComboBox5.Text = "التقويم الميلادي العربي (تسمية إنجليزي)"
                ElseIf close_lan = "2" Then
                    ComboBox7.Text = "SAR"
                    ComboBox6.Text = "Standardized accounting system Saudi Arabia"
                    ComboBox5.Text = "English Gregorian calendar"
                End If
            End If

            ' With no stored database for this account, the panel opens with Data01 as the first
            ' name.
            If kk4 < 0 Then
                GroupPanel1.Visible = True
                GroupPanel1.BringToFront()
                TextBox3.Text = "Data01"

                TextBox8.Focus()
            Else
                Try
                    ' Starts from the last row. When txtxt of its name is not "E", a single-row
                    ' result jumps straight to Data01; otherwise the loop below searches earlier
                    ' rows.
                    data_row4 = data_set4.Tables(0).Rows(kk4)
                    dbname = data_row4.Item("usname")
                    If txtxt(dbname) <> "E" Then
                        If kk4 = "0" Then
                            dbname = "Data01"
                            GoTo 44
                        Else
                            ' Steps backward to the nearest row where txtxt returns "E". Passing
                            ' row 0 without a match resets the name to Data01.
                            For j = 1 To 10000
                                If kk4 - j >= 0 Then
                                    data_row4 = data_set4.Tables(0).Rows(kk4 - j)
                                    dbname = data_row4.Item("usname")
                                    If txtxt(dbname) = "E" Then
                                        Exit For
                                    End If
                                Else
                                    dbname = "Data01"
                                    GoTo 44
                                End If
5050:
                            Next
                        End If
                    End If
44:                 If dbname = "" Then
                        GroupPanel1.Visible = True
                        GroupPanel1.BringToFront()
                        TextBox3.Text = "Data01"
                        TextBox8.Focus()
                    End If
                    ' Derives the next name by incrementing the trailing digits. A last character
                    ' from 0 to 8 is bumped in place, so Data01 gives temp7 = 2 and file_name
                    ' Data02. A last 9 with a second-to-last digit from 0 to 8 carries into that
                    ' digit: Data09 becomes Data10 and Data19 becomes Data20. Any other ending,
                    ' such as Data99, gets 01 appended, giving Data9901. Names shorter than two
                    ' characters make Substring throw, which the A1962 handler reports.
                    Dim lx As Integer = dbname.Length - 1
                    Dim temp5 As String = dbname.Substring(lx, 1)
                    Dim temp6 As String = dbname.Substring(dbname.Trim.Length - 2, 1)
                    If temp5 = "0" Or temp5 = "1" Or temp5 = "2" Or temp5 = "3" Or temp5 = "4" Or temp5 = "5" Or temp5 = "6" Or temp5 = "7" Or temp5 = "8" Then
                        ' The String operand is converted to a number before adding, so "7" + 1
                        ' yields 8 and not "71".
                        Dim temp7 As String = dbname.Substring(dbname.Trim.Length - 1, 1) + 1
                        file_name = dbname.Trim.Remove(dbname.Trim.Length - 1, 1) & temp7
                    ElseIf temp6 = "0" Or temp6 = "1" Or temp6 = "2" Or temp6 = "3" Or temp6 = "4" Or temp6 = "5" Or temp6 = "6" Or temp6 = "7" Or temp6 = "8" Then
                        ' The + binds tighter than &, so temp6 + 1 is added before the
                        ' concatenation: "0" + 1 gives 1, and the result ends in "10".
                        file_name = dbname.Trim.Remove(dbname.Trim.Length - 2, 2) & temp6 + 1 & "0"
                    Else
                        file_name = dbname & "01"
                    End If
                    TextBox3.Text = file_name
                    ' TextBox20 is prefilled with the account code followed by "@".
                    TextBox20.Text = acc_code & "@"
                Catch ex As Exception
                    MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1962")
                End Try
            End If

            ' Resets DateTimePicker2 to 1 January of the year it currently shows. Day and month
            ' are both 01, so the string gives the same date whatever day/month order the current
            ' culture uses.
            Dim mytext2 As String = Format(DateTimePicker2.Value, "yyyy")
            DateTimePicker2.Text = "01/01/" & mytext2
            DateTimePicker2.Value = "01/01/" & mytext2
            DateTimePicker2.Refresh()
            ' The panel is shown again here so that it is visible on every path, including the
            ' paths where rows existed.
            GroupPanel1.Visible = True
            GroupPanel1.BringToFront()

            TextBox8.Text = ""
            ' TextBox18 always holds Main; only TextBox17 switches to the Arabic text when
            ' close_lan is 1 or 3.
            If close_lan = "1" Or close_lan = "3" Then
                TextBox17.Text = "الرئيسي"
                TextBox18.Text = "Main"
            ElseIf close_lan = "2" Then
                TextBox17.Text = "Main"
                TextBox18.Text = "Main"
            End If

            TextBox4.Text = ""
            TextBox5.Text = ""
            TextBox13.Text = ""
            TextBox8.Focus()
            ' Status_Drarador1 becomes "close" only when no exception reaches the outer handler.
            Status_Drarador1 = "close"
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1180")
        End Try
    End Sub

    ''' <summary>
    ''' The form is constructed before the permission check, so it exists even when uacounts is "0",
    ''' but it is shown only when access is allowed. A denial is reported inline through Label120 on
    ''' GroupBox5 rather than in a dialog, and most handlers below follow the same pattern.
    ''' </summary>
    Private Sub ButtonItem0201_Click(sender As Object, e As EventArgs) Handles ButtonItem0201.Click
        Dim myform As New Form113()
        If uacounts = "0" Then
            Label120.Text = "أنت لا تملك صلاحية فتح دليل الحسابات"
            GroupBox5.Visible = True
            GroupBox5.BringToFront()
        Else
            myform.Show()
        End If
    End Sub

    Private Sub ButtonItem0202_Click(sender As Object, e As EventArgs) Handles ButtonItem0202.Click
        Dim myform As New Form62()
        ' Runs Label49's MouseMove handler with Nothing as its event argument before the
        ' permission check.
        Call Label49_MouseMove(sender, Nothing)
        If umats = "0" Then
            Label120.Text = "أنت لا تملك صلاحية الدخول لدليل المواد"
            GroupBox5.Visible = True
            GroupBox5.BringToFront()
        Else
            myform.Show()
        End If
    End Sub

    Private Sub ButtonItem0203_Click(sender As Object, e As EventArgs) Handles ButtonItem0203.Click
        Dim myform As New Form123()
        If uemps = "0" Then
            Label120.Text = "أنت لا تملك صلاحية فتح دليل الموظفين"
            GroupBox5.Visible = True
            GroupBox5.BringToFront()
        Else
            myform.Show()
        End If
    End Sub

    Private Sub ButtonItem0204_Click(sender As Object, e As EventArgs) Handles ButtonItem0204.Click
        ' Reports a denial with a right-aligned message box instead of the GroupBox5 panel, and
        ' constructs Form138 only when access is allowed.
        If uaddrs = "0" Then
            MsgBox("عذراً لاتملك صلاحية فتح دليل العناوين", MsgBoxStyle.MsgBoxRight + MsgBoxStyle.Information, "تنبيه")
        Else
            Dim myform As New Form138()
            myform.Show()
        End If
    End Sub

    Private Sub ButtonItem0301_Click(sender As Object, e As EventArgs) Handles ButtonItem0301.Click
        Dim myform As New Form120()
        Call Label43_MouseMove(sender, Nothing)
        If ubonds = "0" Then
            Label120.Text = "أنت لا تملك صلاحية فتح سندات القيد"
            GroupBox5.Visible = True
            GroupBox5.BringToFront()
        Else
            myform.Show()
        End If
    End Sub

    Private Sub ButtonItem0302_Click(sender As Object, e As EventArgs) Handles ButtonItem0302.Click
        Dim myform As New Form20()
        Dim myform2 As New Form98()
        ' Both forms are built up front. After the ufbonds check, aml chooses Form98 when it
        ' equals 1 and Form20 when it equals "0"; any other aml value opens nothing.
        If ufbonds = "0" Then
            Label120.Text = "أنت لا تملك صلاحية فتح سند القيد الافتتاحي"
            GroupBox5.Visible = True
            GroupBox5.BringToFront()
        Else
            If aml = 1 Then
                myform2.Show()
            ElseIf aml = "0" Then
                myform.Show()
            End If
        End If
    End Sub

    Private Sub ButtonItem0303_Click(sender As Object, e As EventArgs) Handles ButtonItem0303.Click
        Dim myform As New Form8()
        If ugets = "0" Then
            Label120.Text = "أنت لا تملك صلاحية فتح سندات القبض"
            GroupBox5.Visible = True
            GroupBox5.BringToFront()
        Else
            myform.Show()
        End If
    End Sub

    Private Sub ButtonItem0304_Click(sender As Object, e As EventArgs) Handles ButtonItem0304.Click
        Dim myform As New Form6()
        If upays = "0" Then
            Label120.Text = "أنت لا تملك صلاحية فتح سندات الدفع"
            GroupBox5.Visible = True
            GroupBox5.BringToFront()
        Else
            myform.Show()
        End If
    End Sub

    Private Sub ButtonItem0305_Click(sender As Object, e As EventArgs) Handles ButtonItem0305.Click
        Dim myform As New Form9()
        If udailys = "0" Then
            Label120.Text = "أنت لا تملك صلاحية فتح سند يومية نقدية"
            GroupBox5.Visible = True
            GroupBox5.BringToFront()
        Else
            myform.Show()
        End If
    End Sub

    Private Sub ButtonItem0306_Click(sender As Object, e As EventArgs) Handles ButtonItem0306.Click
        Dim myform As New Form14()
        If ubals = "0" Then
            Label120.Text = "أنت لا تملك صلاحية فتح سندات الميزانية"
            GroupBox5.Visible = True
            GroupBox5.BringToFront()
        Else
            myform.Show()
        End If
    End Sub

    Private Sub ButtonItem0401_Click(sender As Object, e As EventArgs) Handles ButtonItem0401.Click
        ' possss caps the point-of-sale windows. At four or more, only a warning in the current
        ' language is shown, and no permission check or form follows.
        If possss >= 4 Then
            If close_lan = "1" Or close_lan = "3" Then
                MsgBox("لقد تجاوزت الحد المسموح لعدد نوافذ نقطة البيع الرجاء استخدام النافذة المفتوحة حاليا", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
            ElseIf close_lan = "2" Then
                MsgBox("You've exceeded the limit of the number of windows point of sale Please use two windows Opens are currently", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "Warning")
            End If
        Else
            If uc1 = "0" Then
                Label120.Text = "أنت لا تملك صلاحية فتح فواتير نقطة بيع"
                GroupBox5.Visible = True
                GroupBox5.BringToFront()
            Else
                Try
                    ' An empty or Nothing bas652, or any exception while testing it, falls back to
                    ' "67".
                    If bas652 = "" Or bas652 = Nothing Then
                        bas652 = "67"
                    End If
                Catch ex As Exception
                    bas652 = "67"
                End Try
                ' bas652 selects the point-of-sale window: "67" opens Form67 and "37" opens
                ' Form37. Any other value shows a warning, resets bas652 to "67" and opens Form67,
                ' so later clicks go straight to Form67.
                If bas652 = "67" Then
                    Dim myform As New Form67()
                    myform.Show()
                ElseIf bas652 = "37" Then
                    Dim myform As New Form37()
                    myform.Show()
                Else
                    MsgBox("يرجى اعادة ضبط نوع نقطع البيع اسواق مطاعم من خيارات الفواتير في لوحة التحكم", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
                    bas652 = "67"
                    Dim myform As New Form67()
                    myform.Show()
                End If
            End If
        End If
    End Sub

    Private Sub ButtonItem0402_Click(sender As Object, e As EventArgs) Handles ButtonItem0402.Click
        If usells = "0" Then
            Label120.Text = "أنت لا تملك صلاحية فتح فواتير المبيعات"
            GroupBox5.Visible = True
            GroupBox5.BringToFront()
        Else
            ' The checks run in order. bas750 = "1" opens form253 regardless of the other flags.
            ' Otherwise bas653 = "1" picks Form251 or Form103 according to bas785, and with
            ' neither flag set Form263 opens.
            If bas750 = "1" Then
                Dim myform As New form253()
                myform.Show()
            ElseIf bas653 = "1" Then
                If bas785 = "1" Then
                    Dim myform2 As New Form251()
                    myform2.Show()
                Else
                    Dim myform As New Form103()
                    myform.Show()
                End If
            Else
                Dim myform As New Form263()
                myform.Show()
            End If
        End If
    End Sub

    Private Sub ButtonItem0403_Click(sender As Object, e As EventArgs) Handles ButtonItem0403.Click
        If uresells = "0" Then
            Label120.Text = "أنت لا تملك صلاحية فتح مرتجع المبيعات"
            GroupBox5.Visible = True
            GroupBox5.BringToFront()
        Else
            Dim myform As New Form176()
            myform.Show()
        End If
    End Sub

    Private Sub ButtonItem0404_Click(sender As Object, e As EventArgs) Handles ButtonItem0404.Click
        ' Unlike its neighbours, this handler tests no permission flag and always shows FORM92
        ' after running Label109's MouseMove handler.
        Dim myform As New FORM92()
        Call Label109_MouseMove(sender, Nothing)

        myform.Show()
    End Sub

    Private Sub ButtonItem0405_Click(sender As Object, e As EventArgs) Handles ButtonItem0405.Click
        Dim myform As New Form115()
        If ubuys = "0" Then
            Label120.Text = "أنت لا تملك صلاحية فتح فواتير المشتريات"
            GroupBox5.Visible = True
            GroupBox5.BringToFront()
        Else
            myform.Show()
        End If
    End Sub

    Private Sub ButtonItem0406_Click(sender As Object, e As EventArgs) Handles ButtonItem0406.Click
        Dim myform As New Form241()
        If urebuys = "0" Then
            Label120.Text = "أنت لا تملك صلاحية فتح مرتجع المشتريات"
            GroupBox5.Visible = True
            GroupBox5.BringToFront()
        Else
            myform.Show()
        End If
    End Sub

    Private Sub ButtonItem0407_Click(sender As Object, e As EventArgs) Handles ButtonItem0407.Click
        ' Runs Label68's MouseMove handler before testing uc68, and builds Form66 only when access
        ' is allowed.
        Call Label68_MouseMove(sender, Nothing)
        If uc68 = "0" Then
            Label120.Text = "أنت لا تملك صلاحية فتح مناقلة المواد"
            GroupBox5.Visible = True
            GroupBox5.BringToFront()
        Else
            Dim myform As New Form66
            myform.Show()
        End If
    End Sub

    Private Sub ButtonItem0409_Click(sender As Object, e As EventArgs) Handles ButtonItem0409.Click
        ' ucss is compared with the number 1, so only that value grants access; every other value,
        ' not just "0", shows the denial box.
        If ucss = 1 Then
            Dim myform As New Form143()
            myform.Show()
        Else
            MsgBox("عذراً لاتملك صلاحية الدخول لهذه الفاتورة", MsgBoxStyle.MsgBoxRight + MsgBoxStyle.Information, "تنبيه")
        End If
    End Sub

    Private Sub ButtonItem0411_Click(sender As Object, e As EventArgs) Handles ButtonItem0411.Click
        ' A denial here goes through a message box, and any uc16 value other than "0" opens
        ' Form77.
        If uc16 = "0" Then
            MsgBox("أنت لا تملك صلاحية الدخول لفاتورة استيراد", MsgBoxStyle.MsgBoxRight + MsgBoxStyle.Information, "تنبيه")
        Else
            Dim myform As New Form77()
            myform.Show()
        End If
    End Sub

    Private Sub ButtonItem0601_Click(sender As Object, e As EventArgs) Handles ButtonItem0601.Click
        ' Runs the same Label68 MouseMove handler as the material-transfer button before uminvs is
        ' tested.
        Call Label68_MouseMove(sender, Nothing)
        Dim myform As New Form39()
        If uminvs = "0" Then
            Label120.Text = "أنت لا تملك صلاحية فتح جرد المواد"
            GroupBox5.Visible = True
            GroupBox5.BringToFront()
        Else
            myform.Show()
        End If
    End Sub
End Class
