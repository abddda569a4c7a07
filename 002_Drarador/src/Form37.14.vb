' Adds a scanned or typed item code from TextBox1 to DataGridView1 by looking it up in treetable1
' under its main code mnumber or its alternate codes trem10 and trem11. When a 13-character code
' has no match, it is split according to bas574 into a 7-character item code plus a weighed
' quantity or price, and looked up again. A single matching item either fills row 0 (when cr11 is
' below zero), adds 1 to the quantity of a row that already holds the same code, or goes into row
' cr11 + 1. The unit combos, price, discount, VAT, stock and display labels are then filled from
' that row. State passes through class-level fields such as data_set3, data_row3, m_cr, m_cuna,
' d_price and Pvat, and lap_datagridveiw1 is called before cr11 is read.
Imports DevComponents.DotNetBar
Imports System.Data.SqlClient
Imports System.Management
Imports zxing
Imports System.Drawing.Imaging
Partial Public Class Form37
    Inherits Form


    ''' <summary>
    ''' Resolves the code in TextBox1 and writes at most one grid row. Unknown codes exit early
    ''' after clearing TextBox1, and any exception is caught at the bottom and shown with its
    ''' message.
    ''' </summary>
    Public Sub add_new_item()

        Try
            ' n stays 0 for a code found directly and becomes 1 when the code came from a split
            ' 13-character barcode. It later decides the quantity, where the price comes from, and
            ' whether an existing row can be merged.
            Dim n As Integer = 0

            Dim barc As String
            ' Holds the number cut out of a split barcode: a quantity when bas574 is 1, a price
            ' when bas574 is 2.
            Dim size222 As Decimal

            barc = TextBox1.Text.Trim

            ' One parameter is matched against all three code columns. kk3 is the row count minus
            ' one, so -1 means no match and 0 means exactly one.
            strSQL3 = "select * from treetable1 where mnumber = @barc or trem10 = @barc or trem11 = @barc order by mfraction asc"
            data_adapter3 = New SqlDataAdapter(strSQL3, CSUD)
            data_adapter3.SelectCommand.Parameters.AddWithValue("@barc", barc)
            data_set3 = New DataSet()
            data_adapter3.Fill(data_set3)
            kk3 = data_set3.Tables(0).Rows.Count - 1


            ' Only a 13-character code gets a second lookup as a split barcode. A code of any
            ' other length is rejected with the buzz sound and message box, and TextBox1 is
            ' cleared.
            If kk3 < 0 Then

                If barc.Length = 13 Then
                    If Val(bas574) = 1 Then
                        ' Mode 1 splits the code 7 + 2 + 3, and the thirteenth character is not
                        ' used. For example, "2000123012504" gives item "2000123", Val("01") = 1
                        ' and "250", so size222 is built from "1.250".
                        Dim barcode As String = barc.Substring(0, 7)
                        Dim barcode2 As String = barc.Substring(7, 2)
                        Dim barcode3 As String = barc.Substring(9, 3)
                        size222 = Val(barcode2) & "." & barcode3
                        barc = barcode
                        n = 1
                        strSQL3 = "select * from treetable1 where mnumber = @barc or trem10 = @barc or trem11 = @barc order by mfraction asc"
                        data_adapter3 = New SqlDataAdapter(strSQL3, CSUD)
                        data_adapter3.SelectCommand.Parameters.AddWithValue("@barc", barc)
                        data_set3 = New DataSet()
                        data_adapter3.Fill(data_set3)
                        kk3 = data_set3.Tables(0).Rows.Count - 1
                        ' If the 7-character prefix is also unknown, it is rejected the same way
                        ' as an unknown full code.
                        If kk3 < 0 Then
                            My.Computer.Audio.Play(pp1 & "Buzz.wav", AudioPlayMode.Background)
                            MsgBox("هذه المادة غير معرفة الرجاء اضافة المادة او التحقق من الرمز", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
                            TextBox1.Text = ""
                            Exit Sub
                        End If
                    ElseIf Val(bas574) = 2 Then
                        ' Mode 2 splits the code 7 + 3 + 2 instead. For example, "2000123012504"
                        ' gives item "2000123", Val("012") = 12 and "50", so size222 is built from
                        ' "12.50" and later becomes the price.
                        Dim barcode As String = barc.Substring(0, 7)
                        Dim barcode2 As String = barc.Substring(7, 3)
                        Dim barcode3 As String = barc.Substring(10, 2)
                        size222 = Val(barcode2) & "." & barcode3
                        barc = barcode
                        n = 1
                        strSQL3 = "select * from treetable1 where mnumber = @barc or trem10 = @barc or trem11 = @barc order by mfraction asc"
                        data_adapter3 = New SqlDataAdapter(strSQL3, CSUD)
                        data_adapter3.SelectCommand.Parameters.AddWithValue("@barc", barc)
                        data_set3 = New DataSet()
                        data_adapter3.Fill(data_set3)
                        kk3 = data_set3.Tables(0).Rows.Count - 1
                        If kk3 < 0 Then
                            My.Computer.Audio.Play(pp1 & "Buzz.wav", AudioPlayMode.Background)
                            MsgBox("هذه المادة غير معرفة الرجاء اضافة المادة او التحقق من الرمز", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
                            TextBox1.Text = ""
                            Exit Sub
                        End If
                    Else
                        ' A bas574 value other than 1 or 2 means a 13-character code is never
                        ' split and is simply rejected.
                        My.Computer.Audio.Play(pp1 & "Buzz.wav", AudioPlayMode.Background)
                        MsgBox("هذه المادة غير معرفة الرجاء اضافة المادة او التحقق من الرمز", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
                        TextBox1.Text = ""
                        Exit Sub
                    End If
                Else
                    My.Computer.Audio.Play(pp1 & "Buzz.wav", AudioPlayMode.Background)
                    MsgBox("هذه المادة غير معرفة الرجاء اضافة المادة او التحقق من الرمز", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
                    TextBox1.Text = ""
                    Exit Sub
                End If
            End If

            ' Only exactly one match is written to the grid. With two or more rows nothing is
            ' added, but the closing steps still clear TextBox1 and call tut, the row colouring
            ' and the row numbering.
            If kk3 = 0 Then
                data_row3 = data_set3.Tables(0).Rows(kk3)
                ' The column that equals barc decides the starting unit pair: mnumber gives
                ' unite1/trem25, trem10 gives unite2/trem28, and trem11 gives unite3/trem29. If
                ' none equals barc exactly, the m_ fields keep the values they held before.
                If barc = data_row3("mnumber") Then
                    m_cr = data_row3("mnumber")
                    m_caa = data_row3("mname")
                    m_cae = data_row3("trem1")
                    m_cuna = data_row3("unite1")
                    m_cune = data_row3("trem25")
                ElseIf barc = data_row3("trem10") Then
                    m_cr = data_row3("trem10")
                    m_caa = data_row3("mname")
                    m_cae = data_row3("trem1")
                    m_cuna = data_row3("unite2")
                    m_cune = data_row3("trem28")
                ElseIf barc = data_row3("trem11") Then
                    m_cr = data_row3("trem11")
                    m_caa = data_row3("mname")
                    m_cae = data_row3("trem1")
                    m_cuna = data_row3("unite3")
                    m_cune = data_row3("trem29")

                End If
                ' lap_datagridveiw1 runs before cr11 is tested. A cr11 below zero selects the
                ' branch that writes row 0; any other value selects the merge-or-append branch at
                ' cr11 + 1.
                lap_datagridveiw1()
                If cr11 < 0 Then
                    DataGridView1.Rows(0).Cells("Column1").Value = m_cr
                    DataGridView1.Rows(0).Cells("Column2").Value = m_caa
                    DataGridView1.Rows(0).Cells("Column15").Value = m_cae
                    DataGridView1.Rows(0).Cells("Column12").Value = ""
                    DataGridView1.Rows(0).Cells("Column13").Value = ""
                    DataGridView1.Rows(0).Cells("Column21").Value = ""
                    ' The quantity is 1 for a direct code. For a split code it is size222 only in
                    ' mode 1, because in mode 2 the extracted number is used as the price instead.
                    If n = 0 Then
                        DataGridView1.Rows(0).Cells("Column3").Value = 1
                    ElseIf n = 1 Then
                        If Val(bas574) = 0 Then
                            DataGridView1.Rows(0).Cells("Column3").Value = 1
                        ElseIf Val(bas574) = 1 Then
                            DataGridView1.Rows(0).Cells("Column3").Value = size222
                        ElseIf Val(bas574) = 2 Then
                            DataGridView1.Rows(0).Cells("Column3").Value = 1
                        End If
                    End If


                    Dim mycbox111 As DataGridViewComboBoxCell = DataGridView1.Rows(0).Cells("Column4"),
                        mycbox112 As DataGridViewComboBoxCell = DataGridView1.Rows(0).Cells("Column19")

                    ' Because AND binds tighter than OR, each "mchek = x and column = @mcr" pair
                    ' is one alternative, so only items with mchek 1, 4 or 5 match. The unit
                    ' combos are refilled only when exactly one row comes back; otherwise they
                    ' stay empty after the Clear calls.
                    strSQL1 = "select * from treetable1 where mchek = 1 and mnumber = @mcr or mchek = 4 and mnumber = @mcr or mchek = 5 and mnumber = @mcr or mchek = 1 and trem10 = @mcr or mchek = 4 and trem10 = @mcr or mchek = 5 and trem10 = @mcr or mchek = 1 and trem11 = @mcr or mchek = 4 and trem11 = @mcr or mchek = 5 and trem11 = @mcr"
                    data_adapter1 = New SqlDataAdapter(strSQL1, CSUD)
                    data_adapter1.SelectCommand.Parameters.AddWithValue("@mcr", m_cr)
                    data_set1 = New DataSet()
                    data_adapter1.Fill(data_set1)
                    kk1 = data_set1.Tables(0).Rows.Count - 1
                    mycbox111.Items.Clear()
                    mycbox112.Items.Clear()
                    If kk1 = 0 Then

                        data_row1 = data_set1.Tables(0).Rows(kk1)
                        ' The first unit and trem25 entries are always added, while the second and
                        ' third are added only when non-empty. Each combo therefore lists one to
                        ' three entries in the same order as the other.
                        mycbox111.Items.Add(data_row1("unite1"))
                        If data_row1("unite2") <> "" Then
                            mycbox111.Items.Add(data_row1("unite2"))
                        End If
                        If data_row1("unite3") <> "" Then
                            mycbox111.Items.Add(data_row1("unite3"))
                        End If

                        mycbox112.Items.Add(data_row1("trem25"))
                        If data_row1("trem28") <> "" Then
                            mycbox112.Items.Add(data_row1("trem28"))
                        End If
                        If data_row1("trem29") <> "" Then
                            mycbox112.Items.Add(data_row1("trem29"))
                        End If


                        mycbox111.Dispose()
                        mycbox112.Dispose()
                        mycbox111.Value = m_cuna
                        mycbox112.Value = m_cune
                    End If
                    ' A mode 2 split barcode takes its price directly from size222. Every other
                    ' case calls get_price_un with the row's name, bas160, the unit in Column4 and
                    ' the code in Column1, and then reads d_price.
                    If n = 1 Then
                        If Val(bas574) = 1 Then
                            Call get_price_un(DataGridView1.Rows(0).Cells("Column2").Value, "", bas160, DataGridView1.Rows(0).Cells("Column4").Value, DataGridView1.Rows(0).Cells("Column1").Value)
                        ElseIf Val(bas574) = 2 Then
                            d_price = size222
                        End If
                    Else
                        Call get_price_un(DataGridView1.Rows(0).Cells("Column2").Value, "", bas160, DataGridView1.Rows(0).Cells("Column4").Value, DataGridView1.Rows(0).Cells("Column1").Value)
                    End If
                    DataGridView1.Rows(0).Cells("Column25").Value = data_row3("pro6")
                    ' The date is formatted as yyyy/MM/dd and compared with bas719, bas722 and
                    ' bas725 in that order. The first bound it does not exceed picks trem61,
                    ' trem68 or trem69 as the VAT rate; any later date falls to trem70, since the
                    ' last condition holds whenever it is reached.
                    datese_vat = Format(DateTimePicker1.Value, "yyyy/MM/dd")
                    If datese_vat <= bas719 Then
                        Pvat = Val(data_row3("trem61"))
                    ElseIf datese_vat <= bas722 Then
                        Pvat = Val(data_row3("trem68"))
                    ElseIf datese_vat <= bas725 Then
                        Pvat = Val(data_row3("trem69"))
                    ElseIf datese_vat <> bas728 Or datese_vat = bas728 Then
                        Pvat = Val(data_row3("trem70"))
                    End If

                    ' This branch treats d_price as the price before tax. For example, with price
                    ' 20, discount 10 and bas161 = 1, Column8 becomes 2 and Column9 becomes 18;
                    ' with a quantity of 3, Column10 becomes 54.
                    If bas191 = "2" Or bas653 = "" Or bas653 = "0" Then
                        DataGridView1.Rows(0).Cells("Column7").Value = d_price
                        DataGridView1.Rows(0).Cells("Column16").Value = Pvat

                        ' bas161 selects the discount rule: 1 applies discount as a percentage of
                        ' d_price, 0 applies it as a fixed amount, and 2 adds none. In each case
                        ' an existing non-zero Column8 is kept.
                        If bas161 = 1 Then
                            If DataGridView1.Rows(0).Cells("Column8").Value = 0 Then DataGridView1.Rows(0).Cells("Column8").Value = d_price * data_row3("discount") / 100
                        ElseIf bas161 = 2 Then
                        ElseIf bas161 = 0 Then
                            If DataGridView1.Rows(0).Cells("Column8").Value = 0 Then DataGridView1.Rows(0).Cells("Column8").Value = data_row3("discount")
                        End If

                        DataGridView1.Rows(0).Cells("Column9").Value = Val(DataGridView1.Rows(0).Cells("Column7").Value) - Val(DataGridView1.Rows(0).Cells("Column8").Value)
                        DataGridView1.Rows(0).Cells("Column10").Value = Val(DataGridView1.Rows(0).Cells("Column9").Value) * Val(DataGridView1.Rows(0).Cells("Column3").Value)

                    ElseIf bas191 = "1" Then
                        ' In this branch d_price includes tax. Column23 takes trem62 from
                        ' data_row12, which this method reads but does not load. Column22 holds
                        ' the gross total, which is d_price times the quantity.
                        DataGridView1.Rows(0).Cells("Column23").Value = Val(data_row12("trem62"))
                        DataGridView1.Rows(0).Cells("Column22").Value = Convert.ToDouble(d_price) * Val(DataGridView1.Rows(0).Cells("Column3").Value)

                        DataGridView1.Rows(0).Cells("Column20").Value = d_price
                        ' The net price in Column9 is d_price divided by ret_per of the VAT rate,
                        ' rounded by passing it through the countn format string. Column18 is the
                        ' part of d_price left above that net price, and Column10 is net price
                        ' times quantity.
                        Dim resalt2 As Decimal = ret_per(Convert.ToInt32(Pvat), 1)
                        Dim kk As Decimal = d_price / resalt2
                        kk = CDbl(kk.ToString(countn))
                        DataGridView1.Rows(0).Cells("Column9").Value = kk
                        DataGridView1.Rows(0).Cells("Column16").Value = Pvat
                        DataGridView1.Rows(0).Cells("Column18").Value = d_price - DataGridView1.Rows(0).Cells("Column9").Value
                        DataGridView1.Rows(0).Cells("Column10").Value = CDbl(DataGridView1.Rows(0).Cells("Column9").Value * Val(DataGridView1.Rows(0).Cells("Column3").Value))

                        ' Here the list price in Column7 is rebuilt from the net price. It equals
                        ' the net price when discount is "0"; otherwise the net price is divided
                        ' by ret_per(discount, 2) and rounded to two decimals by the "N2" format.
                        If bas161 = 1 Then
                            If data_row3("discount") = "0" Then
                                DataGridView1.Rows(0).Cells("Column7").Value = DataGridView1.Rows(0).Cells("Column9").Value
                            Else
                                Dim resalt89_ As Decimal = ret_per(data_row3("discount"), 2)
                                Dim kk89_ As Decimal = DataGridView1.Rows(0).Cells("Column9").Value / resalt89_
                                kk89_ = CDbl(kk89_.ToString("N2"))
                                DataGridView1.Rows(0).Cells("Column7").Value = kk89_
                            End If

                        ElseIf bas161 = 2 Then

                        ElseIf bas161 = 0 Then
                            ' With a fixed discount, the list price is the net price plus the
                            ' discount. For example, a net price of 100 and a discount of 5 give a
                            ' Column7 of 105.
                            If DataGridView1.Rows(0).Cells("Column8").Value = 0 Then DataGridView1.Rows(0).Cells("Column8").Value = data_row3("discount")
                            DataGridView1.Rows(0).Cells("Column7").Value = DataGridView1.Rows(0).Cells("Column9").Value + DataGridView1.Rows(0).Cells("Column8").Value

                        End If

                        ' Whatever rule ran above, Column8 is reset to list price minus net price,
                        ' so the discount shown always matches the two prices.
                        DataGridView1.Rows(0).Cells("Column8").Value = CDbl(DataGridView1.Rows(0).Cells("Column7").Value - DataGridView1.Rows(0).Cells("Column9").Value)


                    End If

                    DataGridView1.Rows(0).Cells("Column17").Value = ""
                    ' Column14 depends on mchek: 4 takes the value from chk_tajmeee for the item
                    ' code, 5 takes the fixed 100000, and anything else takes trem34.
                    If data_row3("mchek") = "4" Then
                        DataGridView1.Rows(0).Cells("Column14").Value = chk_tajmeee(data_row3("mnumber"))
                    ElseIf data_row3("mchek") = "5" Then
                        DataGridView1.Rows(0).Cells("Column14").Value = 100000
                    Else
                        DataGridView1.Rows(0).Cells("Column14").Value = data_row3("trem34")
                    End If

                    ' close_lan chooses which name appears in Label23: Column2 for "1" or "3",
                    ' Column15 for "2". Any other value leaves the label unchanged.
                    If close_lan = "1" Then
                        Me.Label23.Text = DataGridView1.Rows(0).Cells("Column2").Value
                    ElseIf close_lan = "2" Then
                        Me.Label23.Text = DataGridView1.Rows(0).Cells("Column15").Value
                    ElseIf close_lan = "3" Then
                        Me.Label23.Text = DataGridView1.Rows(0).Cells("Column2").Value

                    End If
                    ' Label24 shows the tax-inclusive price from Column20 in the bas191 = "1" mode
                    ' and the net price from Column9 otherwise.
                    If bas191 = "1" Then
                        Me.Label24.Text = DataGridView1.Rows(0).Cells("Column20").Value
                    Else
                        Me.Label24.Text = DataGridView1.Rows(0).Cells("Column9").Value
                    End If

                    ' Puts the current cell on the new row's quantity cell and selects that row.
                    DataGridView1.CurrentCell = DataGridView1.Rows(0).Cells("Column3")
                    DataGridView1.Rows(0).Selected = True


                Else

                    Dim fg As String
                    Dim fg22 As String
                    ' Only direct codes (n = 0) are merged into an existing row. Split barcodes
                    ' always get a new row, because each one carries its own quantity or price.
                    If n = 0 Then
                        For i = 0 To cr11


                            ' Reading Column1 can throw, for example on a DBNull value, and that
                            ' ends the method without the closing steps.
                            Try
                                fg = DataGridView1.Rows(i).Cells("Column1").Value

                            Catch ex As Exception

                                Exit Sub
                            Finally
                                ' The Finally block runs on every pass, so the current cell moves
                                ' down each row scanned, even when the loop exits.
                                DataGridView1.CurrentCell = DataGridView1.Rows(i).Cells("Column3")
                                DataGridView1.Rows(i).Selected = True
                            End Try

                            If m_cr = fg Then


                                ' A repeated scan of the same code adds 1 to that row's quantity
                                ' instead of creating a new line.
                                DataGridView1.Rows(i).Cells("Column3").Value = DataGridView1.Rows(i).Cells("Column3").Value + 1

                                ' Returning here skips the colouring and renumbering calls at the
                                ' end of the method; only tut runs, and TextBox1 is cleared and
                                ' focused.
                                Call tut()
                                TextBox1.Text = ""
                                TextBox1.Select()
                                TextBox1.Focus()
                                Exit Sub
                            End If
                        Next
                    Else

                    End If


                    ' With no matching row, the item is written into row cr11 + 1, using the same
                    ' cells and quantity rules as for row 0.
                    DataGridView1.Rows(cr11 + 1).Cells("Column1").Value = m_cr
                    DataGridView1.Rows(cr11 + 1).Cells("Column2").Value = m_caa
                    DataGridView1.Rows(cr11 + 1).Cells("Column15").Value = m_cae
                    DataGridView1.Rows(cr11 + 1).Cells("Column12").Value = ""
                    DataGridView1.Rows(cr11 + 1).Cells("Column13").Value = ""
                    DataGridView1.Rows(cr11 + 1).Cells("Column21").Value = ""
                    If n = 0 Then
                        DataGridView1.Rows(cr11 + 1).Cells("Column3").Value = 1
                    ElseIf n = 1 Then
                        If Val(bas574) = 0 Then
                            DataGridView1.Rows(cr11 + 1).Cells("Column3").Value = 1
                        ElseIf Val(bas574) = 1 Then
                            DataGridView1.Rows(cr11 + 1).Cells("Column3").Value = size222
                        ElseIf Val(bas574) = 2 Then
                            DataGridView1.Rows(cr11 + 1).Cells("Column3").Value = 1
                        End If

                    End If


                    Dim mycbox111 As DataGridViewComboBoxCell = DataGridView1.Rows(cr11 + 1).Cells("Column4"),
                        mycbox112 As DataGridViewComboBoxCell = DataGridView1.Rows(cr11 + 1).Cells("Column19")

                    strSQL1 = "select * from treetable1 where mchek = 1 and mnumber = @mcr or mchek = 4 and mnumber = @mcr or mchek = 5 and mnumber = @mcr or mchek = 1 and trem10 = @mcr or mchek = 4 and trem10 = @mcr or mchek = 5 and trem10 = @mcr or mchek = 1 and trem11 = @mcr or mchek = 4 and trem11 = @mcr or mchek = 5 and trem11 = @mcr"
                    data_adapter1 = New SqlDataAdapter(strSQL1, CSUD)
                    data_adapter1.SelectCommand.Parameters.AddWithValue("@mcr", m_cr)
                    data_set1 = New DataSet()
                    data_adapter1.Fill(data_set1)
                    kk1 = data_set1.Tables(0).Rows.Count - 1

                    ' fg22 takes any unit already in the new row's Column4, falling back to m_cuna
                    ' when that is empty, or to "" if reading it throws. It then chooses which
                    ' unit pair the combos show.
                    Try
                        fg22 = DataGridView1.Rows(cr11 + 1).Cells("Column4").Value
                        If fg22 = "" Then
                            fg22 = m_cuna
                        End If
                    Catch ex As Exception

                        fg22 = ""
                    End Try
                    mycbox111.Items.Clear()
                    mycbox112.Items.Clear()
                    If kk1 = 0 Then

                        data_row1 = data_set1.Tables(0).Rows(kk1)
                        mycbox111.Items.Add(data_row1("unite1"))
                        If data_row1("unite2") <> "" Then
                            mycbox111.Items.Add(data_row1("unite2"))
                        End If
                        If data_row1("unite3") <> "" Then
                            mycbox111.Items.Add(data_row1("unite3"))
                        End If

                        mycbox112.Items.Add(data_row1("trem25"))
                        If data_row1("trem28") <> "" Then
                            mycbox112.Items.Add(data_row1("trem28"))
                        End If
                        If data_row1("trem29") <> "" Then
                            mycbox112.Items.Add(data_row1("trem29"))
                        End If


                        mycbox111.Dispose()
                        mycbox112.Dispose()
                        ' If fg22 matches the first pair, that pair is used. The second or third
                        ' pair is used only when it is non-empty and its alternate code (trem10 or
                        ' trem11) is non-empty too; every other case falls back to the first pair.
                        If fg22 = data_row1("unite1") Or fg22 = data_row1("trem25") Then
                            mycbox111.Value = data_row1("unite1")
                            mycbox112.Value = data_row1("trem25")
                        ElseIf (fg22 = data_row1("unite2") And data_row1("unite2") <> "") Or (fg22 = data_row1("trem28") And data_row1("trem28") <> "") Then
                            If data_row1("trem10") <> "" Then
                                mycbox111.Value = data_row1("unite2")
                                mycbox112.Value = data_row1("trem28")
                            Else
                                mycbox111.Value = data_row1("unite1")
                                mycbox112.Value = data_row1("trem25")
                            End If
                        ElseIf (fg22 = data_row1("unite3") And data_row1("unite3") <> "") Or fg22 = data_row1("trem29") And data_row1("trem29") <> "" Then
                            If data_row1("trem11") <> "" Then
                                mycbox111.Value = data_row1("unite3")
                                mycbox112.Value = data_row1("trem29")
                            Else
                                mycbox111.Value = data_row1("unite1")
                                mycbox112.Value = data_row1("trem25")

                            End If
                        Else
                            mycbox111.Value = data_row1("unite1")
                            mycbox112.Value = data_row1("trem25")
                        End If
                    End If
                    ' The price source follows the same rule as for row 0: size222 in mode 2,
                    ' otherwise get_price_un for this row.
                    If n = 1 Then
                        If Val(bas574) = 1 Then
                            Call get_price_un(DataGridView1.Rows(cr11 + 1).Cells("Column2").Value, "", bas160, DataGridView1.Rows(cr11 + 1).Cells("Column4").Value, DataGridView1.Rows(cr11 + 1).Cells("Column1").Value)
                        ElseIf Val(bas574) = 2 Then
                            d_price = size222
                        End If
                    Else
                        Call get_price_un(DataGridView1.Rows(cr11 + 1).Cells("Column2").Value, "", bas160, DataGridView1.Rows(cr11 + 1).Cells("Column4").Value, DataGridView1.Rows(cr11 + 1).Cells("Column1").Value)
                    End If

                    ' The VAT rate is chosen by the same date bounds as for row 0.
                    datese_vat = Format(DateTimePicker1.Value, "yyyy/MM/dd")
                    If datese_vat <= bas719 Then
                        Pvat = Val(data_row3("trem61"))
                    ElseIf datese_vat <= bas722 Then
                        Pvat = Val(data_row3("trem68"))
                    ElseIf datese_vat <= bas725 Then
                        Pvat = Val(data_row3("trem69"))
                    ElseIf datese_vat <> bas728 Or datese_vat = bas728 Then
                        Pvat = Val(data_row3("trem70"))
                    End If

                    ' Tax-exclusive pricing works as for row 0: list price, discount by bas161,
                    ' net price, then line total.
                    If bas191 = "2" Or bas653 = "" Or bas653 = "0" Then
                        DataGridView1.Rows(cr11 + 1).Cells("Column7").Value = d_price
                        DataGridView1.Rows(cr11 + 1).Cells("Column16").Value = Pvat

                        If bas161 = 1 Then
                            If DataGridView1.Rows(cr11 + 1).Cells("Column8").Value = 0 Then DataGridView1.Rows(cr11 + 1).Cells("Column8").Value = d_price * data_row3("discount") / 100
                        ElseIf bas161 = 2 Then
                        ElseIf bas161 = 0 Then
                            If DataGridView1.Rows(cr11 + 1).Cells("Column8").Value = 0 Then DataGridView1.Rows(cr11 + 1).Cells("Column8").Value = data_row3("discount")
                        End If
                        DataGridView1.Rows(cr11 + 1).Cells("Column9").Value = Val(DataGridView1.Rows(cr11 + 1).Cells("Column7").Value) - Val(DataGridView1.Rows(cr11 + 1).Cells("Column8").Value)
                        DataGridView1.Rows(cr11 + 1).Cells("Column10").Value = Val(DataGridView1.Rows(cr11 + 1).Cells("Column9").Value) * Val(DataGridView1.Rows(cr11 + 1).Cells("Column3").Value)
                    ElseIf bas191 = "1" Then
                        ' Tax-inclusive pricing works as for row 0, with net, tax and list prices
                        ' all derived from d_price.
                        DataGridView1.Rows(cr11 + 1).Cells("Column23").Value = Val(data_row12("trem62"))
                        DataGridView1.Rows(cr11 + 1).Cells("Column22").Value = Convert.ToDouble(d_price) * Val(DataGridView1.Rows(cr11 + 1).Cells("Column3").Value)
                        DataGridView1.Rows(cr11 + 1).Cells("Column20").Value = d_price
                        Dim resalt2 As Decimal = ret_per(Convert.ToInt32(Pvat), 1)
                        Dim kk As Decimal = d_price / resalt2
                        kk = CDbl(kk.ToString(countn))
                        DataGridView1.Rows(cr11 + 1).Cells("Column9").Value = kk
                        DataGridView1.Rows(cr11 + 1).Cells("Column16").Value = Pvat
                        DataGridView1.Rows(cr11 + 1).Cells("Column18").Value = d_price - DataGridView1.Rows(cr11 + 1).Cells("Column9").Value
                        DataGridView1.Rows(cr11 + 1).Cells("Column10").Value = CDbl(DataGridView1.Rows(cr11 + 1).Cells("Column9").Value * Val(DataGridView1.Rows(cr11 + 1).Cells("Column3").Value))
                        If bas161 = 1 Then
                            If data_row3("discount") = "0" Then
                                DataGridView1.Rows(cr11 + 1).Cells("Column7").Value = DataGridView1.Rows(cr11 + 1).Cells("Column9").Value


                            Else
                                Dim resalt89_ As Decimal = ret_per(data_row3("discount"), 2)
                                Dim kk89_ As Decimal = DataGridView1.Rows(cr11 + 1).Cells("Column9").Value / resalt89_
                                kk89_ = CDbl(kk89_.ToString("N2"))
                                DataGridView1.Rows(cr11 + 1).Cells("Column7").Value = kk89_
                            End If

                        ElseIf bas161 = 2 Then

                        ElseIf bas161 = 0 Then
                            If DataGridView1.Rows(cr11 + 1).Cells("Column8").Value = 0 Then DataGridView1.Rows(cr11 + 1).Cells("Column8").Value = data_row3("discount")
                            DataGridView1.Rows(cr11 + 1).Cells("Column7").Value = DataGridView1.Rows(cr11 + 1).Cells("Column9").Value + DataGridView1.Rows(cr11 + 1).Cells("Column8").Value

                        End If
                        ' Column8 is again made equal to list price minus net price.
                        DataGridView1.Rows(cr11 + 1).Cells("Column8").Value = CDbl(DataGridView1.Rows(cr11 + 1).Cells("Column7").Value - DataGridView1.Rows(cr11 + 1).Cells("Column9").Value)

                    End If
                    ' Column25 takes pro6 and Column17 is cleared, as in the row 0 branch.
                    DataGridView1.Rows(cr11 + 1).Cells("Column25").Value = data_row3("pro6")
                    DataGridView1.Rows(cr11 + 1).Cells("Column17").Value = ""
                    ' The stock cell follows the same mchek rule as for row 0.
                    If data_row3("mchek") = "4" Then
                        DataGridView1.Rows(cr11 + 1).Cells("Column14").Value = chk_tajmeee(data_row3("mnumber"))
                    ElseIf data_row3("mchek") = "5" Then
                        DataGridView1.Rows(cr11 + 1).Cells("Column14").Value = 100000
                    Else
                        DataGridView1.Rows(cr11 + 1).Cells("Column14").Value = data_row3("trem34")
                    End If
                    If close_lan = "1" Then
                        Me.Label23.Text = DataGridView1.Rows(cr11 + 1).Cells("Column2").Value
                    ElseIf close_lan = "2" Then
                        Me.Label23.Text = DataGridView1.Rows(cr11 + 1).Cells("Column15").Value
                    ElseIf close_lan = "3" Then
                        Me.Label23.Text = DataGridView1.Rows(cr11 + 1).Cells("Column2").Value

                    End If


                    ' Label24 again shows the gross price in bas191 = "1" mode and the net price
                    ' otherwise.
                    If bas191 = "1" Then
                        Me.Label24.Text = DataGridView1.Rows(cr11 + 1).Cells("Column20").Value
                    Else
                        Me.Label24.Text = DataGridView1.Rows(cr11 + 1).Cells("Column9").Value
                    End If
                    DataGridView1.CurrentCell = DataGridView1.Rows(cr11 + 1).Cells("Column3")
                    DataGridView1.Rows(cr11 + 1).Selected = True
                End If
            End If
            ' These closing steps run after a row is written and after a lookup that returned more
            ' than one row; they clear and refocus TextBox1 before tut, the colouring and the
            ' numbering.
            TextBox1.Text = ""
            TextBox1.Select()
            TextBox1.Focus()

            Call tut()
            coloring_rows_DataGridView(DataGridView1)
            Call AutoNumberDataGridRows(DataGridView1)
        Catch ex As Exception
            ' Any exception in the lookup or the grid writes is shown in a message box with its
            ' text. TextBox1 is then left as it was.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4584")
        End Try

    End Sub

End Class
