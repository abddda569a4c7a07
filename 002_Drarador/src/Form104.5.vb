' Validates and stores an item record when a toolbar button on the item form is clicked. The
' handler checks the required inputs, fills blank companion fields from their partners, and builds
' a combined text string. It then runs duplicate checks on the item code, the optional second- and
' third-unit barcodes and, when bnshow is 1, the name. The field r_nn picks the path: "n" always
' inserts, while "A" inserts or updates depending on ComboBox2. close_lan picks the message
' language, and every path that finishes without an early exit or exception ends by reloading the
' list through lod_lisv.
Imports System.Data.SqlClient
Imports Microsoft.VisualBasic.DateAndTime
Imports DevComponents.DotNetBar
Imports Microsoft

Partial Public Class Form104
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Passed to ch_bar_code and chhek_m only on the update path, where the other paths pass 0;
    ''' nothing in this handler assigns it, so it must be set before the click.
    ''' </summary>
    Private se As Integer
    ''' <summary>
    ''' Mode flag read by the click handler: "n" takes the insert path, "A" defers to ComboBox2, and
    ''' any other value skips every check and save and only reloads the list.
    ''' </summary>
    Dim r_nn As String
    ''' <summary>
    ''' Rebuilt on every click from the name fields, code and unit barcodes; this handler writes it
    ''' but never reads it.
    ''' </summary>
    Dim en_mcom As String

    ''' <summary>
    ''' Holds the third-unit barcode per the messages tied to it; ch_bar_code checks it with index 3
    ''' only when it is non-blank.
    ''' </summary>
    Friend WithEvents TextBox17 As System.Windows.Forms.TextBox
    ''' <summary>
    ''' Turned red when the third-unit barcode is reported as in use.
    ''' </summary>
    Friend WithEvents Label41 As System.Windows.Forms.Label
    ''' <summary>
    ''' Holds the second-unit barcode per the messages tied to it; ch_bar_code checks it with index
    ''' 2 only when it is non-blank.
    ''' </summary>
    Friend WithEvents TextBox21 As System.Windows.Forms.TextBox
    ''' <summary>
    ''' Turned red when the second-unit barcode is reported as in use.
    ''' </summary>
    Friend WithEvents Label42 As System.Windows.Forms.Label

    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        Try
            ' Required-field checks run first and each exits on failure, so no duplicate lookup or
            ' save happens until all four pass; a unit of exactly "0" after trimming counts as
            ' invalid, but a blank unit does not stop here.
            If ComboBox3.Text.Trim = "0" Then
                MsgBox("لقد قمت بادخال اسم وحدة خطأ الرجاء التاكد", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
                Exit Sub
            End If
            If TextBox12.Text = "" Then
                MsgBox("يجب أن تكتب رمزاً للمادة", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
                Exit Sub
            End If

            If TextBox11.Text = "" Then
                MsgBox("يجب أن تكتب اسماً للمادة", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
                Exit Sub
            End If

            If ComboBox10.Text = "" Then
                MsgBox("يجب أن تكتب حساب بضاعة آخر مدة", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
                Exit Sub
            End If
            ' Fills a blank TextBox57 with the trimmed TextBox11; the name check above has already
            ' rejected a blank TextBox11.
            If TextBox57.Text = "" Then
                TextBox57.Text = TextBox11.Text.Trim
            ElseIf TextBox11.Text = "" Then
                TextBox11.Text = TextBox57.Text.Trim
            End If
            ' Mirrors the unit between ComboBox9 and ComboBox3 so whichever one is blank takes the
            ' other's trimmed text; if both are blank, both stay blank.
            If ComboBox9.Text.Trim = "" Then
                ComboBox9.Text = ComboBox3.Text.Trim
            ElseIf ComboBox3.Text.Trim = "" Then
                ComboBox3.Text = ComboBox9.Text.Trim
            End If
            ' Normalises TextBox28 to a number; Val reads leading digits, so "abc" or "" becomes
            ' 1, "2.5kg" becomes 2.5 and " 3 " becomes 3.
            If Val(TextBox28.Text.Trim) = 0 Then
                TextBox28.Text = 1
            Else
                TextBox28.Text = Val(TextBox28.Text.Trim)
            End If

            ' Joins five fields with single spaces; Trim only strips the ends, so
            ' "Tea","Tea","T01","","B3" gives "Tea Tea T01  B3" with a double space left in the
            ' middle.
            en_mcom = TextBox11.Text.Trim & " " & TextBox57.Text.Trim & " " & TextBox12.Text.Trim & " " & TextBox21.Text.Trim & " " & TextBox17.Text.Trim
            en_mcom = en_mcom.Trim
            ' Called with the trimmed TextBox9 and the trimmed item code before any branch, so it
            ' runs even when a later duplicate check aborts the save.
            sfraction(TextBox9.Text.Trim, TextBox12.Text.Trim)

            ' Insert path: duplicates are looked up with 0 and "s", unlike the update path, which
            ' passes se and "u".
            If r_nn = "n" Then


                ' A result of exactly "y" is a conflict; the handler switches to the first tab,
                ' selects the code text, marks Label59 red and exits, and nothing in this handler
                ' clears that red again.
                If ch_bar_code(TextBox12.Text.Trim, 0, "s", 1) = "y" Then
                    TabControl2.SelectedTab = tabItem1
                    TextBox12.Select()
                    TextBox12.Focus()
                    TextBox12.SelectAll()
                    Label59.BackColor = Color.Red
                    ' Values 1 and 3 show the Arabic text and 2 shows English; any other value
                    ' shows no message, but the field is still highlighted and the handler still
                    ' exits.
                    If close_lan = "1" Then
                        MsgBox("الرجاء التحقق من رمز المادة لانه مستخدم", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
                    ElseIf close_lan = "2" Then
                        MsgBox("Please check the Item number for it exists", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
                    ElseIf close_lan = "3" Then
                        MsgBox("الرجاء التحقق من رمز المادة لانه مستخدم", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
                    End If

                    Exit Sub
                End If

                ' The second-unit barcode is optional, so it is looked up only when non-blank; on
                ' a conflict the second tab is shown.
                If TextBox21.Text.Trim <> "" Then
                    If ch_bar_code(TextBox21.Text.Trim, 0, "s", 2) = "y" Then
                        TabControl2.SelectedTab = tabItem2
                        TextBox21.Select()
                        TextBox21.Focus()
                        TextBox21.SelectAll()
                        Label42.BackColor = Color.Red
                        If close_lan = "1" Then
                            MsgBox("الرجاء التحقق من باركود الوحدة الثانية لانه مستخدم", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
                        ElseIf close_lan = "2" Then
                            MsgBox("Please check barcode second unit because it exists", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
                        ElseIf close_lan = "3" Then
                            MsgBox("الرجاء التحقق من باركود الوحدة الثانية لانه مستخدم", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
                        End If
                        Exit Sub
                    End If
                End If

                ' Same optional check for the third-unit barcode, using index 3 and Label41.
                If TextBox17.Text.Trim <> "" Then

                    If ch_bar_code(TextBox17.Text.Trim, 0, "s", 3) = "y" Then
                        TabControl2.SelectedTab = tabItem2
                        TextBox17.Select()
                        TextBox17.Focus()
                        TextBox17.SelectAll()
                        Label41.BackColor = Color.Red
                        If close_lan = "1" Then
                            MsgBox("الرجاء التحقق من باركود الوحدة الثالثة لانه مستخدم", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
                        ElseIf close_lan = "2" Then
                            MsgBox("Please check barcode third unit because it exists", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
                        ElseIf close_lan = "3" Then
                            MsgBox("الرجاء التحقق من باركود الوحدة الثالثة لانه مستخدم", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
                        End If
                        Exit Sub
                    End If
                End If

                ' The name uniqueness check is applied only when bnshow equals 1; with any other
                ' value a repeated name is accepted.
                If bnshow = 1 Then

                    If chhek_m(TextBox11.Text.Trim, 0) = "y" Then
                        TextBox11.Select()
                        TextBox11.Focus()
                        TextBox11.SelectAll()
                        Label94.BackColor = Color.Red
                        If close_lan = "1" Then
                            MsgBox("الرجاء التحقق من الاسم لأنه مستخدم", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
                        ElseIf close_lan = "2" Then
                            MsgBox("Please check the name of this item because is it used ", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "Warning")
                        ElseIf close_lan = "3" Then
                            MsgBox("الرجاء التحقق من الاسم لأنه مستخدم", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
                        End If
                        Exit Sub
                    End If
                End If
                ' Runs only after every check passes: sav stores the record, pr_photo follows it,
                ' a success message appears, and ToolStripButton3_Click is called directly with
                ' the same sender and arguments.
                sav()
                pr_photo()
                MsgBox("لقد تم إضافة المادة بنجاح ", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
                ToolStripButton3_Click(sender, e)
            ElseIf r_nn = "A" Then
                ' The first literal repeats the insert path step for step, with 0 and "s" lookups,
                ' sav and the ToolStripButton3_Click call.
                If ComboBox2.Text = "إضافة كاملة" Then
                    If ch_bar_code(TextBox12.Text.Trim, 0, "s", 1) = "y" Then
                        TabControl2.SelectedTab = tabItem1
                        TextBox12.Select()
                        TextBox12.Focus()
                        TextBox12.SelectAll()
                        Label59.BackColor = Color.Red
                        If close_lan = "1" Then
                            MsgBox("الرجاء التحقق من رمز المادة لانه مستخدم", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
                        ElseIf close_lan = "2" Then
                            MsgBox("Please check the Item number for it exists", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
                        ElseIf close_lan = "3" Then
                            MsgBox("الرجاء التحقق من رمز المادة لانه مستخدم", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
                        End If
                        Exit Sub
                    End If

                    If TextBox21.Text.Trim <> "" Then
                        If ch_bar_code(TextBox21.Text.Trim, 0, "s", 2) = "y" Then
                            TabControl2.SelectedTab = tabItem2
                            TextBox21.Select()
                            TextBox21.Focus()
                            TextBox21.SelectAll()
                            Label42.BackColor = Color.Red
                            If close_lan = "1" Then
                                MsgBox("الرجاء التحقق من باركود الوحدة الثانية لانه مستخدم", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
                            ElseIf close_lan = "2" Then
                                MsgBox("Please check barcode second unit because it exists", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
                            ElseIf close_lan = "3" Then
                                MsgBox("الرجاء التحقق من باركود الوحدة الثانية لانه مستخدم", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
                            End If
                            Exit Sub
                        End If
                    End If

                    If TextBox17.Text.Trim <> "" Then
                        If ch_bar_code(TextBox17.Text.Trim, 0, "s", 3) = "y" Then
                            TabControl2.SelectedTab = tabItem2
                            TextBox17.Select()
                            TextBox17.Focus()
                            TextBox17.SelectAll()
                            Label41.BackColor = Color.Red
                            If close_lan = "1" Then
                                MsgBox("الرجاء التحقق من باركود الوحدة الثالثة لانه مستخدم", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
                            ElseIf close_lan = "2" Then
                                MsgBox("Please check barcode third unit because it exists", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
                            ElseIf close_lan = "3" Then
                                MsgBox("الرجاء التحقق من باركود الوحدة الثالثة لانه مستخدم", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
                            End If
                            Exit Sub
                        End If
                    End If
                    ' Name check under the same bnshow rule as the insert path.
                    If bnshow = 1 Then
                        If chhek_m(TextBox11.Text.Trim, 0) = "y" Then
                            TextBox11.Select()
                            TextBox11.Focus()
                            TextBox11.SelectAll()
                            Label94.BackColor = Color.Red
                            If close_lan = "1" Then
                                MsgBox("الرجاء التحقق من الاسم لأنه مستخدم", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
                            ElseIf close_lan = "2" Then
                                MsgBox("Please check the name of this item because is it used ", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "Warning")
                            ElseIf close_lan = "3" Then
                                MsgBox("الرجاء التحقق من الاسم لأنه مستخدم", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
                            End If
                            Exit Sub
                        End If
                    End If
                    ' Same save order as the insert path: sav, then pr_photo, then the message and
                    ' the ToolStripButton3_Click call.
                    sav()
                    pr_photo()
                    MsgBox("لقد تم إضافة المادة بنجاح ", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
                    ToolStripButton3_Click(sender, e)

                ElseIf ComboBox2.Text = "إضافة بقائمة التأكيد" Then

                    ' Same highlight-and-exit handling as the insert path when the code lookup
                    ' returns "y".
                    If ch_bar_code(TextBox12.Text.Trim, se, "u", 1) = "y" Then
                        TabControl2.SelectedTab = tabItem1
                        TextBox12.Select()
                        TextBox12.Focus()
                        TextBox12.SelectAll()
                        Label59.BackColor = Color.Red
                        If close_lan = "1" Then
                            MsgBox("الرجاء التحقق من رمز المادة لانه مستخدم", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
                        ElseIf close_lan = "2" Then
                            MsgBox("Please check the Item number for it exists", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
                        ElseIf close_lan = "3" Then
                            MsgBox("الرجاء التحقق من رمز المادة لانه مستخدم", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
                        End If
                        Exit Sub
                    End If


                    ' Optional second-unit barcode lookup on the update path, again with se and
                    ' "u".
                    If TextBox21.Text.Trim <> "" Then
                        If ch_bar_code(TextBox21.Text.Trim, se, "u", 2) = "y" Then
                            TabControl2.SelectedTab = tabItem2
                            TextBox21.Select()
                            TextBox21.Focus()
                            TextBox21.SelectAll()
                            Label42.BackColor = Color.Red
                            If close_lan = "1" Then
                                MsgBox("الرجاء التحقق من باركود الوحدة الثانية لانه مستخدم", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
                            ElseIf close_lan = "2" Then
                                MsgBox("Please check barcode second unit because it exists", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
                            ElseIf close_lan = "3" Then
                                MsgBox("الرجاء التحقق من باركود الوحدة الثانية لانه مستخدم", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
                            End If

                            Exit Sub
                        End If
                    End If

                    ' Optional third-unit barcode lookup on the update path, with index 3.
                    If TextBox17.Text.Trim <> "" Then
                        If ch_bar_code(TextBox17.Text.Trim, se, "u", 3) = "y" Then
                            TabControl2.SelectedTab = tabItem2
                            TextBox17.Select()
                            TextBox17.Focus()
                            TextBox17.SelectAll()
                            Label41.BackColor = Color.Red
                            If close_lan = "1" Then
                                MsgBox("الرجاء التحقق من باركود الوحدة الثالثة لانه مستخدم", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
                            ElseIf close_lan = "2" Then
                                MsgBox("Please check barcode third unit because it exists", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
                            ElseIf close_lan = "3" Then
                                MsgBox("الرجاء التحقق من باركود الوحدة الثالثة لانه مستخدم", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
                            End If
                            Exit Sub
                        End If
                    End If

                    If bnshow = 1 Then

                        ' On this path chhek_m receives se instead of 0.
                        If chhek_m(TextBox11.Text.Trim, se) = "y" Then
                            TextBox11.Select()
                            TextBox11.Focus()
                            TextBox11.SelectAll()
                            Label94.BackColor = Color.Red

                            If close_lan = "1" Then
                                MsgBox("الرجاء التحقق من الاسم لأنه مستخدم", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
                            ElseIf close_lan = "2" Then
                                MsgBox("Please check the name of this item because is it used ", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "Warning")
                            ElseIf close_lan = "3" Then
                                MsgBox("الرجاء التحقق من الاسم لأنه مستخدم", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
                            End If
                            Exit Sub
                        End If
                    End If
                    ' The update path calls upda and pr_photo, shows a modification message and,
                    ' unlike the insert paths, does not call ToolStripButton3_Click, so the form's
                    ' fields are not passed through that handler.
                    upda()
                    pr_photo()
                    MsgBox("لقد تم تعديل المادة بنجاح ", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
                End If
            End If
            ' Reached after a save, an update, an unmatched ComboBox2 value or an unrecognised
            ' r_nn; every early Exit Sub skips it, and so does any exception.
            lod_lisv(ToolStripComboBox1.Text)

        Catch ex As Exception
            ' Any exception from the checks, sav, upda, pr_photo or lod_lisv ends up here; only
            ' its message is shown, and whatever steps already ran are not undone.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2243")
        End Try
    End Sub

End Class
