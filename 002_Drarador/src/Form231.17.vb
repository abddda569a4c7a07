' Imports items from an Excel workbook the user picks, once Process3 has exited. The whole sheet
' is read through the ACE OLE DB provider into a DataSet and then walked twice. The first pass
' checks every row and stops at the first bad one, so nothing is written unless all rows pass. The
' second pass builds each item's fields, reads the stock account and the next sequence number from
' SQL Server, and hands everything to insert_record. Form-level fields such as naem62_3, pthfile
' and close_lan carry settings into and across these steps.
Imports System.Data.Sql
Imports System.Data.SqlClient
Imports System.Data.OleDb

Partial Public Class Form231

    ''' <summary>
    ''' Runs when Process3 ends. Every Exit Sub inside the outer Try still passes through its
    ''' Finally, so the progress bar and cursor are reset whether the import finishes, is rejected
    ''' by validation or fails.
    ''' </summary>
    Private Sub Process3_Exited(sender As Object, e As EventArgs) Handles Process3.Exited

        ' These locals are declared outside both loops, so a value set for one row stays in place
        ' for the next row unless that row assigns it again.
        Dim Xegmal, Xgmo, Xld As String
        Dim mdnameg As String
        Dim MERMZ As String
        Dim rowcountexcel As Integer
        Dim Xegmal2, Xld2, kod2, notes1 As String
        Dim ldd3, ldd3a, ldd1a, a_ldd1, a_ldd1a As String
        Dim barode1, supplier, katalog39, alqyas1 As String
        Dim Conversion_Factor2, Xem3o, Fix_Seri, Counter_Sale, Conversion_Factor As String
        Dim cod_lwhda2, code_wah_3 As String
        Dim Wholesale, onehalf_Wholesale, distributor, Export, sell_mfrik, Costumers_expenses As String
        Dim Wholesale_2, onehalf_Wholesale_2, distributor_2, Export_2, sell_mfrik_2, Costumers_expenses_2 As String
        Dim Wholesale_3, onehalf_Wholesale_3, distributor_3, Export_3, sell_mfrik_3, Costumers_expenses_3 As String
        Dim Conv_Unit As Decimal
        Dim acom1 As String
        Dim krm As Integer
        Dim tc11, tc11m3, barod1 As String

        Try ' Form cancel button click
            Me.Cursor = Cursors.WaitCursor
            ' a_seri is passed to every ch_bar_code existence check below.
            a_seri = 0
            Dim max_acc As String

            ' Errors raised by the file dialog are swallowed here. Only a cancelled dialog leaves
            ' the method at this point.
            Try
                ' naem62_3 remembers the folder of the last chosen workbook, so the dialog reopens
                ' there. Drive C is used until a workbook has been picked.
                If naem62_3 = Nothing Or naem62_3 = "" Then
                    OpenFileDialog1.InitialDirectory = "c:"
                Else
                    OpenFileDialog1.InitialDirectory = naem62_3
                End If
                OpenFileDialog1.FileName = ""
                OpenFileDialog1.Filter = "Excel files (*.xls)|*.xls"
                OpenFileDialog1.FilterIndex = 2
                If OpenFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
                    Dim tlha As String
                    pthfile = OpenFileDialog1.FileName
                    tlha = OpenFileDialog1.SafeFileName.Length
                    ' Strips the file name and the separator before it. For "C:\data\items.xls"
                    ' the safe name "items.xls" has 9 characters, so Substring(0, 17 - 9 - 1)
                    ' gives "C:\data".
                    naem62_3 = pthfile.Substring(0, pthfile.Length - tlha - 1)
                Else
                    Exit Sub
                End If
            Catch ex As Exception
            End Try
            Dim strcon3 As String
            ' No HDR setting is given, so the provider's default treats the first sheet row as
            ' column headers. The Arabic header texts therefore become the column names used by
            ' the Item lookups below.
            strcon3 = "Provider=Microsoft.ACE.OLEDB.12.0;data source= '" & pthfile & "';Extended Properties=Excel 12.0;"
            Dim Exceldata11 As New DataSet
            Dim maxcodeMadeh As Integer = 1000
            ' Reads columns A through AZ. If a header used below is missing from the sheet, its
            ' Item lookup throws and control lands in the outer Catch.
            Dim query11 As String = "Select * from [$A:AZ]"
            Dim excelcon11 As New OleDbConnection(strcon3)
            Dim ExcelCmd11 As New OleDbCommand(query11, excelcon11)
            Dim Exceldataadapter11 As New OleDbDataAdapter(ExcelCmd11)
            Dim Exceldatarow11 As DataRow
            ' Fill opens and closes the connection itself. rowcountexcel holds the last row index,
            ' so an empty sheet gives -1, neither loop runs, and the form simply closes.
            Exceldataadapter11.Fill(Exceldata11)
            rowcountexcel = Exceldata11.Tables(0).Rows.Count - 1

            Me.Focus()
            ProgressBar1.Visible = True
            ' Tracks the trimmed item codes seen so far in this workbook. Ordinal comparison is
            ' exact and case-sensitive, so "a1" and "A1" count as different codes.
            Dim seen As New HashSet(Of String)(StringComparer.Ordinal)
            ' Validation pass. Any failed check shows a message and leaves the method before the
            ' insert loop starts, so one bad row anywhere blocks the whole file.
            For i4 As Integer = 0 To rowcountexcel
                Exceldatarow11 = Exceldata11.Tables(0).Rows(i4)
                If i4 = "49" Then
                    i4 = i4
                End If


                Xgmo = Exceldatarow11.Item("رمز المادة").ToString ' Get Name value from DB directly

                If Exceldatarow11.Item("رمز المادة").ToString.Trim = "" Then
                    ' Messages report i4 + 2 as the sheet row because index 0 is the first row
                    ' under the header line. For i4 = 0 the message shows row 2.
                    MsgBox("الرجاء التحقق من رمز المادة" & " " & Exceldatarow11.Item("اسم المادة").ToString & " " & "سطر" & " " & i4 + 2 & " " & "من" & " " & rowcountexcel + 2, vbInformation + vbMsgBoxRight, "تنبيه")
                    Exit Sub
                End If

                ' HashSet.Add returns False when the code is already in the set, which catches a
                ' code repeated within the same workbook.
                If Not seen.Add(Exceldatarow11.Item("رمز المادة").ToString.Trim) Then
                    ' close_lan picks the message language: "1" or "3" gives the Arabic text and
                    ' "2" the English one. Any other value shows no message, but the import still
                    ' stops.
                    If close_lan = "1" Or close_lan = "3" Then
                        MsgBox("الرجاء التحقق من رمز المادة لانه مستخدم" & " " & Exceldatarow11.Item("رمز المادة").ToString & " " & Exceldatarow11.Item("اسم المادة").ToString & " " & "سطر" & " " & i4 + 2, vbInformation + vbMsgBoxRight, "تنبيه")
                    ElseIf close_lan = "2" Then
                        MsgBox("Please check the Item number for it exists" & " " & Exceldatarow11.Item("رمز المادة").ToString & " " & Exceldatarow11.Item("اسم المادة").ToString & " " & "سطر" & " " & i4 + 2, vbInformation + vbMsgBoxRight, "تنبيه")
                    End If
                    Exit Sub
                End If

                Xegmal = Exceldatarow11.Item("اسم المادة").ToString ' Get Name value from DB directly

                If Exceldatarow11.Item("اسم المادة").ToString = "" Then
                    MsgBox("الرجاء التحقق من اسم المادة" & " " & Exceldatarow11.Item("رمز المادة").ToString, vbInformation + vbMsgBoxRight, "تنبيه")
                    Exit Sub
                End If

                If Exceldatarow11.Item("الوحدة").ToString = "" Then
                    MsgBox("الرجاء التحقق من الوحدة" & " " & Exceldatarow11.Item("رمز المادة").ToString, vbInformation + vbMsgBoxRight, "تنبيه")
                    Exit Sub
                End If

                If Exceldatarow11.Item("حساب بضاعة اخر مدة").ToString = "" Then
                    MsgBox("الرجاء التحقق من حساب بضاعة اخر مدة" & " " & Exceldatarow11.Item("رمز المادة").ToString, vbInformation + vbMsgBoxRight, "تنبيه")
                    Exit Sub
                End If
                ' ch_bar_code is asked up to three times, with modes 1, 2 and 3. The first answer
                ' of "y" means the code is already taken, and the import stops with a message.
                If ch_bar_code(Exceldatarow11.Item("رمز المادة").ToString, a_seri, "s", 1) = "y" Then

                    If close_lan = "1" Or close_lan = "3" Then
                        MsgBox("الرجاء التحقق من رمز المادة لانه مستخدم" & Exceldatarow11.Item("رمز المادة").ToString & " " & Exceldatarow11.Item("اسم المادة").ToString & " " & "سطر" & " " & i4 + 2, vbInformation + vbMsgBoxRight, "تنبيه")
                    ElseIf close_lan = "2" Then
                        MsgBox("Please check the Item number for it exists" & Exceldatarow11.Item("رمز المادة").ToString & " " & Exceldatarow11.Item("اسم المادة").ToString & " " & "سطر" & " " & i4 + 2, vbInformation + vbMsgBoxRight, "تنبيه")
                    End If
                    Exit Sub
                ElseIf ch_bar_code(Exceldatarow11.Item("رمز المادة").ToString, a_seri, "s", 2) = "y" Then
                    If close_lan = "1" Or close_lan = "3" Then
                        MsgBox("الرجاء التحقق من رمز المادة لانه مستخدم" & " " & Exceldatarow11.Item("رمز المادة").ToString & " " & Exceldatarow11.Item("اسم المادة").ToString, vbInformation + vbMsgBoxRight, "تنبيه")
                    ElseIf close_lan = "2" Then
                        MsgBox("Please check the Item number for it exists" & " " & Exceldatarow11.Item("رمز المادة").ToString & " " & Exceldatarow11.Item("اسم المادة").ToString, vbInformation + vbMsgBoxRight, "تنبيه")
                    End If
                    Exit Sub
                ElseIf ch_bar_code(Exceldatarow11.Item("رمز المادة").ToString, a_seri, "s", 3) = "y" Then
                    If close_lan = "1" Or close_lan = "3" Then
                        MsgBox("الرجاء التحقق من رمز المادة لانه مستخدم" & " " & Exceldatarow11.Item("اسم المادة").ToString, vbInformation + vbMsgBoxRight, "تنبيه")
                    ElseIf close_lan = "2" Then
                        MsgBox("Please check the Item number for it exists" & " " & Exceldatarow11.Item("اسم المادة").ToString, vbInformation + vbMsgBoxRight, "تنبيه")
                    End If
                    Exit Sub
                End If


454545:         If bnshow = 1 Then
                    ' Name uniqueness is checked only when bnshow is 1. A "y" from chhek_m marks
                    ' the name as already in use.
                    If chhek_m(Exceldatarow11.Item("اسم المادة").ToString, 0) = "y" Then
                        If close_lan = "1" Or close_lan = "3" Then
                            MsgBox("الرجاء التحقق من الاسم لأنه مستخدم" & " " & Exceldatarow11.Item("اسم المادة").ToString, vbInformation + vbMsgBoxRight, "تنبيه")
                        ElseIf close_lan = "2" Then
                            MsgBox("Please check the name of this item because is it used " & " " & Exceldatarow11.Item("اسم المادة").ToString, vbInformation + vbMsgBoxRight, "Warning")
                        End If
                        Exit Sub
                    End If
                End If
                ' Only an answer of "n" from chhek_k rejects the account named in the row. Any
                ' other answer lets the row through.
                If chhek_k(Exceldatarow11.Item("حساب بضاعة اخر مدة").ToString) = "n" Then
                    If close_lan = "1" Or close_lan = "3" Then
                        MsgBox("الرجاء التحقق من حساب بضاعة اخر مدة للمادة" & " " & Exceldatarow11.Item("اسم المادة").ToString, vbInformation + vbMsgBoxRight, "تنبيه")
                    ElseIf close_lan = "2" Then
                        MsgBox("Please check other goods account for the substance " & " " & Exceldatarow11.Item("اسم المادة").ToString, vbInformation + vbMsgBoxRight, "Warning")
                    End If
                    Exit Sub
                End If
                ' The minimum may be left blank, but a filled value must pass IsNumeric. For
                ' example, "5" and "2.5" pass, while "five" stops the import.
                If Exceldatarow11.Item("الحد الادنى").ToString.Trim <> "" AndAlso Not IsNumeric(Exceldatarow11.Item("الحد الادنى").ToString.Trim) Then
                    MsgBox("الرجاء التحقق من الحد الادنى" & " " & Exceldatarow11.Item("رمز المادة").ToString, vbInformation + vbMsgBoxRight, "تنبيه")
                    Exit Sub
                End If

            Next


            ' Insert pass. It runs only after every row has passed validation, and it writes one
            ' item per row in sheet order.
            For i4 As Integer = 0 To rowcountexcel

                Exceldatarow11 = Exceldata11.Tables(0).Rows(i4)
                MERMZ = Exceldatarow11.Item("رمز المادة").ToString.Trim
                Xegmal = Exceldatarow11.Item("اسم المادة").ToString.Trim
                ' chek_name is applied to the name before the name is stored and before it is
                ' built into tc11 and en_mcom.
                Xegmal = chek_name(Xegmal)
                Xgmo = Exceldatarow11.Item("رمز المجموعة").ToString.Trim
                mdnameg = Exceldatarow11.Item("اسم المجموعة").ToString.Trim
                Xld = Exceldatarow11.Item("الوحدة").ToString.Trim
                kod2 = Exceldatarow11.Item("الحد الادنى").ToString.Trim
                max_acc = Exceldatarow11.Item("حساب بضاعة اخر مدة").ToString.Trim
                If max_acc = "" Then
                    max_acc = "بضاعة آخر مدة"
                End If
                Xegmal2 = Exceldatarow11.Item("اسم المادة بالاجنبي").ToString.Trim
                Xld2 = Exceldatarow11.Item("الوحدة بالاجنبي").ToString.Trim
                ' A blank foreign unit takes the foreign item name. If that is blank too, the base
                ' unit is copied in after the price block.
                If Xld2 = "" Then
                    Xld2 = Xegmal2
                End If
                notes1 = Exceldatarow11.Item("الاوصاف").ToString.Trim
                ' These defaults for the second and third units and the counters remain in effect
                ' if the Try block below fails before overwriting them.
                ldd3 = Xld
                ldd3a = Xld2
                barode1 = ""
                supplier = ""
                katalog39 = ""
                alqyas1 = ""
                Conversion_Factor2 = "1"
                Xem3o = "1"
                Fix_Seri = "3"
                Counter_Sale = "0"
                Conversion_Factor = "1"
                a_ldd1 = Xld
                a_ldd1a = Xld2
                ' Any exception in this block, such as a missing column, falls to the Catch, which
                ' resets only the unit names. Fields read before the failure keep their new
                ' values.
                Try
                    Try
                        ' Val parses the leading numeric part and gives 0 for blank text: "12.5"
                        ' gives 12.5, "12abc" gives 12 and "" gives 0. The Double result is stored
                        ' as text in a String variable.
                        Costumers_expenses = Val(Exceldatarow11.Item("مستهلك").ToString.Trim)
                    Catch ex As Exception
                        Costumers_expenses = 0
                    End Try
                    Try
                        sell_mfrik = Val(Exceldatarow11.Item("مفرق").ToString.Trim)
                    Catch ex As Exception
                        sell_mfrik = 0
                    End Try
                    Try
                        Export = Val(Exceldatarow11.Item("تصدير").ToString.Trim)
                    Catch ex As Exception
                        Export = 0
                    End Try
                    Try
                        distributor = Val(Exceldatarow11.Item("موزع").ToString.Trim)
                    Catch ex As Exception
                        distributor = 0
                    End Try
                    Try
                        onehalf_Wholesale = Val(Exceldatarow11.Item("1/2 جملة").ToString.Trim)
                    Catch ex As Exception
                        onehalf_Wholesale = 0
                    End Try
                    Try
                        Wholesale = Val(Exceldatarow11.Item("جملة").ToString.Trim)
                    Catch ex As Exception
                        Wholesale = 0
                    End Try
                    Counter_Sale = Exceldatarow11.Item("حد البيع").ToString.Trim
                    code_wah_3 = Exceldatarow11.Item("رمز وحدة3").ToString.Trim
                    ldd3 = Exceldatarow11.Item("اسم وحدة3 عربي").ToString.Trim
                    ldd3a = Exceldatarow11.Item("اسم وحدة3 اجنبي").ToString.Trim
                    Conversion_Factor = Exceldatarow11.Item("عامل تحويل وحدة3").ToString.Trim
                    ' Unit 3 is used only when both its code and its Arabic name are filled.
                    ' Otherwise both names fall back to the base unit with factor 1, so a code of
                    ' "B" with a blank name counts as no unit 3.
                    If code_wah_3 = "" Or ldd3 = "" Then
                        ldd3 = Xld
                        ldd3a = Xld2
                        Conversion_Factor = 1
                    End If

                    Try
                        Costumers_expenses_3 = Val(Exceldatarow11.Item("مستهلك وحدة3").ToString.Trim)
                    Catch ex As Exception
                        Costumers_expenses_3 = 0
                    End Try
                    Try
                        sell_mfrik_3 = Val(Exceldatarow11.Item("مفرق وحدة3").ToString.Trim)
                    Catch ex As Exception
                        sell_mfrik_3 = 0
                    End Try
                    Try
                        Export_3 = Val(Exceldatarow11.Item("تصدير وحدة3").ToString.Trim)
                    Catch ex As Exception
                        Export_3 = 0
                    End Try
                    Try
                        distributor_3 = Val(Exceldatarow11.Item("موزع وحدة3").ToString.Trim)
                    Catch ex As Exception
                        distributor_3 = 0
                    End Try
                    Try
                        onehalf_Wholesale_3 = Val(Exceldatarow11.Item("1/2 جملة وحدة3").ToString.Trim)
                    Catch ex As Exception
                        onehalf_Wholesale_3 = 0
                    End Try
                    Try
                        Wholesale_3 = Val(Exceldatarow11.Item("جملة وحدة3").ToString.Trim)
                    Catch ex As Exception
                        Wholesale_3 = 0
                    End Try
                    Try
                        ' Conv_Unit is a Decimal, so blank or non-numeric text throws during
                        ' conversion, and the Catch sets Conv_Unit to 1 and Fix_Seri to 2. Because
                        ' the Fix_Seri line is never reached in that case, the sheet's value for
                        ' it is ignored.
                        Conv_Unit = Exceldatarow11.Item("عامل تحويل الوحدة العددية").ToString.Trim
                        Fix_Seri = Exceldatarow11.Item("عدد الاصفار").ToString.Trim
                    Catch ex As Exception

                        Conv_Unit = 1
                        Fix_Seri = 2


                    End Try


                    barode1 = Exceldatarow11.Item("القياس").ToString.Trim
                    katalog39 = Exceldatarow11.Item("بلد المنشأ").ToString.Trim
                    alqyas1 = Exceldatarow11.Item("النخب").ToString.Trim

                    cod_lwhda2 = Exceldatarow11.Item("رمز وحدة2").ToString.Trim
                    a_ldd1 = Exceldatarow11.Item("اسم وحدة2 عربي").ToString.Trim
                    a_ldd1a = Exceldatarow11.Item("اسم وحدة2 اجنبي").ToString.Trim
                    Conversion_Factor2 = Exceldatarow11.Item("عامل تحويل وحدة2").ToString.Trim
                    ' Unit 2 follows the same rule as unit 3: both its code and its Arabic name
                    ' must be filled, or the base unit and factor 1 are used.
                    If cod_lwhda2 = "" Or a_ldd1 = "" Then
                        a_ldd1 = Xld
                        a_ldd1a = Xld2
                        Conversion_Factor2 = 1
                    End If

                    Try
                        Costumers_expenses_2 = Val(Exceldatarow11.Item("مستهلك وحدة2").ToString.Trim)
                    Catch ex As Exception
                        Costumers_expenses_2 = 0
                    End Try
                    Try
                        sell_mfrik_2 = Val(Exceldatarow11.Item("مفرق وحدة2").ToString.Trim)
                    Catch ex As Exception
                        sell_mfrik_2 = 0
                    End Try
                    Try
                        Export_2 = Val(Exceldatarow11.Item("تصدير وحدة2").ToString.Trim)
                    Catch ex As Exception
                        Export_2 = 0
                    End Try
                    Try
                        distributor_2 = Val(Exceldatarow11.Item("موزع وحدة2").ToString.Trim)
                    Catch ex As Exception
                        distributor_2 = 0
                    End Try
                    Try
                        onehalf_Wholesale_2 = Val(Exceldatarow11.Item("1/2 جملة وحدة2").ToString.Trim)
                    Catch ex As Exception
                        onehalf_Wholesale_2 = 0
                    End Try
                    Try
                        Wholesale_2 = Val(Exceldatarow11.Item("جملة وحدة2").ToString.Trim)
                    Catch ex As Exception
                        Wholesale_2 = 0
                    End Try

                    Try
                        Conv_Unit = Exceldatarow11.Item("عامل تحويل الوحدة العددية").ToString.Trim
                        Fix_Seri = Exceldatarow11.Item("عدد الاصفار").ToString.Trim
                    Catch ex As Exception

                        Conv_Unit = 1
                        Fix_Seri = 2

                    End Try

                    supplier = Exceldatarow11.Item("المورد").ToString.Trim

                    ' N3 formats the factor with three decimals, so 12 becomes "12.000".
                    ' Separators follow the current culture.
                    Xem3o = Format(Conv_Unit, "N3")
                    If Conversion_Factor2 = "" Or Conversion_Factor2 < "0" Then
                        Conversion_Factor2 = 1
                    End If
                    If Xem3o = "" Or Xem3o < "0" Then
                        Xem3o = 1
                    End If


                    If Fix_Seri = "" Or Fix_Seri < "0" Then
                        Fix_Seri = 0
                    End If
                    If Counter_Sale = "" Or Counter_Sale < "0" Then
                        Counter_Sale = 0
                    End If
                    If Conversion_Factor = "" Or Conversion_Factor < "0" Then
                        Conversion_Factor = 1
                    End If

                Catch ex As Exception
                    ' Only the unit names are reset here. Prices and factors keep whatever they
                    ' held when the exception hit, which can include values left from the previous
                    ' row.
                    a_ldd1 = Xld
                    ldd3 = Xld
                    a_ldd1a = Xld2
                    ldd3a = Xld2

                End Try
                If MERMZ = "" Then Exit Sub
                If Xegmal2 = "" Then
                    Xegmal2 = Xegmal
                End If
                If Xld2 = "" Then
                    Xld2 = Xld
                End If

                ' A blank minimum is stored as 0.
                If kod2 = "" Then
                    kod2 = 0
                End If

                ' Looks up the stock account by its name through a parameter, and acom is taken
                ' from the last matching row.
                strSQL3 = "select * from treetable where aname = @aname"
                data_adapter3 = New SqlDataAdapter(strSQL3, CSUD)
                data_adapter3.SelectCommand.Parameters.AddWithValue("@aname", max_acc)
                data_set3 = New DataSet
                data_adapter3.Fill(data_set3)

                kk3 = data_set3.Tables(0).Rows.Count - 1

                ' If no row matches, acom1 keeps the value set for an earlier row, or stays
                ' Nothing on the first row.
                If kk3 >= 0 Then
                    data_row3 = data_set3.Tables(0).Rows(kk3)
                    acom1 = data_row3.Item("acom")
                End If
                ' en_mcom joins the Arabic name, the foreign name and the code with spaces. A
                ' blank foreign name was already replaced by the Arabic one, so "Pen", "" and "P1"
                ' give "Pen Pen P1".
                en_mcom = Xegmal & " " & Xegmal2 & " " & MERMZ
                en_mcom = en_mcom.Trim


                If MERMZ = "" Then
                    maxcodeMadeh = maxcodeMadeh + 1
                    barod1 = maxcodeMadeh
                Else
                    barod1 = MERMZ.Trim
                End If
                ' tc11 joins the name and the code with two spaces and a dash, so "Pen" and "P1"
                ' give "Pen  -P1". tc11m3 does the same for the group name and group code.
                tc11 = Xegmal.Trim & "  " & "-" & barod1
                tc11m3 = mdnameg.Trim & "  " & "-" & Xgmo.Trim
                sfractionx(tc11m3, barod1)
                ' treetable1 is read again for every row, so rows inserted earlier in this loop
                ' are counted too. Sorted ascending by trem3, the last row holds the highest value
                ' and krm is one more: a highest value of 57 gives 58, and an empty table starts
                ' at 1.
                strSQL19 = "select * from treetable1 order by trem3"
                data_adapter19 = New SqlDataAdapter(strSQL19, CSUD)
                data_set19 = New DataSet
                data_adapter19.Fill(data_set19)
                kk19 = data_set19.Tables(0).Rows.Count - 1
                If kk19 >= 0 Then
                    data_row19 = data_set19.Tables(0).Rows(kk19)
                    krm = CInt(data_row19.Item("trem3")) + 1

                Else
                    krm = 1
                End If
                ' Modify_table is applied three times in a row, each call taking the previous
                ' call's result.
                d11 = Modify_table(tc11)
                d11 = Modify_table(d11)
                d11 = Modify_table(d11)
                kod2 = CDbl(Format(kod2.ToString, N4))
                ' insert_table runs with the processed text before insert_record writes the item
                ' into treetable1. The record carries prices for all three units, the account
                ' acom1 and the sequence number krm.
                insert_table(d11)
                insert_record("treetable1", barod1, Xegmal, tc11m3, tc11, des, _
                level1, 1, Xld, a_ldd1, Conversion_Factor2, ldd3, Conversion_Factor, 0, 0, Wholesale, onehalf_Wholesale, distributor, Export, sell_mfrik, Costumers_expenses, 0, 0, _
                0, 0, 0, 0, 0, _
                0, 0, 0, 0, 0, _
                0, 0, 0, 0, 0, _
                0, 0, kod2, 0, 0, acom1, 0, "", "", barode1, "", katalog39, "", "", Xegmal2, en_mcom, krm, 0, 0, 0, 0, _
                          ldd3, 0, cod_lwhda2, code_wah_3, Wholesale_2, onehalf_Wholesale_2, distributor_2, Export_2, sell_mfrik_2, Costumers_expenses_2, _
                          Wholesale_3, onehalf_Wholesale_3, distributor_3, Export_3, sell_mfrik_3, Costumers_expenses_3, ldd1a, Xld2, "", Xem3o, a_ldd1a, ldd3a, 0, "", Fix_Seri, notes1, _
                          "", "", "", "", _
                          supplier, alqyas1, Counter_Sale, "", "", _
                          "", "", "", "", "", _
                          "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", _
                          "", "", "", "", "", "", "", "", "", "", "")

19:             Sppr(i4, rowcountexcel)
                ' The bar takes ppr right after Sppr has been given the current index and the last
                ' index.
                ProgressBar1.Value = ppr

                ' DoEvents lets the form repaint and the bar move during a long import.
                Application.DoEvents()


            Next
            ' The form closes only after the insert loop has run through every row.
            Me.Close()

            Exit Sub
        Catch ex As Exception ' Form cancel button click
            ' Any unhandled error shows its message here. Rows written before the error are not
            ' undone by this method.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2241")


        Finally
            ' The Finally block also runs after every Exit Sub above, so the bar is cleared and
            ' the wait cursor removed on every path.
            ProgressBar1.Value = 0
            Me.Cursor = Cursors.Default
        End Try
    End Sub

End Class
