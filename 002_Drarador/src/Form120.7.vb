' Saves the form's grid as one journal voucher. It takes the next voucher number from bond1, logs
' the add action, and adds a history row with the next bar value. It then walks the grid and
' writes each complete row to bond1 and, unless draft1 is nonzero, to the table named by
' Modify_table and to daily. new_number and orderz are set once in the early stages and reused by
' every row insert. Failure reaches callers only through erorr120, which savee sets to 1 and never
' clears.
Imports System.Data.SqlClient

Partial Public Class Form120
    Inherits System.Windows.Forms.Form

#Disable Warning IDE1006 ' Naming Styles
    ''' <summary>
    ''' These four fields serve only the history stage; kk69 holds the last row index, which is -1
    ''' when the query returns no rows.
    ''' </summary>
    Dim data_adapter69 As SqlDataAdapter
    Dim data_row69 As DataRow
    Dim query69 As String
    Dim kk69 As Integer
    ''' <summary>
    ''' numz, namz, emz, dnz and sdz hold the values of the history row just before they are passed
    ''' to Insert_record69.
    ''' </summary>
    Dim numz As Integer
    Dim namz As String
    Dim emz As String
    Dim dnz As String
    Dim sdz As String
    ''' <summary>
    ''' hsab is the row's Column13 value, and name2 is what remains after three passes through
    ''' Modify_table.
    ''' </summary>
    Dim hsab As String
    Dim name2 As String
    ''' <summary>
    ''' ttt1 and ttt2 hold the Column8 and Column7 text; if either is empty, that grid row is
    ''' skipped.
    ''' </summary>
    Dim ttt1 As String
    Dim ttt2 As String
    ''' <summary>
    ''' vat_kk is 1 when Column17 has text and 0 otherwise, and it is stored with each bond1 row.
    ''' </summary>
    Dim vat_kk As Integer
#Enable Warning IDE1006 ' Naming Styles

    Friend WithEvents Column16 As DataGridViewTextBoxColumn
    Friend WithEvents Column9 As DataGridViewTextBoxColumn
    Friend WithEvents Column15 As DataGridViewTextBoxColumn
    Friend WithEvents Column6 As DataGridViewTextBoxColumn
    Friend WithEvents Column4 As DataGridViewTextBoxColumn

    ''' <summary>
    ''' Saves the grid as one journal voucher in three stages, each in its own Try. A failure sets
    ''' erorr120 to 1 and shows its code (A5333, A5334, R1221), and a failure in the first two stages stops the later ones.
    ''' </summary>
    Sub savee()
        Try

            ' Ordering by bnumber leaves the highest number in the last row: a last bnumber of 41
            ' gives new_number 42, and an empty table gives 1.
            strSQL1 = "select * from bond1 order by bnumber"
            data_adapter1 = New SqlClient.SqlDataAdapter(strSQL1, CSUD)
            data_set1 = New DataSet
            data_adapter1.Fill(data_set1)
            kk1 = data_set1.Tables(0).Rows.Count - 1
            If kk1 >= 0 Then
                data_row1 = data_set1.Tables(0).Rows(kk1)
                new_number = data_row1.Item("bnumber")
                new_number = new_number + 1
            Else
                new_number = 1
            End If
            ' new_number is 0 only when the stored highest bnumber was -1; the method then stops
            ' with erorr120 = 1, shows no message and writes nothing.
            If new_number = 0 Then
                erorr120 = 1
                Return
            End If

            ' The log entry is written before any voucher rows, so it remains even if a later
            ' stage fails.
            Insert_record_user("libraa21", 1, Format(Now, "yyyy/MM/dd"), Format(Now, "hh:mm tt"), Format(Now, "HH:mm"), user_name, "اضافة", "ٍSave", "سند قيد", "Journal voucher", reselw, rsbar, new_number, Drarador_PC_Name, Drarador_IP_Address, tarkhname, "", "", "", "", "", "", "", "", "", "")

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A5333")
            erorr120 = 1
            Return
        End Try


        '''''HISTORY''''''''''''''
        Try
            ' Only the highest bar is read, then incremented; an empty history gives orderz 1, and
            ' that value is passed to every bond1, daily and account insert below.
            query69 = "select top 1 * from history order by bar DESC"
            data_adapter69 = New SqlClient.SqlDataAdapter(query69, CSUD)
            data_set69 = New DataSet
            data_adapter69.Fill(data_set69)
            kk69 = data_set69.Tables(0).Rows.Count - 1
            If kk69 >= 0 Then
                data_row69 = data_set69.Tables(0).Rows(kk69)
                orderz = data_row69.Item("bar")
                orderz = orderz + 1
            Else
                orderz = 1
            End If
            ' namze and kind_m are set here once and passed to all three inserts for each grid
            ' row.
            namz = "سند قيد"
            namze = "Journal"
            kind_m = "k1"
            numz = new_number
            emz = ToolStripLabel3.Text
            dnz = date1
            sdz = new_date
            Insert_record69("history", orderz, namz, numz, emz, dnz, sdz, namze, kind_m, "", "")
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A5334")
            erorr120 = 1
            Return
        End Try


        Try
            Dim cccx As String
            Dim dddx As String
            Dim cc11b As Decimal
            Dim dd11b As Decimal
            Dim ser_number1 As String
            Dim erly As String
            Dim Mgar As String
            Dim Mgar1 As String
            Dim book_user1 As String
            Dim dnote1 As String
            Dim boor_m As String
            Dim Mgar_cancel As String
            Dim boor_num1 As String
            Dim boor_exchange As String


            ' cr11 is used as an inclusive last index, so cr11 = 3 visits rows 0 through 3.
            For iii = 0 To cr11

                ' Only row 0 gets erly 1; if row 0 is skipped for missing Column7 or Column8 text,
                ' no stored row carries 1.
                If iii = 0 Then
                    erly = 1
                Else
                    erly = 0
                End If
                ' A cell with no value throws on ToString, and the catch counts that row as having
                ' no VAT entry.
                Try
                    If DataGridView1.Rows(iii).Cells("Column17").Value.ToString <> "" Then
                        vat_kk = 1
                    Else
                        vat_kk = 0
                    End If
                Catch ex As Exception
                    vat_kk = 0
                End Try
                ' The same catch pattern makes a null Column7 or Column8 count as empty text.
                Try

                    ttt1 = DataGridView1.Rows(iii).Cells("Column8").Value.ToString
                    ttt2 = DataGridView1.Rows(iii).Cells("Column7").Value.ToString
                Catch ex As Exception
                    ttt1 = ""
                    ttt2 = ""
                End Try
                If ttt1 = "" Or ttt2 = "" Then
                Else
                    hsab = DataGridView1.Rows(iii).Cells("Column13").Value


                    ' bas139 decides whether every row takes cccx and dddx from the two combo
                    ' boxes or from its own Column14 and Column6.
                    If bas139 <> "1" Then
                        cccx = ComboBox19.Text.Trim
                        dddx = ComboBox29.Text.Trim
                    ElseIf bas139 = 1 Then
                        cccx = DataGridView1.Rows(iii).Cells("Column14").Value
                        dddx = DataGridView1.Rows(iii).Cells("Column6").Value
                    End If


                    ' Each Modify_table result feeds the next call; the third result names the
                    ' table that insert_record3 writes to.
                    name2 = Modify_table(hsab)
                    name2 = Modify_table(name2)
                    name2 = Modify_table(name2)


                    ' Debit and credit are multiplied by the number in TextBox6 and then rounded
                    ' through the countn format. For example, 100 times 1.5 gives 150. Val of
                    ' empty or non-numeric text is 0, so an empty TextBox6 sets both to 0.
                    dd11b = Val(DataGridView1.Rows(iii).Cells("Column1").Value) * Val(TextBox6.Text.Trim)
                    dd11b = CDbl(Format(dd11b, countn))

                    cc11b = Val(DataGridView1.Rows(iii).Cells("Column2").Value) * Val(TextBox6.Text.Trim)
                    cc11b = CDbl(Format(cc11b, countn))

                    ' bas678 = "1" takes Mgar1 and Mgar from the row's Column10 and Column11; any
                    ' other value takes the two toolbar combo texts.
                    If bas678 = "1" Then
                        Mgar1 = DataGridView1.Rows(iii).Cells("Column10").Value
                        Mgar = DataGridView1.Rows(iii).Cells("Column11").Value
                    Else
                        Mgar1 = ToolStripComboBox2.Text
                        Mgar = ToolStripComboBox4.Text
                    End If
                    ' For each optional cell, a null value falls back to an empty string, except
                    ' book_user1 and dnote1, which fall back to the toolbar combo texts.
                    Try
                        ser_number1 = DataGridView1.Rows(iii).Cells("Column9").Value.ToString
                    Catch ex As Exception
                        ser_number1 = ""
                    End Try
                    Try
                        book_user1 = DataGridView1.Rows(iii).Cells("Column10").Value.ToString
                    Catch ex As Exception
                        book_user1 = ToolStripComboBox2.Text
                    End Try
                    Try
                        dnote1 = DataGridView1.Rows(iii).Cells("Column11").Value.ToString
                    Catch ex As Exception
                        dnote1 = ToolStripComboBox4.Text
                    End Try
                    Try
                        boor_m = DataGridView1.Rows(iii).Cells("Column12").Value.ToString
                    Catch ex As Exception
                        boor_m = ""
                    End Try
                    Try
                        Mgar_cancel = DataGridView1.Rows(iii).Cells("Column16").Value.ToString
                    Catch ex As Exception
                        Mgar_cancel = ""
                    End Try
                    Try
                        boor_num1 = DataGridView1.Rows(iii).Cells("Column17").Value.ToString
                    Catch ex As Exception
                        boor_num1 = ""
                    End Try
                    Try
                        boor_exchange = DataGridView1.Rows(iii).Cells("Column15").Value.ToString
                    Catch ex As Exception
                        boor_exchange = ""
                    End Try
                    Dim tty As String
                    ' save_b 1 stores the TextBox8 text and save_b 2 stores an empty string.
                    If save_b = 1 Then
                        tty = TextBox8.Text.Trim
                    ElseIf save_b = 2 Then
                        tty = ""
                    End If
                    ' The bond1 row keeps the raw Column1 and Column2 amounts alongside the scaled
                    ' dd11b and cc11b, together with draft2.
                    insert_record("bond1", Val(DataGridView1.Rows(iii).Cells("Column1").Value), Val(DataGridView1.Rows(iii).Cells("Column2").Value), DataGridView1.Rows(iii).Cells("Column13").Value, DataGridView1.Rows(iii).Cells("Column3").Value, date1, new_number, "قيد", TextBox1.Text.Trim, "", ComboBox3.Text, Val(TextBox6.Text.Trim), user_name, DomainUpDown1.Text, "", orderz, cccx, 0, namze, kind_m, dd11b, cc11b, Val(DataGridView1.Rows(iii).Cells("Column4").Value), Convert.ToString(DataGridView1.Rows(iii).Cells("Column5").Value), dddx, DataGridView1.Rows(iii).Cells("Column7").Value.ToString, DataGridView1.Rows(iii).Cells("Column8").Value.ToString, ComboBox1.Text, ToolStripComboBox2.Text.Trim, ToolStripComboBox4.Text, "", book_user1, ser_number1, dnote1, boor_m, tty, Mgar_cancel, boor_num1, boor_exchange, vat_kk, erly, RichTextBox1.Text.Trim, draft2, "", "", "", "", "", "", "", "", "", "", "", "", "")
                    ' With a nonzero draft1, only bond1 is written for the row, and the account
                    ' table and daily inserts are skipped.
                    If draft1 <> 0 Then Continue For
                    insert_record3(name2, dd11b, cc11b, DataGridView1.Rows(iii).Cells("Column13").Value, DataGridView1.Rows(iii).Cells("Column3").Value, date1, new_number, "قيد", tty, "", orderz, 0, 0, 0, cccx, DataGridView1.Rows(iii).Cells("Column1").Value, DataGridView1.Rows(iii).Cells("Column2").Value, ComboBox3.Text, Val(TextBox6.Text.Trim), namze, kind_m, "", "", "", Mgar1, "", Mgar, "", "", ToolStripLabel3.Text, "", "", "", "")


                    ' The daily description joins the fixed word, a space and the voucher number,
                    ' so new_number 42 ends the text with " 42".
                    insert_record5("daily", dd11b, cc11b, DataGridView1.Rows(iii).Cells("Column13").Value, DataGridView1.Rows(iii).Cells("Column3").Value, date1, "قيد " & new_number, "قيد", ToolStripLabel3.Text, DomainUpDown1.Text, "", orderz, 0, 0, 0, cccx, DataGridView1.Rows(iii).Cells("Column1").Value, DataGridView1.Rows(iii).Cells("Column2").Value, ComboBox3.Text, Val(TextBox6.Text.Trim), namze, kind_m, new_number, "", Mgar1, "", Mgar, "", tty, "", "", "", "", "", "")
                End If

8888:
            Next
            ' The success message appears only after the whole loop finishes: close_lan 1 or 3
            ' shows it in Arabic, 2 in English, and any other value shows nothing.
            If (close_lan = "1" Or close_lan = "3") Then
                MsgBox("تم اضافة السند بنجاح", MsgBoxStyle.MsgBoxRight + MsgBoxStyle.Information, "تنبيه")
            ElseIf close_lan = "2" Then
                MsgBox("voucher has been added successfully", MsgBoxStyle.MsgBoxRight + MsgBoxStyle.Information, "Warning")
            End If

        Catch ex As Exception
            ' This catch does not remove rows already written for earlier grid rows, nor the log
            ' and history rows from the stages above.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - R1221")
            erorr120 = 1
        End Try

    End Sub
End Class
