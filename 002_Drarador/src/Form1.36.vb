' Handles several controls on one form: a button that bulk-writes rows to SQL Server, a menu item
' that opens another form, a country selector that fills region fields, and two panel buttons. The
' bulk path runs from Button31_Click into insert_record170. That method builds a parameterized
' INSERT of 170 values, opens a new connection from CSUD for that one statement, closes it, and
' rethrows any error, so the caller's loop stops at the first failed row. insert_record170 also
' replaces the form-level oCmd on every call, so code that reads oCmd afterwards gets the command
' made by the latest call. The country selector rewrites the dialing code, city list, currency,
' accounting system, a radio choice and four number boxes together.
Imports System.Data.SqlClient

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Writes the same fixed row of 170 text values into the bill2 table again and again. It runs
    ''' on the UI thread, so the form does not respond until the loop finishes or an insert fails.
    ''' </summary>
    Private Sub Button31_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button31.Click
        Try
            ' 0 To 200000 is inclusive, so a clean run makes 200,001 calls, each opening and
            ' closing its own connection. Nothing here undoes rows already written when a later
            ' call fails.
            For i = 0 To 200000
                ' A failed insert is rethrown by insert_record170, which ends the loop. The handler
                ' below then shows the error once.
                Call insert_record170("bill2",
                    "سامي خالد يوسف", "سامي خالد يوسف", "سامي خالد يوسف", "سامي خالد يوسف", "سامي خالد يوسف", "سامي خالد يوسف", "سامي خالد يوسف", "سامي خالد يوسف", "سامي خالد يوسف", "سامي خالد يوسف",
                    "سامي خالد يوسف", "سامي خالد يوسف", "سامي خالد يوسف", "سامي خالد يوسف", "سامي خالد يوسف", "سامي خالد يوسف", "سامي خالد يوسف", "سامي خالد يوسف", "سامي خالد يوسف", "سامي خالد يوسف",
                    "سامي خالد يوسف", "سامي خالد يوسف", "سامي خالد يوسف", "سامي خالد يوسف", "سامي خالد يوسف", "سامي خالد يوسف", "سامي خالد يوسف", "سامي خالد يوسف", "سامي خالد يوسف", "سامي خالد يوسف",
                    "سامي خالد يوسف", "سامي خالد يوسف", "سامي خالد يوسف", "سامي خالد يوسف", "سامي خالد يوسف", "سامي خالد يوسف", "سامي خالد يوسف", "سامي خالد يوسف", "سامي خالد يوسف", "سامي خالد يوسف",
                    "سامي خالد يوسف", "سامي خالد يوسف", "سامي خالد يوسف", "سامي خالد يوسف", "سامي خالد يوسف", "سامي خالد يوسف", "سامي خالد يوسف", "سامي خالد يوسف", "سامي خالد يوسف", "سامي خالد يوسف",
                    "سامي خالد يوسف", "سامي خالد يوسف", "سامي خالد يوسف", "سامي خالد يوسف", "سامي خالد يوسف", "سامي خالد يوسف", "سامي خالد يوسف", "سامي خالد يوسف", "سامي خالد يوسف", "سامي خالد يوسف",
                    "سامي خالد يوسف", "سامي خالد يوسف", "سامي خالد يوسف", "سامي خالد يوسف", "سامي خالد يوسف", "سامي خالد يوسف", "سامي خالد يوسف", "سامي خالد يوسف", "سامي خالد يوسف", "سامي خالد يوسف",
                    "سامي خالد يوسف", "سامي خالد يوسف", "سامي خالد يوسف", "سامي خالد يوسف", "سامي خالد يوسف", "سامي خالد يوسف", "سامي خالد يوسف", "سامي خالد يوسف", "سامي خالد يوسف", "سامي خالد يوسف",
                    "سامي خالد يوسف", "سامي خالد يوسف", "سامي خالد يوسف", "سامي خالد يوسف", "سامي خالد يوسف", "سامي خالد يوسف", "سامي خالد يوسف", "سامي خالد يوسف", "سامي خالد يوسف", "سامي خالد يوسف",
                    "سامي خالد يوسف", "سامي خالد يوسف", "سامي خالد يوسف", "سامي خالد يوسف", "سامي خالد يوسف", "سامي خالد يوسف", "سامي خالد يوسف", "سامي خالد يوسف", "سامي خالد يوسف", "سامي خالد يوسف",
                    "سامي خالد يوسف", "سامي خالد يوسف", "سامي خالد يوسف", "سامي خالد يوسف", "سامي خالد يوسف", "سامي خالد يوسف", "سامي خالد يوسف", "سامي خالد يوسف", "سامي خالد يوسف", "سامي خالد يوسف",
                    "سامي خالد يوسف", "سامي خالد يوسف", "سامي خالد يوسف", "سامي خالد يوسف", "سامي خالد يوسف", "سامي خالد يوسف", "سامي خالد يوسف", "سامي خالد يوسف", "سامي خالد يوسف", "سامي خالد يوسف",
                    "سامي خالد يوسف", "سامي خالد يوسف", "سامي خالد يوسف", "سامي خالد يوسف", "سامي خالد يوسف", "سامي خالد يوسف", "سامي خالد يوسف", "سامي خالد يوسف", "سامي خالد يوسف", "سامي خالد يوسف",
                    "سامي خالد يوسف", "سامي خالد يوسف", "سامي خالد يوسف", "سامي خالد يوسف", "سامي خالد يوسف", "سامي خالد يوسف", "سامي خالد يوسف", "سامي خالد يوسف", "سامي خالد يوسف", "سامي خالد يوسف",
                    "سامي خالد يوسف", "سامي خالد يوسف", "سامي خالد يوسف", "سامي خالد يوسف", "سامي خالد يوسف", "سامي خالد يوسف", "سامي خالد يوسف", "سامي خالد يوسف", "سامي خالد يوسف", "سامي خالد يوسف",
                    "سامي خالد يوسف", "سامي خالد يوسف", "سامي خالد يوسف", "سامي خالد يوسف", "سامي خالد يوسف", "سامي خالد يوسف", "سامي خالد يوسف", "سامي خالد يوسف", "سامي خالد يوسف", "سامي خالد يوسف",
                    "سامي خالد يوسف", "سامي خالد يوسف", "سامي خالد يوسف", "سامي خالد يوسف", "سامي خالد يوسف", "سامي خالد يوسف", "سامي خالد يوسف", "سامي خالد يوسف", "سامي خالد يوسف", "سامي خالد يوسف")

            Next
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4646")
        End Try
    End Sub

    Public Sub insert_record170(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String, ByVal t5 As String, ByVal t6 As String, ByVal t7 As String, ByVal t8 As String, ByVal t9 As String, ByVal t10 As String, ByVal t11 As String, ByVal t12 As String, ByVal t13 As String, _
                                ByVal t14 As String, ByVal t15 As String, ByVal t16 As String, ByVal t17 As String, ByVal t18 As String, ByVal t19 As String, ByVal t20 As String, ByVal t21 As String, ByVal t22 As String, ByVal t23 As String, ByVal t24 As String, ByVal t25 As String, ByVal t26 As String, ByVal t27 As String, ByVal t28 As String, ByVal t29 As String, ByVal t30 As String, _
                                ByVal t31 As String, ByVal t32 As String, ByVal t33 As String, ByVal t34 As String, ByVal t35 As String, ByVal t36 As String, ByVal t37 As String, ByVal t38 As String, ByVal t39 As String, ByVal t40 As String, ByVal t41 As String, ByVal t42 As String, ByVal t43 As String, ByVal t44 As String, ByVal t45 As String, ByVal t46 As String, ByVal t47 As String, _
                                ByVal t48 As String, ByVal t49 As String, ByVal t50 As String, ByVal t51 As String, ByVal t52 As String, ByVal t53 As String, ByVal t54 As String, ByVal t55 As String, ByVal t56 As String, ByVal t57 As String, ByVal t58 As String, ByVal t59 As String, ByVal t60 As String, ByVal t61 As String, ByVal t62 As String, ByVal t63 As String, ByVal t64 As String, ByVal t65 As String, _
                                ByVal t66 As String, ByVal t67 As String, ByVal t68 As String, ByVal t69 As String, ByVal t70 As String, ByVal t71 As String, ByVal t72 As String, ByVal t73 As String, ByVal t74 As String, ByVal t75 As String, ByVal t76 As String, ByVal t77 As String, ByVal t78 As String, ByVal t79 As String, ByVal t80 As String, ByVal t81 As String, ByVal t82 As String, ByVal t83 As String, _
                                ByVal t84 As String, ByVal t85 As String, ByVal t86 As String, ByVal t87 As String, ByVal t88 As String, ByVal t89 As String, ByVal t90 As String, ByVal t91 As String, ByVal t92 As String, ByVal t93 As String, ByVal t94 As String, ByVal t95 As String, ByVal t96 As String, ByVal t97 As String, ByVal t98 As String, ByVal t99 As String, ByVal t100 As String, ByVal t101 As String, _
                                ByVal t102 As String, ByVal t103 As String, ByVal t104 As String, ByVal t105 As String, ByVal t106 As String, ByVal t107 As String, ByVal t108 As String, ByVal t109 As String, ByVal t110 As String, ByVal t111 As String, ByVal t112 As String, ByVal t113 As String, ByVal t114 As String, ByVal t115 As String, ByVal t116 As String, ByVal t117 As String, ByVal t118 As String, ByVal t119 As String, _
                                ByVal t120 As String, ByVal t121 As String, ByVal t122 As String, ByVal t123 As String, ByVal t124 As String, ByVal t125 As String, ByVal t126 As String, ByVal t127 As String, ByVal t128 As String, ByVal t129 As String, ByVal t130 As String, ByVal t131 As String, ByVal t132 As String, ByVal t133 As String, ByVal t134 As String, ByVal t135 As String, ByVal t136 As String, ByVal t137 As String, _
                                ByVal t138 As String, ByVal t139 As String, ByVal t140 As String, ByVal t141 As String, ByVal t142 As String, ByVal t143 As String, ByVal t144 As String, ByVal t145 As String, ByVal t146 As String, ByVal t147 As String, ByVal t148 As String, ByVal t149 As String, ByVal t150 As String, ByVal t151 As String, ByVal t152 As String, ByVal t153 As String, ByVal t154 As String, ByVal t155 As String, _
                                ByVal t156 As String, ByVal t157 As String, ByVal t158 As String, ByVal t159 As String, ByVal t160 As String, ByVal t161 As String, ByVal t162 As String, ByVal t163 As String, ByVal t164 As String, ByVal t165 As String, ByVal t166 As String, ByVal t167 As String, ByVal t168 As String, ByVal t169 As String, ByVal t170 As String)

        ' oCmd is a form-level field, replaced on each call. Only its Connection is used here; the
        ' statement itself runs through oleCom below.
        oCmd = New SqlCommand
        ' A fresh SqlConnection per call, built from the CSUD connection string. It stays closed
        ' until the Try below.
        oCmd.Connection = New SqlConnection(CSUD)

        ' Gathering the arguments into one array lets the two loops below name and bind them by
        ' index. values(n) holds t(n+1), so values(0) is t1 and values(169) is t170.
        Dim values As String() = {t1, t2, t3, t4, t5, t6, t7, t8, t9, t10, t11, t12, t13, t14, t15, t16, t17, t18, t19, t20,
            t21, t22, t23, t24, t25, t26, t27, t28, t29, t30, t31, t32, t33, t34, t35, t36, t37, t38, t39, t40,
            t41, t42, t43, t44, t45, t46, t47, t48, t49, t50, t51, t52, t53, t54, t55, t56, t57, t58, t59, t60,
            t61, t62, t63, t64, t65, t66, t67, t68, t69, t70, t71, t72, t73, t74, t75, t76, t77, t78, t79, t80,
            t81, t82, t83, t84, t85, t86, t87, t88, t89, t90, t91, t92, t93, t94, t95, t96, t97, t98, t99, t100,
            t101, t102, t103, t104, t105, t106, t107, t108, t109, t110, t111, t112, t113, t114, t115, t116, t117, t118, t119, t120,
            t121, t122, t123, t124, t125, t126, t127, t128, t129, t130, t131, t132, t133, t134, t135, t136, t137, t138, t139, t140,
            t141, t142, t143, t144, t145, t146, t147, t148, t149, t150, t151, t152, t153, t154, t155, t156, t157, t158, t159, t160,
            t161, t162, t163, t164, t165, t166, t167, t168, t169, t170}
        ' names matches values in length, 170 entries. Worked: n = 0 gives "@t1" and n = 169 gives
        ' "@t170". The same index later pairs each name with its value.
        Dim names(values.Length - 1) As String
        For n As Integer = 0 To values.Length - 1
            names(n) = "@t" & (n + 1).ToString()
        Next

        Dim str As String
        ' For table_name "bill2" this gives "insert into bill2 values ( @t1,@t2,...,@t170)". With
        ' no column list, SQL Server matches values to the table's columns by position. The
        ' table's column order therefore decides where each tN lands, and the statement fails if
        ' the table cannot take exactly 170 values.
        str = "insert into " & table_name & " values ( " & String.Join(",", names) & ")"
        ' oleCom shares oCmd's connection object, so opening oCmd.Connection in the Try is what
        ' lets oleCom execute.
        Dim oleCom As New SqlCommand(str, oCmd.Connection)
        For n As Integer = 0 To values.Length - 1
            ' A Nothing argument is bound as an empty string, so that column gets '' rather than
            ' NULL. AddWithValue infers NVarChar from the String value, which keeps the Arabic
            ' text as Unicode.
            oleCom.Parameters.AddWithValue(names(n), If(values(n), String.Empty))
        Next
        Try
            ' Open sits inside the Try, so a connection failure is rethrown and Finally still
            ' runs. Close on a connection that never opened does nothing.
            oCmd.Connection.Open()
            ' The affected-row count from ExecuteNonQuery is discarded. Success is signalled only
            ' by the absence of an exception.
            oleCom.ExecuteNonQuery()
        Catch exp As Exception
            ' The error is rethrown, so the caller can tell that a row failed.
            Throw
        Finally
            ' Closing in Finally releases the connection on success and on the rethrow path alike,
            ' so a long run from Button31 does not leave one open per failed call.
            oCmd.Connection.Close()
        End Try
    End Sub

    Private Sub ButtonItem99_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonItem99.Click
        ' Each click builds a new Form198 and shows it without blocking, so repeated clicks open
        ' several independent copies.
        Dim frm As New Form198
        frm.Show()
    End Sub

    ''' <summary>
    ''' Fills region fields from the country name shown in ComboBox9. It sets the dialing code in
    ''' TextBox16, the city list in ComboBox8, the currency name in ComboBox3, the currency code in
    ''' ComboBox7, the accounting system text in ComboBox6, one radio button, and one shared value
    ''' in TextBox22 to TextBox25. Matching is on the exact Arabic text, not the index, so a renamed
    ''' item falls through every branch.
    ''' </summary>
    Private Sub ComboBox9_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox9.SelectedIndexChanged

        ' The seven branches cover Saudi Arabia, Syria, Lebanon, Egypt, the UAE, Qatar and Oman,
        ' checked in that order.
        If ComboBox9.Text = "السعودية" Then
            ' The international dialing code, written without a plus sign or leading zeros.
            TextBox16.Text = "966"
            ' Clear comes first so cities from a previously chosen country do not stay in the
            ' list.
            ComboBox8.Items.Clear()
            ComboBox8.Items.Add("الرياض")
            ComboBox8.Items.Add("جدة")
            ComboBox8.Items.Add("مكة")
            ComboBox8.Items.Add("الطائف")
            ComboBox8.Items.Add("المدينة المنورة")
            ComboBox8.Items.Add("ينبع")
            ComboBox8.Items.Add("نيوم")
            ComboBox8.Items.Add("الدمام")
            ComboBox8.Items.Add("الخبر")
            ComboBox8.Items.Add("الاحساء")
            ComboBox8.Items.Add("الجبيل")
            ComboBox8.Items.Add("القصيم")
            ComboBox8.Items.Add("بريدة")
            ComboBox8.Items.Add("حفر الباطن")
            ComboBox8.Items.Add("تبوك")
            ComboBox8.Items.Add("سكاكا")
            ComboBox8.Items.Add("وادي الدواسر")
            ComboBox8.Items.Add("ابها")
            ComboBox8.Items.Add("جيزان")
            ComboBox8.Items.Add("نجران")
            ComboBox8.Items.Add("خميس مشيط")
            ' The currency name and its ISO 4217 code are set as a pair; keep both in step when
            ' editing a branch.
            ComboBox3.Text = "ريال سعودي"
            ComboBox7.Text = "SAR"
            ComboBox6.Text = "النظام المحاسبي السعودي"
            ' Setting Checked on one radio button clears any other radio button in its container,
            ' so each branch leaves one selected choice.
            RadioButton6.Checked = True
            ' Within a branch all four boxes get the same number. Saudi Arabia and Lebanon get 15,
            ' Egypt gets 14, and Syria, the UAE, Qatar and Oman get 5.
            TextBox25.Text = "15"
            TextBox24.Text = "15"
            TextBox23.Text = "15"
            TextBox22.Text = "15"
        ElseIf ComboBox9.Text = "سورية" Then
            TextBox16.Text = "963"
            ComboBox8.Items.Clear()
            ComboBox8.Items.Add("دمشق")
            ComboBox8.Items.Add("حلب")
            ComboBox8.Items.Add("حمص")
            ComboBox8.Items.Add("حماه")
            ComboBox8.Items.Add("طرطوس")
            ComboBox8.Items.Add("اللاذقية")
            ComboBox8.Items.Add("جبلة")
            ComboBox8.Items.Add("ادلب")
            ComboBox8.Items.Add("درعا")
            ComboBox8.Items.Add("السويداء")
            ComboBox8.Items.Add("القامشلي")
            ComboBox8.Items.Add("الرقة")
            ComboBox8.Items.Add("دير الزور")
            ComboBox8.Items.Add("البوكمال")
            ComboBox3.Text = "ليرة سورية"
            ComboBox7.Text = "SYP"
            ComboBox6.Text = "النظام المحاسبي السوري"
            ' Syria is the only branch that selects RadioButton1; the other six select
            ' RadioButton6.
            RadioButton1.Checked = True
            TextBox25.Text = "5"
            TextBox24.Text = "5"
            TextBox23.Text = "5"
            TextBox22.Text = "5"
        ElseIf ComboBox9.Text = "لبنان" Then
            TextBox16.Text = "961"
            ComboBox8.Items.Clear()
            ComboBox8.Items.Add("بيروت")
            ComboBox3.Text = "ليرة لبنانية"
            ComboBox7.Text = "LBP"
            ' Lebanon gets a single city and reuses the Syrian accounting system text rather than
            ' one of its own.
            ComboBox6.Text = "النظام المحاسبي السوري"
            RadioButton6.Checked = True
            TextBox25.Text = "15"
            TextBox24.Text = "15"
            TextBox23.Text = "15"
            TextBox22.Text = "15"
        ElseIf ComboBox9.Text = "مصر" Then
            ' Egypt's code has two digits, unlike the three-digit codes in the other branches, so
            ' code reading TextBox16 cannot assume a fixed length.
            TextBox16.Text = "20"
            ComboBox8.Items.Clear()
            ComboBox8.Items.Add("القاهرة")
            ComboBox8.Items.Add("الاسكندرية")
            ComboBox8.Items.Add("اسوان")
            ComboBox8.Items.Add("اسيوط")
            ComboBox8.Items.Add("البحيرة")
            ComboBox8.Items.Add("بني سويف")
            ComboBox8.Items.Add("الدهلقية")
            ComboBox8.Items.Add("دمياط")
            ComboBox8.Items.Add("الفيوم")
            ComboBox8.Items.Add("الغربية")
            ComboBox8.Items.Add("الجيزة")
            ComboBox8.Items.Add("الاسماعلية")
            ComboBox8.Items.Add("كفر الشيخ")
            ComboBox8.Items.Add("الاقصر")
            ComboBox8.Items.Add("مطروح")
            ComboBox8.Items.Add("المنيا")
            ComboBox8.Items.Add("المنوفية")
            ComboBox8.Items.Add("الوادي الجديد")
            ComboBox8.Items.Add("شمال سيناء")
            ComboBox8.Items.Add("بور سعيد")
            ComboBox8.Items.Add("القليوبية")
            ComboBox8.Items.Add("قنل")
            ComboBox8.Items.Add("البحر الاحمر")
            ComboBox8.Items.Add("الشرقية")
            ComboBox8.Items.Add("سوهاج")
            ComboBox8.Items.Add("جنوب سيناء")
            ComboBox8.Items.Add("السويس")
            ComboBox3.Text = "جنيه مصري"
            ComboBox7.Text = "EGP"
            ComboBox6.Text = "النظام المحاسبي المصري"
            RadioButton6.Checked = True
            TextBox25.Text = "14"
            TextBox24.Text = "14"
            TextBox23.Text = "14"
            TextBox22.Text = "14"

        ElseIf ComboBox9.Text = "الامارات" Then
            TextBox16.Text = "971"
            ComboBox8.Items.Clear()
            ComboBox8.Items.Add("دبي")
            ComboBox8.Items.Add("ابو ظبي")
            ComboBox8.Items.Add("الشارقة")
            ComboBox8.Items.Add("عجمان")
            ComboBox3.Text = "درهم اماراتي"
            ComboBox7.Text = "AED"
            ComboBox6.Text = "النظام المحاسبي الاماراتي"
            RadioButton6.Checked = True
            TextBox25.Text = "5"
            TextBox24.Text = "5"
            TextBox23.Text = "5"
            TextBox22.Text = "5"

        ElseIf ComboBox9.Text = "قطر" Then
            TextBox16.Text = "974"
            ComboBox8.Items.Clear()
            ComboBox8.Items.Add("الدوحة")
            ComboBox8.Items.Add("الخور")
            ComboBox8.Items.Add("الشمال")
            ComboBox8.Items.Add("الوكرة")
            ComboBox8.Items.Add("الشحانية")
            ComboBox8.Items.Add("ام صلال")
            ComboBox8.Items.Add("الريان")
            ComboBox8.Items.Add("الضعاين")
            ComboBox3.Text = "ريال قطري"
            ComboBox7.Text = "QAR"
            ' Qatar, and Oman below, reuse the Saudi accounting system text.
            ComboBox6.Text = "النظام المحاسبي السعودي"
            RadioButton6.Checked = True
            TextBox25.Text = "5"
            TextBox24.Text = "5"
            TextBox23.Text = "5"
            TextBox22.Text = "5"

        ElseIf ComboBox9.Text = "سلطنة عمان" Then
            TextBox16.Text = "968"
            ComboBox8.Items.Clear()
            ComboBox8.Items.Add("مسقط")
            ComboBox8.Items.Add("ظفار")
            ComboBox8.Items.Add("مسندم")
            ComboBox8.Items.Add("البريمي")
            ComboBox8.Items.Add("الداخلية")
            ComboBox8.Items.Add("شمال الباطنة")
            ComboBox8.Items.Add("جنوب الباطنة")
            ComboBox3.Text = "ريال عماني"
            ComboBox7.Text = "OMR"
            ComboBox6.Text = "النظام المحاسبي السعودي"
            RadioButton6.Checked = True
            TextBox25.Text = "5"
            TextBox24.Text = "5"
            TextBox23.Text = "5"
            TextBox22.Text = "5"
        End If
        ' Runs after every branch and selects the first city. If the text matches no branch,
        ' ComboBox8 keeps its earlier items and shows the first of them. If the list has never
        ' been filled, Items(0) throws ArgumentOutOfRangeException.
        ComboBox8.Text = ComboBox8.Items(0)
    End Sub

    Private Sub ButtonX2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonX2.Click
        ' Passes this click's sender and event arguments straight to Process4_Exited, so the
        ' button does whatever that method does, with ButtonX2 as sender.
        Process4_Exited(sender, e)
    End Sub

    Private Sub ButtonX3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonX3.Click
        ' gvisible is a string field; "0" is stored here at the same time as the panel is hidden.
        gvisible = "0"
        Me.GroupPanel1.Visible = False
        ' SendToBack moves the panel to the bottom of its parent's z-order. If it is later made
        ' visible again without BringToFront, it can sit behind sibling controls.
        Me.GroupPanel1.SendToBack()
    End Sub
End Class
