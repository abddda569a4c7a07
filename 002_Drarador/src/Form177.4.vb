' Prepares the entry-invoice form when Process5 exits, and looks up a unit price for a product.
' The exit handler raises Form_Load177 while it works and restores the search mode from the
' registry. It logs the opening, stops if no stores or no debit account setting exist, and fills
' the combo boxes from the database. It then shows or hides grid columns from the bas settings and
' the interface language. Finally it starts a new bill or loads the bill whose number arrived in
' the shared variable number. Get_price_un returns nothing and leaves its result in the shared
' d_price.
Imports System.Data.SqlClient
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports System.Drawing.Printing

Partial Public Class Form177
    Inherits System.Windows.Forms.Form

    Private Sub Process5_Exited(sender As Object, e As System.EventArgs) Handles Process5.Exited

        ' The outer handler covers the whole setup. On any failure it shows message A4179 and
        ' skips the rest, including the reset of Form_Load177 at the end.
        Try

            ToolStrip1.Renderer = New ToolStripProfessionalRenderer(mnuColoring1)
            ToolStrip2.Renderer = New ToolStripProfessionalRenderer(mnuColoring1)

            Me.Text = "فاتورة ادخال " & comp_name

            ' Form_Load177 stays 1 for the whole setup. It goes back to 0 only when every step
            ' below has run without an exception.
            Form_Load177 = 1

            serch_name1 = GetSetting("Drarador", "ranom", "flat55", "")

            ' Only 1, 2 or 3 are valid search modes. Anything else, including an empty value when
            ' nothing is saved yet, writes 1 back to the registry. serch_name1 itself keeps the
            ' bad value, so no radio button is checked below. The second read near the end then
            ' picks up the saved 1.
            If Not (serch_name1 = "1" Or serch_name1 = "2" Or serch_name1 = "3") Then
                SaveSetting("Drarador", "ranom", "flat55", 1)
                serch1 = "1"
            End If
            If serch_name1 = "1" Then
                RadioButton6.Checked = True
            ElseIf serch_name1 = "2" Then
                RadioButton7.Checked = True
            ElseIf serch_name1 = "3" Then
                RadioButton8.Checked = True
            End If
            'إدخال البيانات إلى جدول الحركات
            Call Insert_record_user("libraa21", 1, Format(Now, "yyyy/MM/dd"), Format(Now, "hh:mm tt"), Format(Now, "HH:mm"), user_name, "دخول", "Open", "فاتورة ادخال", "Entry invoice", reselw, rsbar, "", Drarador_PC_Name, Drarador_IP_Address, tarkhname, "", "", "", "", "", "", "", "", "", "")

            ' An empty number means no bill was requested and counts as 0, which starts a new bill
            ' further down.
            If number = "" Then
                number = 0
            End If

            ' The requested number is taken into now_number_bill and number is cleared, so a later
            ' opening of the form does not reload the same bill.
            now_number_bill = number
            number = ""

            first = 1

            strSQL2 = "select * from stores1 order by sdef asc"
            data_adapter2 = New SqlClient.SqlDataAdapter(strSQL2, CSUD)
            data_set2 = New DataSet()
            data_adapter2.Fill(data_set2)
            kk2 = data_set2.Tables(0).Rows.Count - 1

            ' kk2 is the row count minus one, so below zero means the stores table is empty. In
            ' that case the form closes, stor is set to 1 and Form62 opens instead.
            If kk2 < 0 Then

                MsgBox("عذراً يجب تعريف مستودعات ", MsgBoxStyle.Information + vbMsgBoxRight, "تنبيه")

                Dim Open293 As Form62 = New Form62
                Me.Close()
                stor = 1
                Open293.Show()
                Exit Sub
            End If
            Call lode_comb2()

            ComboBox19.Items.Clear()

            strSQL2 = "select * from mklfa where mklfa8 =1 order by mklfa2 asc"
            data_adapter2 = New SqlClient.SqlDataAdapter(strSQL2, CSUD)
            data_set2 = New DataSet()
            data_adapter2.Fill(data_set2)
            kk2 = data_set2.Tables(0).Rows.Count - 1

            ' The loop runs from 0 to kk2, so with no matching rows it does not run at all. The
            ' blank first entry is added only when at least one row exists. For rows X and Y the
            ' items become "", X, Y.
            For ii = "0" To kk2

                data_row2 = data_set2.Tables(0).Rows(ii)

                If ii = "0" Then
                    ComboBox19.Items.Add("")
                End If

                ComboBox19.Items.Add(data_row2("mklfa2"))
            Next

            If bas772 = "" Then
                ' With no saved choice the second item of ComboBox6 is selected. If the list has
                ' fewer than two items, this line throws and setup ends in the outer handler.
                ComboBox6.Text = ComboBox6.Items(1)
            Else
                ComboBox6.Text = bas772

            End If

            Call ToolStripCombo2()

            Call cler_datagrid()


            ' close_lan selects the toolbar combo box. Values 1 and 3 show ToolStripComboBox2, and
            ' 2 shows ToolStripComboBox4.
            If close_lan = "1" Or close_lan = "3" Then
                ToolStripComboBox2.Visible = True
                ToolStripComboBox4.Visible = False
            ElseIf close_lan = "2" Then
                ToolStripComboBox2.Visible = False
                ToolStripComboBox4.Visible = True
            End If
            '------------------------------
            redo = 0

            '-------------------
            ComboBox10.Items.Clear()

            ' Without the debit account setting in bas656 the form shows the notice and closes
            ' before any grid setup or bill loading happens.
            If bas656 = "" Then
                MsgBox("الرجاء التأكد من إنشاء وربط حسابات مدين اخراج مواد للفاتورة في لوحة التحكم - من خيارات الفواتير", MsgBoxStyle.Information + vbMsgBoxRight, "تنبيه")
                Me.Close()
                Exit Sub
            End If

            ' Only accounts with aend '3' and cchek '0' are listed, ordered by fraction. The saved
            ' account in bas657 is then placed in the box as text.
            strSQL2 = "select * from treetable where aend = '3' AND cchek = '0' order by fraction "
            data_adapter2 = New SqlClient.SqlDataAdapter(strSQL2, CSUD)
            data_set2 = New DataSet()
            data_adapter2.Fill(data_set2)
            kk2 = data_set2.Tables(0).Rows.Count - 1

            For i = "0" To kk2

                data_row2 = data_set2.Tables(0).Rows(i)

                ComboBox10.Items.Add(data_row2("acom"))
            Next
            ComboBox10.Text = bas657
            '-----------------------
            If bas510 = 0 Then
                Column1.Visible = False
            ElseIf bas510 = 1 Then
                Column1.Visible = True
                Column1.Width = bas512
            End If
            '-----------------------
            If close_lan = "1" Then

                ' For close_lan 1 the first column of each pair is used (Column2, Column11,
                ' Column4) and its partner (Column15, Column18, Column19) is hidden. For close_lan
                ' 2 the partners are used instead.
                If bas513 = 0 Then
                    Column2.Visible = False
                    Column15.Visible = False
                ElseIf bas513 = 1 Then
                    Column2.Visible = True
                    Column2.Width = bas514
                    Column15.Visible = False
                End If
                ComboBox2.Visible = True

                '-----------------------
                If bas515 = 0 Then
                    Column5.Visible = False
                ElseIf bas515 = 1 Then
                    Column5.Visible = True
                    Column5.Width = bas516
                End If
                '-----------------------
                If bas532 = 0 Then
                    Column11.Visible = False
                    Column18.Visible = False
                ElseIf bas532 = 1 Then
                    Column11.Visible = True
                    Column11.Width = bas533
                    Column18.Visible = False
                End If
                '-----------------------
                If bas528 = 0 Then
                    Column4.Visible = False
                    Column19.Visible = False
                ElseIf bas528 = 1 Then
                    Column4.Visible = True
                    Column4.Width = bas529
                    Column19.Visible = False
                End If

                '---------------------
                If bas534 = 0 Then
                    Column27.Visible = False
                    Column28.Visible = False
                    Column29.Visible = False
                ElseIf bas534 = 1 Then
                    Column27.Visible = True
                    Column27.Width = Val(bas535)
                    Column28.Visible = True
                    Column28.Width = Val(bas535)
                    ' Column29 gets the same width as Columns 27 and 28 but stays hidden in both
                    ' language branches.
                    Column29.Visible = False
                    Column29.Width = Val(bas535)
                End If
                '---------------------------------------

            ElseIf close_lan = "2" Then
                '-----------------------
                If bas510 = 0 Then
                    Column2.Visible = False
                    Column15.Visible = False
                ElseIf bas510 = 1 Then
                    Column15.Visible = True
                    ' The name column's width, as Column2 above (bas511 is the currency's fraction name).
                    Column15.Width = bas514
                    Column2.Visible = False
                End If
                '-----------------------
                If bas532 = 0 Then
                    Column11.Visible = False
                    Column18.Visible = False
                ElseIf bas532 = 1 Then
                    Column11.Visible = False
                    Column18.Width = bas533
                    Column18.Visible = True
                End If
                '-----------------------
                If bas528 = 0 Then
                    Column4.Visible = False
                    Column19.Visible = False
                ElseIf bas528 = 1 Then
                    Column4.Visible = False
                    Column19.Width = bas529
                    Column19.Visible = True
                End If

                '---------------------
                If bas534 = 0 Then
                    Column27.Visible = False
                    Column28.Visible = False
                    Column29.Visible = False
                ElseIf bas534 = 1 Then
                    Column27.Visible = True
                    Column27.Width = Val(bas535)
                    Column28.Visible = True
                    Column28.Width = Val(bas535)
                    Column29.Visible = False
                    Column29.Width = Val(bas535)
                End If
                '---------------------------------------
            End If
            '-----------------------
            If bas517 = 0 Then
                Column12.Visible = False
            ElseIf bas517 = 1 Then
                Column12.Visible = True
                Column12.Width = bas518
                Column12.HeaderText = bas519
            End If
            '-----------------------
            If bas520 = 0 Then
                Column13.Visible = False
            ElseIf bas520 = 1 Then
                Column13.Visible = True
                Column13.Width = bas522
                Column13.HeaderText = bas521
            End If
            '-----------------------
            If bas523 = "0" Then
                Column21.Visible = False
            ElseIf bas523 = 1 Then
                Column21.Visible = True
                Column21.Width = bas525
                Column21.HeaderText = bas524
            End If
            '-----------------------

            If bas526 = "0" Then
                Column22.Visible = False
                Column23.Visible = False
            ElseIf bas526 = 1 Then
                Column22.Visible = True
                Column22.Width = bas527
                Column23.Visible = True
                Column23.Width = bas527
            End If

            '------------------------------------------------------------
            If bas530 = 0 Then
                Column17.Visible = False
            ElseIf bas530 = 1 Then
                Column17.Visible = True
                Column17.Width = bas531
            End If

            '--------------------------------
            If bas536 = 0 Then
                Column26.Visible = False
            ElseIf bas536 = 1 Then
                Column26.Visible = True
                Column26.Width = bas537
            End If

            '-----------------------
            If bas770 = "0" Then

                Column7.Visible = False
                Column8.Visible = False
                Label7.Visible = False
                Label3.Visible = False
            ElseIf bas770 = "1" Then

                Column7.Visible = True
                Column7.Width = bas771

                Column8.Visible = True
                Label7.Visible = True
                Label3.Visible = True
            End If
            If bas543 = "0" Then
                ' The setting picks the first or second installed keyboard language. With only one
                ' language installed, index 1 throws and setup stops in the outer handler.
                InputLanguage.CurrentInputLanguage = InputLanguage.InstalledInputLanguages(0)
            ElseIf bas543 = "1" Then
                InputLanguage.CurrentInputLanguage = InputLanguage.InstalledInputLanguages(1)
            End If
            ' A bill number of 0 starts a new bill through the first toolbar button. A positive
            ' number is put in the number box, and that box's Leave handler is run to load it. A
            ' negative number does neither.
            If now_number_bill = 0 Then


                Call ToolStripButton1_Click(sender, e)

            ElseIf now_number_bill > 0 Then

                ToolStripTextBox1.Text = now_number_bill
                Call ToolStripTextBox1_Leave(sender, e)

            End If

            ' The inner handler keeps a failure here local. It shows message A3044 and setup
            ' carries on with the column settings below.
            Try
                strsql16 = "select * from drarador014 where taa02= @taa02 and taa05= @taa05 order by taa03"
                data_adapter16 = New SqlClient.SqlDataAdapter(strsql16, CSUD)
                data_adapter16.SelectCommand.Parameters.AddWithValue("@taa02", If(snnb2, ""))
                data_adapter16.SelectCommand.Parameters.AddWithValue("@taa05", If(snnb3, ""))
                data_set16 = New DataSet()
                data_adapter16.Fill(data_set16)

                kk16 = data_set16.Tables(0).Rows.Count - 1

                ' Rows come ordered by taa03, and a taa04 value is added only when it differs from
                ' the one just before it. So only repeats that sit next to each other are skipped.
                ' For taa04 values A, A, B, A the drop-down gets A, B, A.
                For i = 0 To kk16

                    data_row16 = data_set16.Tables(0).Rows(i)

                    If i = 0 Then
                        r1_n1 = data_row16("taa04")
                        ToolStripSplitButton3.DropDownItems.Add(r1_n1)
                        r1_n2 = r1_n1
                    Else
                        r1_n1 = data_row16("taa04")
                        If r1_n1 <> r1_n2 Then
                            ToolStripSplitButton3.DropDownItems.Add(r1_n1)
                            r1_n2 = r1_n1

                        End If
                    End If

                Next
            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Drarador Soft - A3044")
            End Try
            '------------------------------------
            hoo1 = 1

            ' The setting is read again so that serch1 takes the saved mode. This includes the 1
            ' written above when the stored value was invalid.
            serch_name1 = GetSetting("Drarador", "ranom", "flat55", "")

            If Not serch_name1 = "" Then
                serch1 = serch_name1
            End If

            ' Unlike the settings above, these columns are shown only when the setting is exactly
            ' 1 and hidden for every other value.
            If bas552 = 1 Then
                Column30.Visible = True
            Else
                Column30.Visible = False
            End If

            If bas553 = 1 Then
                Column50.Visible = True
            Else
                Column50.Visible = False
            End If

            If bas554 = 1 Then
                Column51.Visible = True
            Else
                Column51.Visible = False
            End If

            If bas555 = 1 Then
                Column52.Visible = True
            Else
                Column52.Visible = False
            End If

            If bas556 = 1 Then
                Column31.Visible = True
            Else
                Column31.Visible = False
            End If

            If bas557 = 1 Then
                Column33.Visible = True
            Else
                Column33.Visible = False
            End If

            If bas558 = 1 Then
                Column34.Visible = True
            Else
                Column34.Visible = False
            End If

            If bas559 = 1 Then
                Column35.Visible = True
            Else
                Column35.Visible = False
            End If

            If bas560 = 1 Then
                Column36.Visible = True
            Else
                Column36.Visible = False
            End If

            If bas561 = 1 Then
                Column37.Visible = True
            Else
                Column37.Visible = False
            End If
            ' Reaching this line means setup finished, so Form_Load177 returns to 0.
            Form_Load177 = 0
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Drarador Soft - A4179")
        End Try

    End Sub

    ''' <summary>
    ''' Sets d_price for the product named t1 with code t4; t2 chooses average cost or last
    ''' purchase. If an error occurs it is shown and d_price is set to 0.
    ''' </summary>
    Public Sub Get_price_un(t1 As String, t2 As String, t3 As String, t4 As String)

        Try
            ' AND binds tighter than OR, so a row matches when mname equals t1 and t4 equals any
            ' of mnumber, trem10 or trem11. A Nothing argument is sent as an empty string.
            strsql12 = "select * from treetable1 where mnumber = @t4 and mname = @t1 or trem10 = @t4 and mname = @t1 or trem11 = @t4 and mname = @t1"
            data_adapter12 = New SqlClient.SqlDataAdapter(strsql12, CSUD)
            data_adapter12.SelectCommand.Parameters.AddWithValue("@t4", If(t4, ""))
            data_adapter12.SelectCommand.Parameters.AddWithValue("@t1", If(t1, ""))
            data_set12 = New DataSet()
            data_adapter12.Fill(data_set12)
            kk12 = data_set12.Tables(0).Rows.Count - 1

            ' kk12 is the match count minus one, so this branch runs only for exactly one matching
            ' product. No match, or several, sets d_price to 0 at the Else.
            If kk12 = "0" Then

                data_row12 = data_set12.Tables(0).Rows(kk12)

                Dim unit1 As String = data_row12("unite1")
                Dim unit2 As String = data_row12("unite2")
                Dim unit3 As String = data_row12("unite3")
                Dim trem25 As String = data_row12("trem25")
                Dim trem28 As String = data_row12("trem28")
                Dim trem29 As String = data_row12("trem29")
                Dim sub1 As Decimal = data_row12("sub1")
                Dim sub2 As Decimal = data_row12("sub2")

                ' Val reads only the leading numeric part of trem35. For example "12.5kg" gives
                ' 12.5, and text without a leading number gives 0.
                cost = Val(data_row12("trem35"))

                ' Any t2 other than the average or last-purchase texts leaves d_price at whatever
                ' an earlier call set. That value is then rounded below.
                If t2 = "السعر الوسطي" Then
                    d_price = cost
                ElseIf t2 = "آخر شراء" Or t2 = "Last purchase" Then
                    ' The product's own movement table is named by mcom after three passes through
                    ' Modify_table.
                    name2 = Modify_table(data_row12("mcom"))
                    name2 = Modify_table(name2)
                    name2 = Modify_table(name2)
                    k_name1 = "شراء نقدي"
                    k_name2 = "شراء آجل"

                    ' The newest row is the one with the latest bdate, and orderz breaks ties
                    ' within a date. Its mmed value becomes the price. An empty table gives 0.
                    strSQL3 = "select top 1 * from " & name2 & " order by bdate DESC,orderz DESC"
                    data_adapter3 = New SqlClient.SqlDataAdapter(strSQL3, CSUD)
                    data_set3 = New DataSet()
                    data_adapter3.Fill(data_set3)
                    kk3 = data_set3.Tables(0).Rows.Count - 1

                    If kk3 >= 0 Then
                        data_row3 = data_set3.Tables(0).Rows(kk3)
                        d_price = CDbl(data_row3("mmed"))
                    Else
                        d_price = 0
                    End If
                End If

                ' The price is formatted with countn and parsed back, which rounds it to the
                ' display precision. With a format of 0.00, 12.3456 becomes "12.35" and then
                ' 12.35.
                d_price = CDbl(d_price.ToString(countn))
            Else
                d_price = "0"
            End If
        Catch ex As Exception
            ' Any failure shows a message and leaves d_price at 0, as for an unpriced item.
            d_price = 0
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Drarador Soft - A5446")
        End Try

    End Sub
End Class
