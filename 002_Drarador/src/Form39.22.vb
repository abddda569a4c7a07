' Builds an inventory report when Label3 is clicked. The price kind, quantity flag, date range and
' the material, group, warehouse and supplier filters decide which gp routine is called. The rows
' of inven for the current place24 value are then counted, and their amo column is summed. The row
' count of stores1 minus one (llv) and the chosen display mode (RadioButton1, RadioButton2 or
' RadioButton12) select one DisplayResults routine; for RadioButton2 the price kind also counts.
' The steps share state through form fields such as msto1 and shared values such as price1, llv,
' tot, tot_d and tot_c.
Imports System.Data.SqlClient
Partial Public Class Form39
    Inherits System.Windows.Forms.Form

    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    ''' <summary>
    ''' RadioButton3 through RadioButton9 map to price1 values 1 to 7 in Label3_Click. RadioButton10
    ''' and RadioButton11 set the ss flag passed to every gp routine.
    ''' </summary>
    Friend WithEvents RadioButton3 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton4 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton5 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton6 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton7 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton8 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton9 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton10 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton11 As System.Windows.Forms.RadioButton
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents TextBox4 As System.Windows.Forms.TextBox
    Friend WithEvents Label24 As System.Windows.Forms.Label
    ''' <summary>
    ''' With RadioButton14 checked, neither ra13 nor ra15 runs. Otherwise RadioButton15 or
    ''' RadioButton13 picks one of them.
    ''' </summary>
    Friend WithEvents RadioButton13 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton14 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton15 As System.Windows.Forms.RadioButton
    ''' <summary>
    ''' If either CheckBox1 or CheckBox2 is checked, the amo total is not computed and Label25 shows
    ''' 0.
    ''' </summary>
    Friend WithEvents CheckBox2 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents Label31 As System.Windows.Forms.Label

    ''' <summary>
    ''' Material of the inven row most recently read in the total loop. The error message box
    ''' appends it.
    ''' </summary>
    Dim itemErorrName As String
    ''' <summary>
    ''' Number of inven rows matched for place24. It is shown in Label24.
    ''' </summary>
    Dim cam As Integer
    ''' <summary>
    ''' Reset to 0 on every click. It is set to 1 for the warehouse-only and material-plus-warehouse
    ''' filters, which routes RadioButton1 to DisplayResults18 and RadioButton2 to
    ''' DisplayResults19701, whatever the store count.
    ''' </summary>
    Dim msto1 As Integer
    ''' <summary>
    ''' Picker values as yyyy/MM/dd text. They are copied into Label13 and Label14 for the report
    ''' heading.
    ''' </summary>
    Dim strtdate, enddate As String
    ''' <summary>
    ''' Reset to 0 on every click and set to 1 only by the warehouse-only filter branch.
    ''' </summary>
    Dim rsh As Integer
    Private Sub Label3_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Label3.Click
        Try
            ' Clearing both flags first stops a previous warehouse report from forcing the
            ' single-warehouse layout on this one.
            rsh = 0
            msto1 = 0
            Label3.Select()
            Label3.Focus()
            ' The wait cursor stays until the Finally block restores it. Label5_MouseMove is then
            ' called with j never assigned, so it receives Nothing as its event args. After that
            ' the delet_record calls run for inven and tbalance, before any filter is read.
            Me.Cursor = Cursors.WaitCursor
            ''''''''''''''''''''''''''''
            Dim j As System.Windows.Forms.MouseEventArgs
            ''''''''''''''''''''''''''''
            Call Label5_MouseMove(sender, j)
            ''''''''''''''''''''''''''''
            delet_record2("inven")
            ''''''''''''''''''''''''''''
            delet_record1("inven")
            ''''''''''''''''''''''''''''
            delet_record2("tbalance")
            ' Each price radio sets a numeric code and a fixed Arabic label. If none of them is
            ' checked, price1 and price_kind keep whatever values they held before.
            If RadioButton3.Checked = True Then
                price1 = 1
                price_kind = "التكلفة"

            ElseIf RadioButton4.Checked = True Then
                price1 = 2
                price_kind = "الجملة"
            ElseIf RadioButton5.Checked = True Then
                price1 = 3
                price_kind = " 1/2جملة"
            ElseIf RadioButton6.Checked = True Then
                price1 = 4
                price_kind = "الموزع"
            ElseIf RadioButton7.Checked = True Then
                price1 = 5
                price_kind = "التصدير"
            ElseIf RadioButton8.Checked = True Then
                price1 = 6
                price_kind = "المفرق"
            ElseIf RadioButton9.Checked = True Then
                price1 = 7
                price_kind = "المستهلك"
            End If
            ' A zero uminvp disables Label19 for this report.
            If uminvp = 0 Then
                Label19.Enabled = False
            End If
            ' ss starts at 0, so with neither RadioButton10 nor RadioButton11 checked it behaves
            ' like RadioButton10.
            Dim ss As Integer
            If RadioButton11.Checked = True Then
                ss = 1
            ElseIf RadioButton10.Checked = True Then
                ss = 0
            End If
            ' The same text feeds both the heading labels and the strtdate and enddate fields.
            strtdate = Format(DateTimePicker1.Value, "yyyy/MM/dd")
            enddate = Format(DateTimePicker2.Value, "yyyy/MM/dd")
            Label13.Text = strtdate
            Label14.Text = enddate
            Dim mat, seg, msto, m_acc As String
            mat = TextBox1.Text.Trim
            seg = TextBox3.Text.Trim
            ' The warehouse text is not trimmed, so the comparison with the fixed show-all text
            ' must match exactly.
            msto = ComboBoxEx1.Text
            m_acc = TextBox4.Text.Trim
            ' Branch order matters. For example, the warehouse-only test below only checks msto <>
            ' "", so with empty material, group and supplier the show-all text would also satisfy
            ' it; this first branch catches that case before it gets there. Combinations with both
            ' mat and seg filled match no branch, so the labels keep their earlier text and no gp
            ' routine runs.
            If (mat = "" And seg = "" And msto = "عرض الكل" And m_acc = "") Then
                Label9.Text = "عام"
                Label12.Text = "لجميع المواد وجميع المستودعات"
                gp1(ss, price1)
            ElseIf (mat <> "" And seg = "" And msto = "عرض الكل" And m_acc = "") Then
                Label9.Text = "مادة"
                Label12.Text = mat
                gp2(ss, price1, mat)
            ElseIf (mat = "" And seg <> "" And msto = "عرض الكل" And m_acc = "") Then
                Label9.Text = "مجموعة"
                Label12.Text = seg
                gp3(ss, price1, seg)
            ElseIf (mat = "" And seg = "" And msto <> "" And m_acc = "") Then
                rsh = 1
                msto1 = 1
                Label9.Text = "مستودع"
                Label12.Text = msto
                gp4(ss, price1, msto, mat, seg, m_acc)
            ElseIf (mat = "" And seg = "" And msto = "عرض الكل" And m_acc <> "") Then
                Label9.Text = "بضاعة مورد"
                Label12.Text = m_acc
                gp5(ss, price1, m_acc)
            ElseIf (mat <> "" And seg = "" And msto <> "" And m_acc = "") Then
                msto1 = 1
                Label9.Text = mat
                Label12.Text = msto
                gp6(ss, price1, msto, mat, seg, m_acc)
            ElseIf (mat <> "" And seg = "" And msto = "عرض الكل" And m_acc <> "") Then
                ' This branch and the four after it only compose heading text by concatenating the
                ' filter values with Arabic connecting words.
                Label9.Text = "مادة"
                Label12.Text = mat & "من حساب" & m_acc

            ElseIf (mat <> "" And seg = "" And msto <> "" And m_acc <> "") Then
                Label9.Text = "مادة"
                Label12.Text = mat & "في مستودع" & msto & "من حساب" & m_acc
            ElseIf (mat = "" And seg <> "" And msto <> "" And m_acc = "") Then
                Label9.Text = "مجموعة"
                Label12.Text = seg & "في مستودع" & msto
            ElseIf (mat = "" And seg <> "" And msto = "عرض الكل" And m_acc <> "") Then
                Label9.Text = "مجموعة"
                Label12.Text = seg & "من حساب" & m_acc
            ElseIf (mat = "" And seg <> "" And msto <> "" And m_acc <> "") Then
                Label9.Text = "مجموعة"
                Label12.Text = seg & "في مستودع" & msto & "من حساب" & m_acc
            End If
            ' ra15 takes precedence when both RadioButton15 and RadioButton13 are checked.
            If RadioButton14.Checked = False Then
                If RadioButton15.Checked = True Then
                    ra15()
                ElseIf RadioButton13.Checked = True Then
                    ra13()
                End If
            End If
            ' The store list is read from the CSUD connection in the order sdef descending, then
            ' snumber. Only its row count is used here.
            Dim SSQL1 As DataSet = New DataSet
            Dim STRSQ As String = "select * from stores1 order by sdef DESC,snumber"
            Dim ad1 As New SqlDataAdapter(STRSQ, CSUD)
            SSQL1 = New DataSet
            ad1.Fill(SSQL1)
            ' llv is the store count minus one. For example, 3 stores give 2, and no stores give
            ' -1.
            llv = SSQL1.Tables(0).Rows.Count - 1

            ' place24 is matched through a parameter holding tarkhname, read from the CSQD
            ' connection.
            strSQL = "select * from inven where place24 = @place24 "
            data_adapter = New SqlDataAdapter(strSQL, CSQD)
            data_adapter.SelectCommand.Parameters.AddWithValue("@place24", tarkhname)
            data_set = New DataSet
            data_adapter.Fill(data_set)
            Dim l As Integer
            ' l is the row count minus one. For an empty result it is -1, so the loop below does
            ' not run and cam becomes 0.
            l = data_set.Tables(0).Rows.Count - 1

            Dim s As String
            Dim num As Decimal
            Dim v As Integer, Total As Decimal
            Total = 0
            ' The amo column is summed only when both checkboxes are unchecked.
            If CheckBox1.Checked = False Then
                If CheckBox2.Checked = True Then
                Else
                    For v = 0 To l
                        data_row = data_set.Tables(0).Rows(v)
                        s = data_row("amo")
                        ' Because this is set before CDbl runs, a conversion failure on this row
                        ' is reported with this material's name.
                        itemErorrName = data_row("material")
                        ' An empty amo counts as zero. For example, rows with "2.5", "" and "4"
                        ' give a Total of 6.5.
                        If s = "" Then
                            num = 0
                        Else
                            num = CDbl(s)
                        End If
                        ' Total is a Decimal, so fractional quantities are summed without rounding.
                        Total = Total + num
                    Next
                End If
            End If
            ' RadioButton1 selects one routine per store count. For example, llv = 2 (three
            ' stores) calls DisplayResults182.
            If Me.RadioButton1.Checked = True Then
                If msto1 = 1 Then
                    DisplayResults18()
                Else
                    ' msto1 = 0 here, so the layout follows the number of stores.
                    If llv = 0 Then
                        DisplayResults18()
                    ElseIf llv = 1 Then
                        DisplayResults181()
                    ElseIf llv = 2 Then
                        DisplayResults182()
                    ElseIf llv = 3 Then
                        DisplayResults183()
                    ElseIf llv = 4 Then
                        DisplayResults184()
                    ElseIf llv = 5 Then
                        DisplayResults185()
                    ElseIf llv = 6 Then
                        DisplayResults186()
                    ElseIf llv = 7 Then
                        DisplayResults187()
                    ElseIf llv = 8 Then
                        DisplayResults195()
                    ElseIf llv = 9 Then
                        DisplayResults194()
                    ElseIf llv = 10 Then
                        DisplayResults193()
                    ElseIf llv = 11 Then
                        DisplayResults192()
                    ElseIf llv = 12 Then
                        DisplayResults191()
                    ElseIf llv = 13 Then
                        DisplayResults190()
                    ElseIf llv = 14 Then
                        DisplayResults188()
                    ElseIf llv = 15 Then
                        DisplayResults189()
                    ElseIf llv = 16 Then
                        DisplayResults1891()
                    ElseIf llv = 17 Then
                        DisplayResults18913()
                    ElseIf llv = 18 Then
                        DisplayResults18912()
                    ElseIf llv = 19 Then
                        DisplayResults18914()
                    ElseIf llv = 20 Then
                        DisplayResults18915()
                    ElseIf llv = 21 Then
                        DisplayResults18916()
                    Else
                        ' Any count not listed, including llv above 21 and llv = -1 with no
                        ' stores, uses the same routine as llv = 21.
                        DisplayResults18916()
                    End If
                End If
            ElseIf Me.RadioButton2.Checked = True Then
                ' The grid is first bound to the raw inven rows. Store counts and price codes that
                ' match no branch below leave this binding in place.
                DataGrid1.DataSource = data_set.Tables(0)
                If msto1 = 1 Then
                    DisplayResults19701()
                Else
                    If llv = 0 Then
                        DisplayResults19701()
                    ElseIf llv = 1 Then
                        DisplayResults19702()
                    ElseIf llv = 2 Then
                        DisplayResults19703()
                    ElseIf llv = 3 Then
                        ' For three to seven extra stores, each store count has its own routine
                        ' per price code 1 to 7. For example, llv = 4 with price1 = 2 calls
                        ' DisplayResults19842.
                        If price1 = 1 Then
                            DisplayResults19731()
                        ElseIf price1 = 2 Then
                            DisplayResults19832()
                        ElseIf price1 = 3 Then
                            DisplayResults19933()
                        ElseIf price1 = 4 Then
                            DisplayResults20034()
                        ElseIf price1 = 5 Then
                            DisplayResults20135()
                        ElseIf price1 = 6 Then
                            DisplayResults20236()
                        ElseIf price1 = 7 Then
                            DisplayResults20337()
                        End If
                    ElseIf llv = 4 Then
                        If price1 = 1 Then
                            DisplayResults19741()
                        ElseIf price1 = 2 Then
                            DisplayResults19842()
                        ElseIf price1 = 3 Then
                            DisplayResults19943()
                        ElseIf price1 = 4 Then
                            DisplayResults20044()
                        ElseIf price1 = 5 Then
                            DisplayResults20145()
                        ElseIf price1 = 6 Then
                            DisplayResults20246()
                        ElseIf price1 = 7 Then
                            DisplayResults20347()
                        End If
                    ElseIf llv = 5 Then
                        If price1 = 1 Then
                            DisplayResults19751()
                        ElseIf price1 = 2 Then
                            DisplayResults19852()
                        ElseIf price1 = 3 Then
                            DisplayResults19953()
                        ElseIf price1 = 4 Then
                            DisplayResults20054()
                        ElseIf price1 = 5 Then
                            DisplayResults20155()
                        ElseIf price1 = 6 Then
                            DisplayResults20256()
                        ElseIf price1 = 7 Then
                            DisplayResults20357()
                        End If
                    ElseIf llv = 6 Then
                        If price1 = 1 Then
                            DisplayResults19761()
                        ElseIf price1 = 2 Then
                            DisplayResults19862()
                        ElseIf price1 = 3 Then
                            DisplayResults19963()
                        ElseIf price1 = 4 Then
                            DisplayResults20064()
                        ElseIf price1 = 5 Then
                            DisplayResults20165()
                        ElseIf price1 = 6 Then
                            DisplayResults20266()
                        ElseIf price1 = 7 Then
                            DisplayResults20367()
                        End If
                    ElseIf llv = 7 Then
                        If price1 = 1 Then
                            DisplayResults197()
                        ElseIf price1 = 2 Then
                            DisplayResults198()
                        ElseIf price1 = 3 Then
                            DisplayResults199()
                        ElseIf price1 = 4 Then
                            DisplayResults200()
                        ElseIf price1 = 5 Then
                            DisplayResults201()
                        ElseIf price1 = 6 Then
                            DisplayResults202()
                        ElseIf price1 = 7 Then
                            DisplayResults203()
                        End If
                    ElseIf llv = 11 Then
                        ' For llv 11, 14 and 17, only the price codes with a call in the branches
                        ' below produce a routine call.
                        If price1 = 1 Then
                            DisplayResults19801()
                        ElseIf price1 = 2 Then
                        ElseIf price1 = 3 Then
                        ElseIf price1 = 4 Then
                        ElseIf price1 = 5 Then
                        ElseIf price1 = 6 Then
                        ElseIf price1 = 7 Then
                            DisplayResults203()
                        End If
                    ElseIf llv = 14 Then
                        If price1 = 1 Then
                            DisplayResults17002()
                        ElseIf price1 = 2 Then
                        ElseIf price1 = 3 Then
                        ElseIf price1 = 4 Then
                        ElseIf price1 = 5 Then
                        ElseIf price1 = 6 Then
                        ElseIf price1 = 7 Then
                        End If
                    ElseIf llv = 17 Then
                        If price1 = 1 Then
                            DisplayResults17001()
                        ElseIf price1 = 2 Then
                        ElseIf price1 = 3 Then
                        ElseIf price1 = 4 Then
                        ElseIf price1 = 5 Then
                        ElseIf price1 = 6 Then
                        ElseIf price1 = 7 Then
                        End If
                    End If
                End If
                ' Nonzero totals are passed through Format with the shared count pattern and
                ' stored back. Zero totals skip formatting.
                If tot = 0 Then
                    tot = 0
                Else
                    tot = Format(tot, count)
                End If
                If tot_d = 0 Then
                    tot_d = 0
                Else
                    tot_d = Format(tot_d, count)
                End If
                If tot_c = 0 Then
                    tot_c = 0
                Else
                    tot_c = Format(tot_c, count)
                End If
                ' tot_d, tot_c and tot are read only after the chosen display routine has run, and
                ' the six labels are made visible for this mode only.
                Label7.Text = tot_d
                Label31.Text = tot_c

                Label17.Text = tot
                Label17.Visible = True
                Label18.Visible = True
                Label30.Visible = True
                Label7.Visible = True
                Label32.Visible = True
                Label31.Visible = True

            ElseIf Me.RadioButton12.Checked = True Then
                ' RadioButton12 calls a routine only for llv 0, 1, 2, 9, 10, 16 and 17.
                If llv = 0 Then
                    DisplayResults118()
                ElseIf llv = 1 Then
                    DisplayResults1943()
                ElseIf llv = 2 Then
                    DisplayResults1942()
                ElseIf llv = 3 Then
                ElseIf llv = 4 Then
                ElseIf llv = 5 Then
                ElseIf llv = 6 Then
                ElseIf llv = 7 Then
                ElseIf llv = 8 Then
                ElseIf llv = 9 Then
                    DisplayResults1941()
                ElseIf llv = 10 Then
                    DisplayResults19411()
                ElseIf llv = 11 Then
                ElseIf llv = 12 Then
                ElseIf llv = 13 Then
                ElseIf llv = 14 Then
                ElseIf llv = 15 Then
                ElseIf llv = 16 Then
                    DisplayResults19413()
                ElseIf llv = 17 Then
                    DisplayResults19412()
                End If

            End If
            ' Label25 shows 0 when either checkbox skipped the summing loop.
            Label25.Text = CStr(Total)
            Label26.Visible = True
            Label25.Visible = True
            ' cam converts the zero-based last index back to a count. For example, l = 4 gives 5
            ' rows.
            cam = l + 1
            Label24.Text = CStr(cam)

            ' The options group is hidden and the form becomes resizable and maximized, so the
            ' grid fills the screen.
            GroupBox1.Visible = False
            DataGrid1.Visible = True
            Me.FormBorderStyle = Windows.Forms.FormBorderStyle.Sizable
            Me.MaximizeBox = True
            Me.WindowState = FormWindowState.Maximized
        Catch ex As Exception
            ' The message adds itemErorrName, which names the last material the total loop read.
            ' It may hold a value from an earlier click if the failure came before the loop.
            MsgBox(ex.Message & " " & itemErorrName, MsgBoxStyle.Exclamation, "DorroRio - A1121")
        Finally
            ' The cursor is restored whether or not the report succeeded.
            Me.Cursor = Cursors.Default
        End Try
    End Sub
End Class
