' Adds an item to the sale grid when a button whose caption names the item is clicked. The caption
' is looked up in treetable1, and the matching item then does one of three things: it fills row 0
' of DataGridView1 when cr11 is below zero, it raises the quantity of a row already holding the
' same mnumber, or it fills row cr11 + 1. For a new row the code loads the item's units into two
' paired combo cells, reads cost and price, and picks a VAT rate by comparing the picker date with
' three thresholds. It then splits the price into net, VAT and discount columns according to
' bas191, bas653 and bas161, fills the labels, the printer column and Column14, and always
' finishes in the outer Finally block.
Imports Microsoft.Reporting.WinForms
Imports System.Data.Odbc
Imports System.Data.SqlClient
Imports System
Imports System.Drawing.Printing


Partial Public Class Form67
    Inherits Form



    ''' <summary>
    ''' Reads the clicked button's caption and turns it into one grid row, or one more unit on an
    ''' existing row; every Exit Sub below sits inside the outer Try, so the Finally block at the
    ''' end still runs on each early return.
    ''' </summary>
    Sub ClickButton1(sender As Object, e As EventArgs) Handles Me.Click

        ' Any error past the caption check is caught at the end and shown as a message box; values
        ' already written to the row stay in the grid.
        Try
            Dim kk As String
            Dim formuler As Decimal
            Dim Piece_N As Decimal
            Dim formuler_d As Decimal
            Dim gros As Decimal
            ' The sender is cast to Button to get its caption; any sender that is not a Button
            ' makes the cast throw, and the handler leaves quietly.
            Try
                kk = CType(sender, Button).Text
            Catch ex As Exception
                Exit Sub
            End Try

            ' An empty caption names no item, so nothing is looked up.
            If kk = "" Then Exit Sub
            ' Background play returns at once, so the lookup below does not wait for the sound to
            ' finish.
            My.Computer.Audio.Play(pp1 & "beep-08b.wav", AudioPlayMode.Background)
            ' The caption may match either mname or trem1, so a button can carry either name; rows
            ' come sorted by mfraction ascending.
            strSQL3 = "select * from treetable1 where mname = @kk or trem1 = @kk order by mfraction asc"
            data_adapter3 = New SqlClient.SqlDataAdapter(strSQL3, CSUD)
            data_adapter3.SelectCommand.Parameters.AddWithValue("@kk", kk)
            data_set3 = New DataSet 'create instance of the dataset
            data_adapter3.Fill(data_set3)

            ' kk3 is the index of the last row, so the row with the largest mfraction wins; with
            ' three matches kk3 = 2 and the third row is used, and with none kk3 = -1 and nothing
            ' is added.
            kk3 = (data_set3.Tables(0).Rows.Count) - 1
            If kk3 >= 0 Then

                data_row3 = data_set3.Tables(0).Rows(kk3)
                m_cr = data_row3.Item("mnumber")
                m_caa = data_row3.Item("mname")
                m_cae = data_row3.Item("trem1")
                m_cuna = data_row3.Item("unite1")
                m_cune = data_row3.Item("trem25")
                ' This is called before cr11 is read, so any change it makes to cr11 decides the
                ' branch below.
                Lap_datagridveiw1()
                ' A cr11 below zero sends the item to row 0; any other value means rows 0 to cr11
                ' are searched for the same item first, and a new item goes to row cr11 + 1.
                If cr11 < 0 Then


                    DataGridView1.Rows(0).Cells("Column1").Value = m_cr
                    DataGridView1.Rows(0).Cells("Column2").Value = m_caa
                    DataGridView1.Rows(0).Cells("Column15").Value = m_cae
                    DataGridView1.Rows(0).Cells("Column13").Value = ""
                    DataGridView1.Rows(0).Cells("Column21").Value = ""
                    ' A new row always starts with quantity 1, and the totals below multiply by
                    ' this cell.
                    DataGridView1.Rows(0).Cells("Column3").Value = 1

                    Dim comboboxColumn As DataGridViewComboBoxCell = DataGridView1.Rows(0).Cells("Column4")
                    Dim comboboxColumn2 As DataGridViewComboBoxCell = DataGridView1.Rows(0).Cells("Column19")
                    ' AND binds tighter than OR, so this keeps rows whose mnumber matches and
                    ' whose mchek is 1, 4 or 5.
                    strSQL1 = "select * from treetable1 where mchek = 1 and mnumber = @mnumber or mchek = 4 and mnumber = @mnumber or mchek = 5 and mnumber = @mnumber"
                    data_adapter1 = New SqlClient.SqlDataAdapter(strSQL1, CSUD)
                    data_adapter1.SelectCommand.Parameters.AddWithValue("@mnumber", m_cr & "")
                    data_set1 = New DataSet 'create instance of the dataset
                    data_adapter1.Fill(data_set1)
                    ' The unit lists are filled only when exactly one row matches (kk1 = 0); with
                    ' zero or several matches both combo cells are left cleared.
                    kk1 = (data_set1.Tables(0).Rows.Count) - 1
                    Dim m_ser As String
                    ' The unit already shown in Column4 is read before the item lists are cleared,
                    ' so it can be chosen again below; a value that cannot become a String counts
                    ' as empty.
                    Try
                        m_ser = DataGridView1.Rows(0).Cells("Column4").Value
                    Catch ex As Exception
                        m_ser = ""
                    End Try

                    comboboxColumn.Items.Clear()
                    comboboxColumn2.Items.Clear()
                    If kk1 = 0 Then
                        data_row1 = data_set1.Tables(0).Rows(kk1)
                        ' The two combo cells are filled in step: unite1, unite2 and unite3 in
                        ' Column4 pair with trem25, trem28 and trem29 in Column19, and empty
                        ' second or third units are skipped.
                        comboboxColumn.Items.Add(data_row1("unite1"))
                        If data_row1("unite2") <> "" Then comboboxColumn.Items.Add(data_row1("unite2"))
                        If data_row1("unite3") <> "" Then comboboxColumn.Items.Add(data_row1("unite3"))

                        comboboxColumn2.Items.Add(data_row1("trem25"))
                        If data_row1("trem28") <> "" Then comboboxColumn2.Items.Add(data_row1("trem28"))
                        If data_row1("trem29") <> "" Then comboboxColumn2.Items.Add(data_row1("trem29"))

                        comboboxColumn.Dispose()
                        comboboxColumn2.Dispose()
                        ' The earlier unit is kept as a pair across both cells. The second or
                        ' third pair is taken only when trem10 or trem11 is empty; otherwise, and
                        ' when nothing matches, the first pair is used. For example, if m_ser
                        ' equals unite2 and trem10 is empty, the cells show unite2 and trem28.
                        If m_ser = data_row1("unite1") Or m_ser = data_row1("trem25") Then
                            comboboxColumn.Value = data_row1("unite1")
                            comboboxColumn2.Value = data_row1("trem25")
                        ElseIf (m_ser = data_row1("unite2") And data_row1("unite2") <> "") Or (m_ser = data_row1("trem28") And data_row1("trem28") <> "") Then
                            If data_row1("trem10") = "" Then
                                comboboxColumn.Value = data_row1("unite2")
                                comboboxColumn2.Value = data_row1("trem28")
                            Else
                                comboboxColumn.Value = data_row1("unite1")
                                comboboxColumn2.Value = data_row1("trem25")
                            End If
                        ElseIf (m_ser = data_row1("unite3") And data_row1("unite3") <> "") Or (m_ser = data_row1("trem29") And data_row1("trem29") <> "") Then
                            If data_row1("trem11") = "" Then
                                comboboxColumn.Value = data_row1("unite3")
                                comboboxColumn2.Value = data_row1("trem29")
                            Else
                                comboboxColumn.Value = data_row1("unite1")
                                comboboxColumn2.Value = data_row1("trem25")
                            End If
                        Else
                            comboboxColumn.Value = data_row1("unite1")
                            comboboxColumn2.Value = data_row1("trem25")
                        End If

                    End If


                    ' cost is read right after this call into Column26, and Column27 is cost times
                    ' quantity, which for a new row equals cost.
                    Get_price(data_row3.Item("mname"), bas160)
                    DataGridView1.Rows(0).Cells("Column26").Value = cost
                    DataGridView1.Rows(0).Cells("Column27").Value = DataGridView1.Rows(0).Cells("Column26").Value * DataGridView1.Rows(0).Cells("Column3").Value

                    ' The date becomes a fixed-width year/month/day string, so the string
                    ' comparisons with bas719, bas722 and bas725 below order the same way as the
                    ' dates.
                    datese_vat = Format(DateTimePicker1.Value, "yyyy/MM/dd")


                    ' The first threshold the date does not pass chooses the VAT column: trem61,
                    ' then trem68, then trem69. The final test holds for any value, so every later
                    ' date takes trem70.
                    If datese_vat <= bas719 Then
                        Pvat = Val(data_row3("trem61"))
                    ElseIf datese_vat <= bas722 Then
                        Pvat = Val(data_row3("trem68"))
                    ElseIf datese_vat <= bas725 Then
                        Pvat = Val(data_row3("trem69"))
                    ElseIf datese_vat <> bas728 Or datese_vat = bas728 Then
                        Pvat = Val(data_row3("trem70"))

                    End If

                    'البيع الصافي

                    If bas191 = "2" Or bas653 = "" Or bas653 = "0" Then

                        DataGridView1.Rows(0).Cells("Column7").Value = d_price
                        DataGridView1.Rows(0).Cells("Column16").Value = Pvat

                        ' A discount is written only if Column8 still reads 0, so an amount
                        ' already there is kept. bas161 = 1 treats discount as a percent of
                        ' d_price, bas161 = 0 as an amount, and bas161 = 2 adds none.
                        If bas161 = 1 Then
                            If DataGridView1.Rows(0).Cells("Column8").Value = 0 Then
                                DataGridView1.Rows(0).Cells("Column8").Value = d_price * data_row3.Item("discount") / 100
                            End If
                        ElseIf bas161 = 2 Then

                        ElseIf bas161 = 0 Then
                            If DataGridView1.Rows(0).Cells("Column8").Value = 0 Then
                                DataGridView1.Rows(0).Cells("Column8").Value = data_row3.Item("discount")
                            End If
                        End If

                        ' Column9 is price less discount and Column10 is that times quantity. For
                        ' example, d_price 50 and discount 10 with bas161 = 1 give Column8 5,
                        ' Column9 45 and Column10 45.
                        DataGridView1.Rows(0).Cells("Column9").Value = Val(DataGridView1.Rows(0).Cells("Column7").Value) - Val(DataGridView1.Rows(0).Cells("Column8").Value)
                        DataGridView1.Rows(0).Cells("Column10").Value = Val(DataGridView1.Rows(0).Cells("Column9").Value) * Val(DataGridView1.Rows(0).Cells("Column3").Value)

                    ElseIf bas191 = "1" Then
                        ' With no discount on the item, d_price is the shown price (Column20). The
                        ' piece price without VAT is d_price divided by the factor ret_per returns
                        ' for Pvat; if that factor is 1.15, 115 gives 100 and Column18 gets 15.
                        If data_row3.Item("discount") = "0" Then

                            DataGridView1.Rows(0).Cells("Column23").Value = Val(data_row3("trem62"))
                            DataGridView1.Rows(0).Cells("Column22").Value = d_price * Val(DataGridView1.Rows(0).Cells("Column3").Value)

                            DataGridView1.Rows(0).Cells("Column20").Value = d_price
                            formuler = ret_per(Pvat, 1)
                            Piece_N = d_price / formuler
                            ' Formatting with countn and converting back rounds Piece_N to the
                            ' places that format shows before it is stored.
                            Piece_N = CDbl(Piece_N.ToString(countn))


                            DataGridView1.Rows(0).Cells("Column9").Value = Piece_N
                            DataGridView1.Rows(0).Cells("Column16").Value = Pvat
                            DataGridView1.Rows(0).Cells("Column18").Value = d_price - DataGridView1.Rows(0).Cells("Column9").Value
                            DataGridView1.Rows(0).Cells("Column10").Value = CDbl(DataGridView1.Rows(0).Cells("Column9").Value * Val(DataGridView1.Rows(0).Cells("Column3").Value))

                            If bas161 = 1 Then
                                If data_row3.Item("discount") = "0" Then
                                    DataGridView1.Rows(0).Cells("Column7").Value = DataGridView1.Rows(0).Cells("Column9").Value
                                Else
                                    formuler_d = ret_per(data_row3.Item("discount"), 2)
                                    gros = DataGridView1.Rows(0).Cells("Column9").Value * formuler_d
                                    gros = CDbl(gros.ToString("N2"))
                                    DataGridView1.Rows(0).Cells("Column7").Value = gros
                                End If
                            ElseIf bas161 = 2 Then

                            ElseIf bas161 = 0 Then
                                If DataGridView1.Rows(0).Cells("Column8").Value = 0 Then
                                    DataGridView1.Rows(0).Cells("Column8").Value = data_row3.Item("discount")
                                End If
                                DataGridView1.Rows(0).Cells("Column7").Value = DataGridView1.Rows(0).Cells("Column9").Value + DataGridView1.Rows(0).Cells("Column8").Value

                            End If
                            ' Column8 is always rebuilt as Column7 minus Column9. With bas161 = 1
                            ' and no discount this gives 0, and with bas161 = 0 it returns the
                            ' amount that was added to Column9 above.
                            DataGridView1.Rows(0).Cells("Column8").Value = CDbl(DataGridView1.Rows(0).Cells("Column7").Value - DataGridView1.Rows(0).Cells("Column9").Value)

                        Else
                            ' Here the item has a discount. Piece_D is d_price scaled by the
                            ' ret_per factor for the discount, Piece_N removes VAT from Piece_D,
                            ' and Column7 divides Piece_N by the discount factor again to get the
                            ' undiscounted net price. With factors 0.9 and 1.15 and d_price 115,
                            ' the values are Piece_D 103.5, Column9 90, Column18 13.5, Column7 100
                            ' and Column8 10.
                            formuler_d = ret_per(data_row3.Item("discount"), 2)
                            Dim Piece_D As Decimal = d_price * formuler_d
                            Piece_D = CDbl(Piece_D)

                            DataGridView1.Rows(0).Cells("Column20").Value = Piece_D
                            DataGridView1.Rows(0).Cells("Column22").Value = Val(DataGridView1.Rows(0).Cells("Column20").Value) * Val(DataGridView1.Rows(0).Cells("Column3").Value)

                            ' Column12 set here is replaced after the branch by Column7 times
                            ' quantity.
                            DataGridView1.Rows(0).Cells("Column12").Value = d_price * Val(DataGridView1.Rows(0).Cells("Column3").Value)
                            DataGridView1.Rows(0).Cells("Column10").Value = Val(DataGridView1.Rows(0).Cells("Column20").Value) * Val(DataGridView1.Rows(0).Cells("Column3").Value)

                            formuler = ret_per(Pvat, 1)
                            Piece_N = Piece_D / formuler
                            ' Rounded to two places through the N2 format, so Column18 and Column7
                            ' below are worked from the rounded net price.
                            Piece_N = CDbl(Piece_N.ToString("N2"))
                            DataGridView1.Rows(0).Cells("Column9").Value = Piece_N
                            DataGridView1.Rows(0).Cells("Column16").Value = Pvat
                            Dim xx5 As Decimal = Piece_D - Val(DataGridView1.Rows(0).Cells("Column9").Value)
                            DataGridView1.Rows(0).Cells("Column18").Value = CDbl(xx5.ToString("N2"))

                            Dim xx As Decimal = Val(DataGridView1.Rows(0).Cells("Column9").Value) / formuler_d
                            DataGridView1.Rows(0).Cells("Column7").Value = CDbl(xx.ToString("N2"))
                            DataGridView1.Rows(0).Cells("Column8").Value = Val(DataGridView1.Rows(0).Cells("Column7").Value) - Val(DataGridView1.Rows(0).Cells("Column9").Value)

                        End If
                    End If

                    ' The line total before discount is taken from Column7 on every pricing path,
                    ' and it replaces any value written to Column12 earlier.
                    DataGridView1.Rows(0).Cells("Column12").Value = Val(DataGridView1.Rows(0).Cells("Column7").Value) * Val(DataGridView1.Rows(0).Cells("Column3").Value)
                    DataGridView1.Rows(0).Cells("Column17").Value = ""
                    ' close_lan "1" and "3" show the mname column, "2" shows trem1, and any other
                    ' value leaves Label23 as it was.
                    If close_lan = "1" Then
                        Label23.Text = DataGridView1.Rows(0).Cells("Column2").Value
                    ElseIf close_lan = "2" Then
                        Label23.Text = DataGridView1.Rows(0).Cells("Column15").Value
                    ElseIf close_lan = "3" Then
                        Label23.Text = DataGridView1.Rows(0).Cells("Column2").Value
                    End If
                    ' Label24 shows the price with VAT (Column20) when bas653 is "1", and the net
                    ' price (Column9) otherwise.
                    If bas653 = "1" Then
                        Label24.Text = DataGridView1.Rows(0).Cells("Column20").Value
                    Else
                        Label24.Text = DataGridView1.Rows(0).Cells("Column9").Value
                    End If

                    ' The quantity cell gets focus so the count can be typed over straight away.
                    DataGridView1.CurrentCell = DataGridView1.Rows(0).Cells("Column3")
                    DataGridView1.Rows(0).Selected = True
                    DataGridView1.Rows(0).Cells("Column5").Value = data_row3("trem57")
                    DataGridView1.Rows(0).Cells("Column6").Value = data_row3("trem58")

                    ' When bas16 is 1, Column11 is filled. The main box takes trem59 from the
                    ' item; any other box looks up its row for the item's trem57 in libraa13.
                    If bas16 = 1 Then
                        If reselbox = "الرئيسي" Or reselbox = "Main" Then
                            DataGridView1.Rows(0).Cells("Column11").Value = data_row3("trem59")
                        Else
                            strSQL45 = "select * from libraa13 where taa03 = @taa03 and taa02 = @taa02"
                            data_adapter45 = New SqlClient.SqlDataAdapter(strSQL45, CSUD)
                            data_adapter45.SelectCommand.Parameters.AddWithValue("@taa03", reselbox & "")
                            data_adapter45.SelectCommand.Parameters.AddWithValue("@taa02", data_row3("trem57").ToString())
                            data_set45 = New DataSet 'create instance of the dataset

                            data_adapter45.Fill(data_set45)
                            ' The last matching libraa13 row is used. An empty taa04 or no row at
                            ' all shows a notice and leaves, so the row keeps what was written so
                            ' far and Column11 stays unset.
                            kk45 = (data_set45.Tables(0).Rows.Count) - 1
                            If kk45 >= 0 Then
                                data_row45 = data_set45.Tables(0).Rows(kk45)
                                PrinterN = data_row45.Item("taa04")

                                If PrinterN = "" Then
                                    MsgBox("عذرا الرجاء التحقق من تحديد طابعة القسم", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
                                    Exit Sub
                                End If
                                DataGridView1.Rows(0).Cells("Column11").Value = PrinterN
                            Else
                                MsgBox("عذرا الرجاء التحقق من انشاء القسم واختيار طابعة القسم", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
                                Exit Sub
                            End If
                        End If
                    End If


                    ' Column14 depends on mchek: "4" asks chk_tajmeee, "5" gets the fixed value
                    ' 100000, and anything else asks chekkk.
                    If data_row3("mchek") = "4" Then
                        DataGridView1.Rows(0).Cells("Column14").Value = chk_tajmeee(data_row3.Item("mnumber"))
                    ElseIf data_row3("mchek") = "5" Then
                        DataGridView1.Rows(0).Cells("Column14").Value = 100000
                    Else
                        DataGridView1.Rows(0).Cells("Column14").Value = chekkk(1, data_row3.Item("mnumber"), data_row3.Item("mname"))
                    End If

                    DataGridView1.Rows(0).Cells("Column24").Value = data_row3.Item("trem40")
                    DataGridView1.Rows(0).Cells("Column25").Value = data_row3.Item("pro6")

                    ' Column27 is worked again with Val on both sides after the other cells are
                    ' set; with quantity 1 it equals the cost.
                    DataGridView1.Rows(0).Cells("Column27").Value = Val(DataGridView1.Rows(0).Cells("Column26").Value) * Val(DataGridView1.Rows(0).Cells("Column3").Value)

                Else

                    'بحث عن الصنف اذا هو موجود على الشبكة
                    Dim m_number As String
                    ' Rows 0 to cr11 are scanned for the same mnumber. The inner Finally moves the
                    ' current cell and selection to each row as it is read, so the last row
                    ' scanned stays selected when nothing matches.
                    For i As Integer = 0 To cr11
                        Try
                            m_number = DataGridView1.Rows(i).Cells("Column1").Value
                        Catch ex As Exception
                            ' A Column1 value that cannot become a String ends the click without
                            ' adding anything.
                            Exit Sub
                        Finally
                            DataGridView1.CurrentCell = DataGridView1.Rows(i).Cells("Column3")
                            DataGridView1.Rows(i).Selected = True
                        End Try

                        ' Matching uses mnumber alone, so the same item clicked again only adds 1
                        ' to its quantity, whatever unit that row shows. tut runs here and once
                        ' more in the outer Finally.
                        If m_cr = m_number Then
                            DataGridView1.Rows(i).Cells("Column3").Value = DataGridView1.Rows(i).Cells("Column3").Value + 1
                            If bas653 = "1" Then
                                Label24.Text = DataGridView1.Rows(i).Cells("Column20").Value
                            Else
                                Label24.Text = DataGridView1.Rows(i).Cells("Column9").Value
                            End If
                            tut()
                            Exit Sub
                        End If
                    Next
                    ' Row cr11 + 1 must already exist in the grid; if it does not, the index error
                    ' goes to the outer Catch and its message is shown.
                    DataGridView1.Rows(cr11 + 1).Cells("Column1").Value = m_cr
                    DataGridView1.Rows(cr11 + 1).Cells("Column2").Value = m_caa
                    DataGridView1.Rows(cr11 + 1).Cells("Column15").Value = m_cae
                    DataGridView1.Rows(cr11 + 1).Cells("Column13").Value = ""
                    DataGridView1.Rows(cr11 + 1).Cells("Column21").Value = ""
                    DataGridView1.Rows(cr11 + 1).Cells("Column3").Value = 1
                    Dim comboboxColumn As DataGridViewComboBoxCell = DataGridView1.Rows(cr11 + 1).Cells("Column4")
                    Dim comboboxColumn2 As DataGridViewComboBoxCell = DataGridView1.Rows(cr11 + 1).Cells("Column19")
                    ' Same single-row unit lookup as for row 0; zero or several matches leave both
                    ' combo cells empty.
                    strSQL1 = "select * from treetable1 where mchek = 1 and mnumber = @mnumber or mchek = 4 and mnumber = @mnumber or mchek = 5 and mnumber = @mnumber"
                    data_adapter1 = New SqlClient.SqlDataAdapter(strSQL1, CSUD)
                    data_adapter1.SelectCommand.Parameters.AddWithValue("@mnumber", m_cr & "")
                    data_set1 = New DataSet 'create instance of the dataset
                    data_adapter1.Fill(data_set1)
                    kk1 = (data_set1.Tables(0).Rows.Count) - 1
                    Dim m_ser As String
                    Try
                        m_ser = DataGridView1.Rows(cr11 + 1).Cells("Column4").Value
                    Catch ex As Exception
                        m_ser = ""
                    End Try


                    comboboxColumn.Items.Clear()
                    comboboxColumn2.Items.Clear()
                    If kk1 = 0 Then
                        data_row1 = data_set1.Tables(0).Rows(kk1)
                        comboboxColumn.Items.Add(data_row1("unite1"))
                        If data_row1("unite2") <> "" Then comboboxColumn.Items.Add(data_row1("unite2"))
                        If data_row1("unite3") <> "" Then comboboxColumn.Items.Add(data_row1("unite3"))


                        comboboxColumn2.Items.Add(data_row1("trem25"))
                        If data_row1("trem28") <> "" Then comboboxColumn2.Items.Add(data_row1("trem28"))
                        If data_row1("trem29") <> "" Then comboboxColumn2.Items.Add(data_row1("trem29"))

                        comboboxColumn.Dispose()
                        comboboxColumn2.Dispose()
                        ' Same paired unit choice as for row 0: the second or third unit is kept
                        ' only while trem10 or trem11 is empty.
                        If m_ser = data_row1("unite1") Or m_ser = data_row1("trem25") Then
                            comboboxColumn.Value = data_row1("unite1")
                            comboboxColumn2.Value = data_row1("trem25")
                        ElseIf (m_ser = data_row1("unite2") And data_row1("unite2") <> "") Or (m_ser = data_row1("trem28") And data_row1("trem28") <> "") Then
                            If data_row1("trem10") = "" Then
                                comboboxColumn.Value = data_row1("unite2")
                                comboboxColumn2.Value = data_row1("trem28")
                            Else
                                comboboxColumn.Value = data_row1("unite1")
                                comboboxColumn2.Value = data_row1("trem25")
                            End If
                        ElseIf (m_ser = data_row1("unite3") And data_row1("unite3") <> "") Or (m_ser = data_row1("trem29") And data_row1("trem29") <> "") Then
                            If data_row1("trem11") = "" Then
                                comboboxColumn.Value = data_row1("unite3")
                                comboboxColumn2.Value = data_row1("trem29")
                            Else
                                comboboxColumn.Value = data_row1("unite1")
                                comboboxColumn2.Value = data_row1("trem25")
                            End If
                        Else
                            comboboxColumn.Value = data_row1("unite1")
                            comboboxColumn2.Value = data_row1("trem25")
                        End If

                    End If
                    ' Cost and its line total are set before pricing, and Column27 is worked again
                    ' at the end of this path.
                    Get_price(data_row3.Item("mname"), bas160)
                    DataGridView1.Rows(cr11 + 1).Cells("Column26").Value = cost
                    DataGridView1.Rows(cr11 + 1).Cells("Column27").Value = DataGridView1.Rows(cr11 + 1).Cells("Column26").Value * DataGridView1.Rows(cr11 + 1).Cells("Column3").Value

                    DataGridView1.Rows(cr11 + 1).Cells("Column25").Value = data_row3.Item("pro6")

                    datese_vat = Format(DateTimePicker1.Value, "yyyy/MM/dd")


                    ' The same date thresholds choose the VAT column for the new row.
                    If datese_vat <= bas719 Then
                        Pvat = Val(data_row3("trem61"))
                    ElseIf datese_vat <= bas722 Then
                        Pvat = Val(data_row3("trem68"))
                    ElseIf datese_vat <= bas725 Then
                        Pvat = Val(data_row3("trem69"))
                    ElseIf datese_vat <> bas728 Or datese_vat = bas728 Then
                        Pvat = Val(data_row3("trem70"))

                    End If

                    If bas191 = "2" Or bas653 = "" Or bas653 = "0" Then

                        DataGridView1.Rows(cr11 + 1).Cells("Column7").Value = d_price
                        DataGridView1.Rows(cr11 + 1).Cells("Column16").Value = Pvat

                        If bas161 = 1 Then
                            If DataGridView1.Rows(cr11 + 1).Cells("Column8").Value = 0 Then
                                DataGridView1.Rows(cr11 + 1).Cells("Column8").Value = d_price * data_row3.Item("discount") / 100
                            End If
                        ElseIf bas161 = 2 Then

                        ElseIf bas161 = 0 Then
                            If DataGridView1.Rows(cr11 + 1).Cells("Column8").Value = 0 Then
                                DataGridView1.Rows(cr11 + 1).Cells("Column8").Value = data_row3.Item("discount")
                            End If
                        End If

                        ' Net price and line total for the new row, as in the row-0 path; Column17
                        ' is cleared here only for this pricing branch.
                        DataGridView1.Rows(cr11 + 1).Cells("Column9").Value = Val(DataGridView1.Rows(cr11 + 1).Cells("Column7").Value) - Val(DataGridView1.Rows(cr11 + 1).Cells("Column8").Value)
                        DataGridView1.Rows(cr11 + 1).Cells("Column10").Value = Val(DataGridView1.Rows(cr11 + 1).Cells("Column9").Value) * Val(DataGridView1.Rows(cr11 + 1).Cells("Column3").Value)


                        DataGridView1.Rows(cr11 + 1).Cells("Column17").Value = ""
                    ElseIf bas191 = "1" Then
                        ' The same split of a VAT-inclusive d_price into net price (Column9) and
                        ' VAT difference (Column18) as for row 0.
                        If data_row3.Item("discount") = "0" Then
                            DataGridView1.Rows(cr11 + 1).Cells("Column23").Value = Val(data_row3("trem62"))
                            DataGridView1.Rows(cr11 + 1).Cells("Column22").Value = d_price * Val(DataGridView1.Rows(cr11 + 1).Cells("Column3").Value)

                            DataGridView1.Rows(cr11 + 1).Cells("Column20").Value = d_price
                            formuler = ret_per(Pvat, 1)
                            Piece_N = d_price / formuler
                            Piece_N = CDbl(Piece_N.ToString(countn))


                            DataGridView1.Rows(cr11 + 1).Cells("Column9").Value = Piece_N
                            DataGridView1.Rows(cr11 + 1).Cells("Column16").Value = Pvat
                            DataGridView1.Rows(cr11 + 1).Cells("Column18").Value = d_price - DataGridView1.Rows(cr11 + 1).Cells("Column9").Value
                            DataGridView1.Rows(cr11 + 1).Cells("Column10").Value = CDbl(DataGridView1.Rows(cr11 + 1).Cells("Column9").Value * Val(DataGridView1.Rows(cr11 + 1).Cells("Column3").Value))

                            If bas161 = 1 Then
                                If data_row3.Item("discount") = "0" Then
                                    DataGridView1.Rows(cr11 + 1).Cells("Column7").Value = DataGridView1.Rows(cr11 + 1).Cells("Column9").Value
                                Else
                                    formuler_d = ret_per(data_row3.Item("discount"), 2)
                                    gros = DataGridView1.Rows(cr11 + 1).Cells("Column9").Value / formuler_d
                                    gros = CDbl(gros.ToString("N2"))
                                    DataGridView1.Rows(cr11 + 1).Cells("Column7").Value = gros
                                End If
                            ElseIf bas161 = 2 Then

                            ElseIf bas161 = 0 Then
                                If DataGridView1.Rows(cr11 + 1).Cells("Column8").Value = 0 Then
                                    DataGridView1.Rows(cr11 + 1).Cells("Column8").Value = data_row3.Item("discount")
                                End If
                                DataGridView1.Rows(cr11 + 1).Cells("Column7").Value = DataGridView1.Rows(cr11 + 1).Cells("Column9").Value + DataGridView1.Rows(cr11 + 1).Cells("Column8").Value

                            End If
                            ' Column8 is rebuilt from Column7 and Column9, just as in the row-0
                            ' path.
                            DataGridView1.Rows(cr11 + 1).Cells("Column8").Value = CDbl(DataGridView1.Rows(cr11 + 1).Cells("Column7").Value - DataGridView1.Rows(cr11 + 1).Cells("Column9").Value)

                        Else
                            ' The same discounted path as for row 0. Column12 written here is
                            ' later left alone on this path, because the Column7-based total is
                            ' written only in the row-0 path.
                            formuler_d = ret_per(data_row3.Item("discount"), 2)
                            Dim Piece_D As Decimal = d_price * formuler_d
                            Piece_D = CDbl(Piece_D)

                            DataGridView1.Rows(cr11 + 1).Cells("Column20").Value = Piece_D
                            DataGridView1.Rows(cr11 + 1).Cells("Column22").Value = Val(DataGridView1.Rows(cr11 + 1).Cells("Column20").Value) * Val(DataGridView1.Rows(cr11 + 1).Cells("Column3").Value)

                            DataGridView1.Rows(cr11 + 1).Cells("Column12").Value = d_price * Val(DataGridView1.Rows(cr11 + 1).Cells("Column3").Value)
                            DataGridView1.Rows(cr11 + 1).Cells("Column10").Value = Val(DataGridView1.Rows(cr11 + 1).Cells("Column20").Value) * Val(DataGridView1.Rows(cr11 + 1).Cells("Column3").Value)

                            formuler = ret_per(Pvat, 1)
                            Piece_N = Piece_D / formuler
                            Piece_N = CDbl(Piece_N.ToString("N2"))
                            DataGridView1.Rows(cr11 + 1).Cells("Column9").Value = Piece_N
                            DataGridView1.Rows(cr11 + 1).Cells("Column16").Value = Pvat
                            DataGridView1.Rows(cr11 + 1).Cells("Column18").Value = Piece_D - Val(DataGridView1.Rows(cr11 + 1).Cells("Column9").Value)

                            Dim xx As Decimal = Val(DataGridView1.Rows(cr11 + 1).Cells("Column9").Value) / formuler_d
                            DataGridView1.Rows(cr11 + 1).Cells("Column7").Value = CDbl(xx.ToString("N2"))
                            DataGridView1.Rows(cr11 + 1).Cells("Column8").Value = Val(DataGridView1.Rows(cr11 + 1).Cells("Column7").Value) - Val(DataGridView1.Rows(cr11 + 1).Cells("Column9").Value)

                        End If
                    End If

                    ' Label23 takes the name column chosen by close_lan, as for row 0.
                    If close_lan = "1" Then
                        Label23.Text = DataGridView1.Rows(cr11 + 1).Cells("Column2").Value
                    ElseIf close_lan = "2" Then
                        Label23.Text = DataGridView1.Rows(cr11 + 1).Cells("Column15").Value
                    ElseIf close_lan = "3" Then
                        Label23.Text = DataGridView1.Rows(cr11 + 1).Cells("Column2").Value
                    End If
                    DataGridView1.Rows(cr11 + 1).Cells("Column5").Value = data_row3("trem57")
                    DataGridView1.Rows(cr11 + 1).Cells("Column6").Value = data_row3("trem58")

                    ' Printer column for the new row. A missing or empty section printer stops
                    ' here with a notice and leaves the row partly filled.
                    If bas16 = 1 Then
                        If reselbox = "الرئيسي" Or reselbox = "Main" Then
                            DataGridView1.Rows(cr11 + 1).Cells("Column11").Value = data_row3("trem59")
                        Else
                            strSQL45 = "select * from libraa13 where taa03 = @taa03 and taa02 = @taa02"
                            data_adapter45 = New SqlClient.SqlDataAdapter(strSQL45, CSUD)
                            data_adapter45.SelectCommand.Parameters.AddWithValue("@taa03", reselbox & "")
                            data_adapter45.SelectCommand.Parameters.AddWithValue("@taa02", data_row3("trem57").ToString())
                            data_set45 = New DataSet 'create instance of the dataset

                            data_adapter45.Fill(data_set45)
                            kk45 = (data_set45.Tables(0).Rows.Count) - 1
                            If kk45 >= 0 Then
                                data_row45 = data_set45.Tables(0).Rows(kk45)
                                PrinterN = data_row45.Item("taa04")

                                If PrinterN = "" Then
                                    MsgBox("عذرا الرجاء التحقق من تحديد طابعة القسم", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
                                    Exit Sub
                                End If
                                DataGridView1.Rows(cr11 + 1).Cells("Column11").Value = PrinterN
                            Else
                                MsgBox("عذرا الرجاء التحقق من انشاء القسم واختيار طابعة القسم", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
                                Exit Sub
                            End If
                        End If
                    End If


                    ' Column14 is chosen by mchek the same way as for row 0.
                    If data_row3("mchek") = "4" Then
                        DataGridView1.Rows(cr11 + 1).Cells("Column14").Value = chk_tajmeee(data_row3.Item("mnumber"))
                    ElseIf data_row3("mchek") = "5" Then
                        DataGridView1.Rows(cr11 + 1).Cells("Column14").Value = 100000
                    Else
                        DataGridView1.Rows(cr11 + 1).Cells("Column14").Value = chekkk(1, data_row3.Item("mnumber"), data_row3.Item("mname"))
                    End If

                    DataGridView1.Rows(cr11 + 1).Cells("Column24").Value = data_row3.Item("trem40")
                    DataGridView1.Rows(cr11 + 1).Cells("Column25").Value = data_row3.Item("pro6")

                    ' Label24 shows the new row's price with VAT or net price, according to
                    ' bas653.
                    If bas653 = "1" Then
                        Label24.Text = DataGridView1.Rows(cr11 + 1).Cells("Column20").Value
                    Else
                        Label24.Text = DataGridView1.Rows(cr11 + 1).Cells("Column9").Value
                    End If
                    ' Focus moves to the new row's quantity cell, and its cost total is worked
                    ' again with quantity 1.
                    DataGridView1.CurrentCell = DataGridView1.Rows(cr11 + 1).Cells("Column3")
                    DataGridView1.Rows(cr11 + 1).Cells("Column27").Value = Val(DataGridView1.Rows(cr11 + 1).Cells("Column26").Value) * Val(DataGridView1.Rows(cr11 + 1).Cells("Column3").Value)

                    DataGridView1.Rows(cr11 + 1).Selected = True
                End If
            End If
            'اختيار الصنف
        Catch ex As Exception
            ' Any failure in lookups, conversions or grid indexing ends up here as a message box,
            ' and the Finally block below still runs.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A3061")
        Finally
            ' This runs on every exit, including the early ones. It calls tut, recolours and
            ' renumbers the grid, sets kind_bt1 to 1 and puts focus back in TextBox1 for the next
            ' entry.
            tut()
            Coloring_rows_DataGridView(DataGridView1)
            AutoNumberDataGridRows(DataGridView1)
            kind_bt1 = 1
            TextBox1.Select()
            TextBox1.Focus()
        End Try
    End Sub

End Class
