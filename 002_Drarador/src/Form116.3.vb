' Fills DataGridView1 with rows from the daily table when Process1 exits, then writes debit,
' credit and balance totals into the summary labels. The handler first picks one of many fixed
' SELECT texts from the filter controls, binds every possible parameter, and fills a DataSet. Each
' returned row is rescaled by comparing its daily4 value with ComboBox5 and the shared bas42, and
' its scaled amounts feed a running balance that starts at camount1. With RadioButton4 checked,
' rows of other kinds are followed by their line items from bill, bill2, bill3 or bill4; with
' CheckBox1 checked each row is passed to checkk and runs of rows are compared so unbalanced or
' failing rows can be highlighted. Shared fields such as strtdate, enddate, tas1 to tas3, r1_nd,
' r1_uoo1 and camount are both read and written, so other code in the class sees the values left
' by the last run.
Imports System.Data.SqlClient

Partial Public Class Form116
    Inherits Form

    ''' <summary>
    ''' Runs once for each Exited event of Process1. The whole body sits in one Try, so any failure,
    ''' from the SQL fill to a failed cast of a cell value, ends in a message box. The Finally block
    ''' puts back the default cursor and zeroes ProgressBar1 on every way out, including the early
    ''' Exit Sub calls for an empty result or an empty TextBox2.
    ''' </summary>
    Private Sub Process1_Exited(sender As Object, e As EventArgs) Handles Process1.Exited
        Try
            ' tsd and tsd2 are never shown; they serve only as lists of grid row indices. tsd
            ' collects rows whose checkk result differs from the fixed marker text and is painted
            ' gold; tsd2 collects rows of groups whose Column2 and Column12 sums differ and is
            ' painted BlueViolet. Both are filled during the row loop and applied only at the end,
            ' and only when CheckBox1 is checked.
            Dim tsd As New ListBox

            Dim strSQL As String
            Dim dataa As String
            Dim daasee As String
            Dim dataa1 As DataSet = New DataSet
            Dim kk As Integer
            Dim dd2 As Decimal
            Dim dd1 As Decimal
            Dim dcount As Decimal
            Dim datebef As String
            Dim daset As String
            Dim i222 As Decimal
            Dim m222 As Decimal
            Dim fat_d As Boolean
            Dim tsd2 As New ListBox

            Dim nnab, nnac As String
            Dim bab3 As String
            Dim bas24f As Decimal
            Dim i2f As Decimal
            Dim opc As Decimal
            Dim itemnum As Integer

            ' The two dates go to SQL as text built from the pickers and are kept in shared fields
            ' rather than locals, so ch001 and later code see the same strings. In a custom .NET
            ' date pattern the slash stands for the culture's date separator, so the exact text
            ' sent for comparison against dedate follows the current culture.
            strtdate = Format(DateTimePicker1.Value, "yyyy/MM/dd")
            enddate = Format(DateTimePicker2.Value, "yyyy/MM/dd")
            Dim dbmm As String

            Dim ssh1, ssh2 As Decimal

            ssh1 = 0.0
            ssh2 = 0.0

            Dim tp1 As Decimal
            Dim tp2 As Decimal
            Dim br3 As Integer
            Dim row_cl As Integer
            Dim ifno As String
            Dim sino As String
            ' nnac names the column that ComboBox1's text is matched against: Daily10 when
            ' close_lan is "1" or "3", Daily12 when it is "2". Only these two fixed names are ever
            ' spliced into the SQL text; the user's text itself travels as the @nnab parameter.
            ' When close_lan is none of the three, both stay Nothing, and @nnab is later sent as
            ' an empty string.
            If close_lan = "1" Or close_lan = "3" Then
                nnab = ComboBox1.Text
                nnac = "Daily10"
            ElseIf close_lan = "2" Then
                nnab = ComboBox1.Text
                nnac = "Daily12"
            End If

            ' The wait cursor and a zeroed bar are set before any query work; the Finally block
            ' restores both, so no path needs its own reset.
            Me.Cursor = Cursors.WaitCursor
            ProgressBar1.Value = 0

            Dim op_diskind, bbasefloat, wmoney3, wproid, wiid, wind_al, wdiscount, wamount, wper, wny, wstartdate As String
            Dim kk1, jj As Integer

            ' ch001 receives the freshly formatted start and end strings. It is called before the
            ' report SELECT is built and filled, so the query reads the database only after that
            ' call has returned.
            If CheckBox2.Checked = True Then
                Call ch001(strtdate, enddate)
            End If

            ' The three combo texts become up to three daily1 values to match. Trimming turns a
            ' blank or whitespace-only entry into an empty string, so the emptiness tests that
            ' follow are exact comparisons with "".
            tas1 = ComboBox2.Text.Trim()

            tas2 = ComboBox3.Text.Trim()

            tas3 = ComboBox4.Text.Trim()

            ' Shifts the non-empty values to the front so the query branches only need the shapes
            ' none, tas1 alone, tas1 with tas2, and all three. Example: empty, "X", "Y" becomes
            ' "X", "Y", empty; empty, empty, "Z" becomes "Z", empty, empty. The four cases handled
            ' here plus the four shapes that are already packed cover all eight blank and
            ' non-blank combinations, so later code never sees a gap.
            If tas1 <> "" And tas2 = "" And tas3 <> "" Then
                tas2 = tas3
                tas3 = ""
            ElseIf tas1 = "" And tas2 <> "" And tas3 <> "" Then
                tas1 = tas2
                tas2 = tas3
                tas3 = ""
            ElseIf tas1 = "" And tas2 <> "" And tas3 = "" Then
                tas1 = tas2
                tas2 = ""
                tas3 = ""
            ElseIf tas1 = "" And tas2 = "" And tas3 <> "" Then
                tas1 = tas3
                tas2 = ""
                tas3 = ""
            End If

            ' No daily1 values were given, so the rows are narrowed by the ComboBox6 document type
            ' instead. As soon as any tas value is set, ComboBox6 and ComboBox7 play no part in
            ' the query and only ComboBox1 and the side choice still apply.
            If tas1 = "" And tas2 = "" And tas3 = "" Then


                ' An empty ComboBox6 or its all-entries text applies no daily7 filter. This is the
                ' only group of branches where ComboBox7 can add a bname = @bname test; the
                ' document-type branches below ignore ComboBox7.
                If ComboBox6.Text = "عرض الكل" Or ComboBox6.Text = "" Then
                    ' ComboBox1 counts as unfiltered for either its Arabic all-entries text or
                    ' "View all", while ComboBox7 is only compared with the Arabic text. With both
                    ' unfiltered, only the date range and the chosen side narrow the rows.
                    If (ComboBox1.Text = "عرض الكل" Or ComboBox1.Text = "View all") And ComboBox7.Text = "عرض الكل" Then
                        ' RadioButton1 keeps rows whose credit is '0', RadioButton2 rows whose
                        ' debt is '0', and RadioButton3 keeps both sides. Every variant sorts by
                        ' dedate, then bkind, then daily8, and that order fixes both the order of
                        ' the running balance and the grouping used by the CheckBox1 check further
                        ' down.
                        If RadioButton1.Checked = True Then


                            dataa = "select * from daily WHERE dedate >= @strtdate and dedate <= @enddate and credit = '0' order by dedate ,bkind,daily8 "


                        ElseIf RadioButton2.Checked = True Then


                            dataa = "select * from daily WHERE dedate >= @strtdate and dedate <= @enddate and debt = '0' order by dedate ,bkind,daily8 "


                        ElseIf RadioButton3.Checked = True Then


                            dataa = "select * from daily WHERE dedate >= @strtdate and dedate <= @enddate order by dedate ,bkind ,daily8 "

                        End If

                    ElseIf ComboBox1.Text <> "عرض الكل" And ComboBox7.Text = "عرض الكل" Then

                        If RadioButton1.Checked = True Then


                            dataa = "select * from daily WHERE " & nnac & " = @nnab and dedate >= @strtdate and dedate <= @enddate and credit = '0' order by dedate ,bkind,daily8 "

                        ElseIf RadioButton2.Checked = True Then

                            dataa = "select * from daily WHERE " & nnac & " = @nnab and dedate >= @strtdate and dedate <= @enddate and debt = '0' order by dedate ,bkind,daily8 "

                        ElseIf RadioButton3.Checked = True Then

                            dataa = "select * from daily WHERE " & nnac & " = @nnab and dedate >= @strtdate and dedate <= @enddate order by dedate ,bkind ,daily8 "

                        End If

                    ElseIf (ComboBox1.Text = "عرض الكل" Or ComboBox1.Text = "View all") And ComboBox7.Text <> "عرض الكل" Then

                        If RadioButton1.Checked = True Then

                            dataa = "select * from daily WHERE bname = @bname and dedate >= @strtdate and dedate <= @enddate and credit = '0' order by dedate ,bkind,daily8 "

                        ElseIf RadioButton2.Checked = True Then

                            dataa = "select * from daily WHERE bname = @bname and dedate >= @strtdate and dedate <= @enddate and debt = '0' order by dedate ,bkind,daily8 "

                        ElseIf RadioButton3.Checked = True Then

                            dataa = "select * from daily WHERE bname = @bname and dedate >= @strtdate and dedate <= @enddate order by dedate ,bkind ,daily8 "

                        End If

                    ElseIf ComboBox1.Text <> "عرض الكل" And ComboBox7.Text <> "عرض الكل" Then
                        If RadioButton1.Checked = True Then

                            dataa = "select * from daily WHERE bname = @bname and " & nnac & " = @nnab and dedate >= @strtdate and dedate <= @enddate and credit = '0' order by dedate ,bkind,daily8 "

                        ElseIf RadioButton2.Checked = True Then

                            dataa = "select * from daily WHERE bname = @bname and " & nnac & " = @nnab and dedate >= @strtdate and dedate <= @enddate and debt = '0' order by dedate ,bkind,daily8 "


                        ElseIf RadioButton3.Checked = True Then
                            dataa = "select * from daily WHERE bname = @bname and " & nnac & " = @nnab and dedate >= @strtdate and dedate <= @enddate order by dedate ,bkind ,daily8 "
                        End If

                    End If

                ElseIf ComboBox6.Text = "فواتير المشتريات" Then
                    If ComboBox1.Text = "عرض الكل" Or ComboBox1.Text = "View all" Then


                        If RadioButton1.Checked = True Then


                            dataa = "select * from daily WHERE dedate >= @strtdate and dedate <= @enddate and credit = '0' and daily7 = 'i5' or dedate >= @strtdate and dedate <= @enddate and credit = '0' and daily7 = 'i6' order by dedate ,bkind,daily8 "


                        ElseIf RadioButton2.Checked = True Then


                            dataa = "select * from daily WHERE dedate >= @strtdate and dedate <= @enddate and debt = '0' and daily7 = 'i5' or dedate >= @strtdate and dedate <= @enddate and debt = '0' and daily7 = 'i6' order by dedate ,bkind,daily8 "


                        ElseIf RadioButton3.Checked = True Then


                            dataa = "select * from daily WHERE dedate >= @strtdate and dedate <= @enddate and daily7 = 'i5' or dedate >= @strtdate and dedate <= @enddate and daily7 = 'i6' order by dedate ,bkind ,daily8 "

                        End If


                    Else

                        If RadioButton1.Checked = True Then
                            ' Each arm carries its own nnac = @nnab test; dropping it from either
                            ' arm would let that code's rows through for every ComboBox1 value,
                            ' because the OR joins whole arms.
                            dataa = "select * from daily WHERE " & nnac & " = @nnab and dedate >= @strtdate and dedate <= @enddate and credit = '0' and daily7 = 'i5' or " & nnac & " = @nnab and dedate >= @strtdate and dedate <= @enddate and credit = '0' and daily7 = 'i6'order by dedate ,bkind,daily8 "

                        ElseIf RadioButton2.Checked = True Then
                            dataa = "select * from daily WHERE " & nnac & " = @nnab and dedate >= @strtdate and dedate <= @enddate and debt = '0' and daily7 = 'i5' or " & nnac & " = @nnab and dedate >= @strtdate and dedate <= @enddate and debt = '0' and daily7 = 'i6' order by dedate ,bkind,daily8 "


                        ElseIf RadioButton3.Checked = True Then
                            dataa = "select * from daily WHERE " & nnac & " = @nnab and dedate >= @strtdate and dedate <= @enddate and daily7 = 'i5' or " & nnac & " = @nnab and dedate >= @strtdate and dedate <= @enddate and daily7 = 'i6' order by dedate ,bkind ,daily8 "

                        End If
                    End If


                ElseIf ComboBox6.Text = "سندات القيد" Then
                    If ComboBox1.Text = "عرض الكل" Or ComboBox1.Text = "View all" Then


                        If RadioButton1.Checked = True Then


                            dataa = "select * from daily WHERE dedate >= @strtdate and dedate <= @enddate and credit = '0' and daily7 = 'k1' order by dedate ,bkind,daily8 "


                        ElseIf RadioButton2.Checked = True Then


                            dataa = "select * from daily WHERE dedate >= @strtdate and dedate <= @enddate and debt = '0' and daily7 = 'k1' order by dedate ,bkind,daily8 "


                        ElseIf RadioButton3.Checked = True Then


                            dataa = "select * from daily WHERE dedate >= @strtdate and dedate <= @enddate and daily7 = 'k1' order by dedate ,bkind ,daily8 "

                        End If


                    Else

                        If RadioButton1.Checked = True Then
                            dataa = "select * from daily WHERE " & nnac & " = @nnab and dedate >= @strtdate and dedate <= @enddate and credit = '0' and daily7 = 'k1' order by dedate ,bkind,daily8 "

                        ElseIf RadioButton2.Checked = True Then
                            dataa = "select * from daily WHERE " & nnac & " = @nnab and dedate >= @strtdate and dedate <= @enddate and debt = '0' and daily7 = 'k1' order by dedate ,bkind,daily8 "


                        ElseIf RadioButton3.Checked = True Then
                            dataa = "select * from daily WHERE " & nnac & " = @nnab and dedate >= @strtdate and dedate <= @enddate and daily7 = 'k1' order by dedate ,bkind ,daily8 "

                        End If
                    End If
                ElseIf ComboBox6.Text = "سندات القبض" Then
                    ' Same shape as the k1 branch, keyed on daily7 = 'k3', with ComboBox1 deciding
                    ' whether the nnac test is added.
                    If ComboBox1.Text = "عرض الكل" Or ComboBox1.Text = "View all" Then


                        If RadioButton1.Checked = True Then


                            dataa = "select * from daily WHERE dedate >= @strtdate and dedate <= @enddate and credit = '0' and daily7 = 'k3' order by dedate ,bkind,daily8 "


                        ElseIf RadioButton2.Checked = True Then


                            dataa = "select * from daily WHERE dedate >= @strtdate and dedate <= @enddate and debt = '0' and daily7 = 'k3' order by dedate ,bkind,daily8 "


                        ElseIf RadioButton3.Checked = True Then


                            dataa = "select * from daily WHERE dedate >= @strtdate and dedate <= @enddate and daily7 = 'k3' order by dedate ,bkind ,daily8 "

                        End If


                    Else

                        If RadioButton1.Checked = True Then
                            dataa = "select * from daily WHERE " & nnac & " = @nnab and dedate >= @strtdate and dedate <= @enddate and credit = '0' and daily7 = 'k3' order by dedate ,bkind,daily8 "

                        ElseIf RadioButton2.Checked = True Then
                            dataa = "select * from daily WHERE " & nnac & " = @nnab and dedate >= @strtdate and dedate <= @enddate and debt = '0' and daily7 = 'k3' order by dedate ,bkind,daily8 "


                        ElseIf RadioButton3.Checked = True Then
                            dataa = "select * from daily WHERE " & nnac & " = @nnab and dedate >= @strtdate and dedate <= @enddate and daily7 = 'k3' order by dedate ,bkind ,daily8 "

                        End If
                    End If
                ElseIf ComboBox6.Text = "سندات الدفع" Then
                    ' Same shape again, keyed on daily7 = 'k4'.
                    If ComboBox1.Text = "عرض الكل" Or ComboBox1.Text = "View all" Then


                        If RadioButton1.Checked = True Then


                            dataa = "select * from daily WHERE dedate >= @strtdate and dedate <= @enddate and credit = '0' and daily7 = 'k4' order by dedate ,bkind,daily8 "


                        ElseIf RadioButton2.Checked = True Then


                            dataa = "select * from daily WHERE dedate >= @strtdate and dedate <= @enddate and debt = '0' and daily7 = 'k4' order by dedate ,bkind,daily8 "


                        ElseIf RadioButton3.Checked = True Then


                            dataa = "select * from daily WHERE dedate >= @strtdate and dedate <= @enddate and daily7 = 'k4' order by dedate ,bkind ,daily8 "

                        End If


                    Else

                        If RadioButton1.Checked = True Then
                            dataa = "select * from daily WHERE " & nnac & " = @nnab and dedate >= @strtdate and dedate <= @enddate and credit = '0' and daily7 = 'k4' order by dedate ,bkind,daily8 "

                        ElseIf RadioButton2.Checked = True Then
                            dataa = "select * from daily WHERE " & nnac & " = @nnab and dedate >= @strtdate and dedate <= @enddate and debt = '0' and daily7 = 'k4' order by dedate ,bkind,daily8 "


                        ElseIf RadioButton3.Checked = True Then
                            dataa = "select * from daily WHERE " & nnac & " = @nnab and dedate >= @strtdate and dedate <= @enddate and daily7 = 'k4' order by dedate ,bkind ,daily8 "

                        End If
                    End If

                ElseIf ComboBox6.Text = "فواتير المبيعات" Then
                    ' Three daily7 codes, i1, i2 and i18, make three complete OR arms. Adding
                    ' another code means adding another complete arm with the dates, side and any
                    ' nnac test, not just another daily7 comparison, or the new arm would ignore
                    ' the date range.
                    If ComboBox1.Text = "عرض الكل" Or ComboBox1.Text = "View all" Then


                        If RadioButton1.Checked = True Then


                            dataa = "select * from daily WHERE dedate >= @strtdate and dedate <= @enddate and credit = '0' and daily7 = 'i1' or dedate >= @strtdate and dedate <= @enddate and credit = '0' and daily7 = 'i2' or dedate >= @strtdate and dedate <= @enddate and credit = '0' and daily7 = 'i18'order by dedate ,bkind,daily8 "


                        ElseIf RadioButton2.Checked = True Then


                            dataa = "select * from daily WHERE dedate >= @strtdate and dedate <= @enddate and debt = '0' and daily7 = 'i1' or dedate >= @strtdate and dedate <= @enddate and debt = '0' and daily7 = 'i2' or dedate >= @strtdate and dedate <= @enddate and debt = '0' and daily7 = 'i18' order by dedate ,bkind,daily8 "


                        ElseIf RadioButton3.Checked = True Then


                            dataa = "select * from daily WHERE dedate >= @strtdate and dedate <= @enddate and daily7 = 'i1' or dedate >= @strtdate and dedate <= @enddate and daily7 = 'i2' or dedate >= @strtdate and dedate <= @enddate and daily7 = 'i18' order by dedate ,bkind ,daily8 "

                        End If


                    Else

                        If RadioButton1.Checked = True Then
                            ' All three arms repeat nnac = @nnab alongside the dates, side and
                            ' their own daily7 code.
                            dataa = "select * from daily WHERE " & nnac & " = @nnab and dedate >= @strtdate and dedate <= @enddate and credit = '0' and daily7 = 'i1' or " & nnac & " = @nnab and dedate >= @strtdate and dedate <= @enddate and credit = '0' and daily7 = 'i2' or " & nnac & " = @nnab and dedate >= @strtdate and dedate <= @enddate and credit = '0' and daily7 = 'i18' order by dedate ,bkind,daily8 "


                        ElseIf RadioButton2.Checked = True Then
                            dataa = "select * from daily WHERE " & nnac & " = @nnab and dedate >= @strtdate and dedate <= @enddate and debt = '0' and daily7 = 'i1' or " & nnac & " = @nnab and dedate >= @strtdate and dedate <= @enddate and debt = '0' and daily7 = 'i2' or " & nnac & " = @nnab and dedate >= @strtdate and dedate <= @enddate and debt = '0' and daily7 = 'i18' order by dedate ,bkind,daily8 "

                        ElseIf RadioButton3.Checked = True Then
                            dataa = "select * from daily WHERE " & nnac & " = @nnab and dedate >= @strtdate and dedate <= @enddate and daily7 = 'i1' or " & nnac & " = @nnab and dedate >= @strtdate and dedate <= @enddate and daily7 = 'i2' or " & nnac & " = @nnab and dedate >= @strtdate and dedate <= @enddate and daily7 = 'i18' order by dedate ,bkind ,daily8 "


                        End If
                    End If


                End If

            ElseIf tas1 <> "" And tas2 = "" And tas3 = "" Then

                ' A single daily1 value in @tas1. Here the side tests compare credit and debt with
                ' the number 0 rather than the text '0' used in the document-type branches;
                ' ComboBox1 still adds the nnac test unless it holds either all-entries text.
                If ComboBox1.Text = "عرض الكل" Or ComboBox1.Text = "View all" Then

                    If RadioButton1.Checked = True Then


                        dataa = "select * from daily WHERE dedate >= @strtdate and dedate <= @enddate and credit = 0 and daily1 = @tas1 order by dedate ,bkind,daily8 "


                    ElseIf RadioButton2.Checked = True Then


                        dataa = "select * from daily WHERE dedate >= @strtdate and dedate <= @enddate and debt = 0 and daily1 = @tas1 order by dedate ,bkind,daily8 "


                    ElseIf RadioButton3.Checked = True Then


                        dataa = "select * from daily WHERE dedate >= @strtdate and dedate <= @enddate and daily1 = @tas1 order by dedate ,bkind,daily8 "

                    End If


                Else


                    If RadioButton1.Checked = True Then

                        dataa = "select * from daily WHERE " & nnac & " = @nnab and dedate >= @strtdate and dedate <= @enddate and credit = 0 and daily1 = @tas1 order by dedate ,bkind,daily8 "

                    ElseIf RadioButton2.Checked = True Then
                        dataa = "select * from daily WHERE " & nnac & " = @nnab and dedate >= @strtdate and dedate <= @enddate and debt = 0 and daily1 = @tas1 order by dedate ,bkind,daily8 "

                    ElseIf RadioButton3.Checked = True Then
                        dataa = "select * from daily WHERE " & nnac & " = @nnab and dedate >= @strtdate and dedate <= @enddate and daily1 = @tas1 order by dedate ,bkind,daily8 "

                    End If

                End If


            ElseIf tas1 <> "" And tas2 <> "" And tas3 = "" Then

                ' Two daily1 values, joined as two full OR arms that each repeat the date range
                ' and side test, one arm on @tas1 and one on @tas2.
                If ComboBox1.Text = "عرض الكل" Or ComboBox1.Text = "View all" Then

                    If RadioButton1.Checked = True Then


                        dataa = "select * from daily WHERE dedate >= @strtdate and dedate <= @enddate and credit = 0 and daily1 = @tas1 or dedate >= @strtdate and dedate <= @enddate and credit = 0 and daily1 = @tas2 order by dedate ,bkind,daily8 "


                    ElseIf RadioButton2.Checked = True Then


                        dataa = "select * from daily WHERE dedate >= @strtdate and dedate <= @enddate and debt = 0 and daily1 = @tas1 or dedate >= @strtdate and dedate <= @enddate and debt = 0 and daily1 = @tas2 order by dedate ,bkind,daily8 "


                    ElseIf RadioButton3.Checked = True Then


                        dataa = "select * from daily WHERE dedate >= @strtdate and dedate <= @enddate and daily1 = @tas1 or dedate >= @strtdate and dedate <= @enddate and daily1 = @tas2 order by dedate ,bkind,daily8 "

                    End If


                Else


                    If RadioButton1.Checked = True Then

                        ' With a ComboBox1 value both arms also carry nnac = @nnab, keeping the
                        ' same rule as the document-type branches.
                        dataa = "select * from daily WHERE " & nnac & " = @nnab and dedate >= @strtdate and dedate <= @enddate and credit = 0 and daily1 = @tas1 or " & nnac & " = @nnab and dedate >= @strtdate and dedate <= @enddate and credit = 0 and daily1 = @tas2 order by dedate ,bkind,daily8 "

                    ElseIf RadioButton2.Checked = True Then
                        dataa = "select * from daily WHERE " & nnac & " = @nnab and dedate >= @strtdate and dedate <= @enddate and debt = 0 and daily1 = @tas1 or " & nnac & " = @nnab and dedate >= @strtdate and dedate <= @enddate and debt = 0 and daily1 = @tas2 order by dedate ,bkind,daily8 "


                    ElseIf RadioButton3.Checked = True Then
                        dataa = "select * from daily WHERE " & nnac & " = @nnab and dedate >= @strtdate and dedate <= @enddate and daily1 = @tas1 or " & nnac & " = @nnab and dedate >= @strtdate and dedate <= @enddate and daily1 = @tas2 order by dedate ,bkind,daily8 "

                    End If

                End If

            ElseIf tas1 <> "" And tas2 <> "" And tas3 <> "" Then


                ' Three daily1 values, joined as three full arms on @tas1, @tas2 and @tas3.
                If ComboBox1.Text = "عرض الكل" Or ComboBox1.Text = "View all" Then

                    If RadioButton1.Checked = True Then


                        dataa = "select * from daily WHERE dedate >= @strtdate and dedate <= @enddate and credit = 0 and daily1 = @tas1 or dedate >= @strtdate and dedate <= @enddate and credit = 0 and daily1 = @tas2 or dedate >= @strtdate and dedate <= @enddate and credit = 0 and daily1 = @tas3 order by dedate ,bkind,daily8 "


                    ElseIf RadioButton2.Checked = True Then


                        dataa = "select * from daily WHERE dedate >= @strtdate and dedate <= @enddate and debt = 0 and daily1 = @tas1 or dedate >= @strtdate and dedate <= @enddate and debt = 0 and daily1 = @tas2 or dedate >= @strtdate and dedate <= @enddate and debt = 0 and daily1 = @tas3 order by dedate ,bkind,daily8 "


                    ElseIf RadioButton3.Checked = True Then


                        dataa = "select * from daily WHERE dedate >= @strtdate and dedate <= @enddate and daily1 = @tas1 or dedate >= @strtdate and dedate <= @enddate and daily1 = @tas2 or dedate >= @strtdate and dedate <= @enddate and daily1 = @tas3 order by dedate ,bkind,daily8 "

                    End If


                Else


                    If RadioButton1.Checked = True Then

                        ' Each of the three arms repeats nnac = @nnab together with the date and
                        ' side tests.
                        dataa = "select * from daily WHERE " & nnac & " = @nnab and dedate >= @strtdate and dedate <= @enddate and credit = 0 and daily1 = @tas1 or " & nnac & " = @nnab and dedate >= @strtdate and dedate <= @enddate and credit = 0 and daily1 = @tas2 or " & nnac & " = @nnab and dedate >= @strtdate and dedate <= @enddate and credit = 0 and daily1 = @tas3 order by dedate ,bkind,daily8 "

                    ElseIf RadioButton2.Checked = True Then
                        dataa = "select * from daily WHERE " & nnac & " = @nnab and dedate >= @strtdate and dedate <= @enddate and debt = 0 and daily1 = @tas1 or " & nnac & " = @nnab and dedate >= @strtdate and dedate <= @enddate and debt = 0 and daily1 = @tas2 or " & nnac & " = @nnab and dedate >= @strtdate and dedate <= @enddate and debt = 0 and daily1 = @tas3 order by dedate ,bkind,daily8 "


                    ElseIf RadioButton3.Checked = True Then
                        dataa = "select * from daily WHERE " & nnac & " = @nnab and dedate >= @strtdate and dedate <= @enddate and daily1 = @tas1 or " & nnac & " = @nnab and dedate >= @strtdate and dedate <= @enddate and daily1 = @tas2 or " & nnac & " = @nnab and dedate >= @strtdate and dedate <= @enddate and daily1 = @tas3 order by dedate ,bkind,daily8 "

                    End If

                End If

            End If


            ' CSUD is handed to the adapter as its connection. Fill opens the connection itself
            ' when it is not already open and leaves it as it found it, so no explicit open or
            ' close appears here.
            Dim data_adapter As New SqlClient.SqlDataAdapter(dataa, CSUD)
            ' All seven parameters are bound whatever query text was chosen. SQL Server accepts
            ' declared parameters that the text never references, so one binding block serves
            ' every branch. Values go as strings through AddWithValue, so the server compares
            ' dedate against the formatted date text.
            data_adapter.SelectCommand.Parameters.AddWithValue("@strtdate", strtdate)
            data_adapter.SelectCommand.Parameters.AddWithValue("@enddate", enddate)
            ' If(nnab, "") turns a Nothing nnab into an empty string; a parameter whose value is
            ' Nothing is treated as not supplied, which would make the command fail even in
            ' queries that never use @nnab.
            data_adapter.SelectCommand.Parameters.AddWithValue("@nnab", If(nnab, ""))
            data_adapter.SelectCommand.Parameters.AddWithValue("@bname", ComboBox7.Text)
            data_adapter.SelectCommand.Parameters.AddWithValue("@tas1", tas1)
            data_adapter.SelectCommand.Parameters.AddWithValue("@tas2", tas2)
            data_adapter.SelectCommand.Parameters.AddWithValue("@tas3", tas3)
            ' A fresh DataSet per run keeps earlier results out of this fill; the query's rows
            ' land in Tables(0).
            dataa1 = New DataSet
            data_adapter.Fill(dataa1)

            Dim kp, kk3, jc As Integer

            ' kp is the last row index, so -1 means the query returned nothing. The grid is then
            ' emptied and the handler leaves, leaving the summary labels as the previous run set
            ' them.
            kp = dataa1.Tables(0).Rows.Count - 1
            If kp < 0 Then
                DataGridView1.Rows.Clear()
                Exit Sub
            End If
            Dim tso1 As Decimal
            Dim tso2 As String

            Dim tsi1, tsi2, tsi3 As Boolean
            tsi1 = False : tsi2 = False : tsi3 = False

            Dim i1, i2, k1, bas24, final_tatal As Decimal
            Dim tot1, tot2, tot3 As Decimal
            Dim bas41, bas51 As String
            ' final_tatal starts from camount1, a shared opening amount, and each row adds its
            ' scaled debt-side value and subtracts its scaled credit-side value. Example: camount1
            ' 500, a row with 200 on the debt side gives 700, then a row with 50 on the credit
            ' side gives 650.
            final_tatal = camount1  ' final total
            k1 = 0.0
            tot1 = 0.0 : tot2 = 0.0 : tot3 = 0.0

            DataGridView1.Rows.Clear()

            ' r1_nd is the index of the last grid row written: -1 for the empty grid, raised right
            ' after each Rows.Add. Every Item(column, r1_nd) call therefore targets the row just
            ' added, and the final totals loop runs over rows 0 to r1_nd.
            r1_nd = -1
            ' TextBox2 is the divisor for every rescaling below. When it is empty the handler
            ' stops here with the grid already cleared. A non-empty text that is not a number
            ' passes this test and Val reads it as 0.
            If TextBox2.Text = "" Then
                Exit Sub
            End If

            Me.Cursor = Cursors.WaitCursor
            ' fals_fat walks the DataSet rows in query order. The grid can end up with more rows
            ' than the DataSet because the invoice expansion adds line rows, so fals_fat and r1_nd
            ' are separate counters.
            For fals_fat As Integer = 0 To kp

                data_row = dataa1.Tables(0).Rows(fals_fat)

                If data_row("daily8") = "6284" Then
                    data_row("daily8") = data_row("daily8")
                End If

                ' Sppr receives the current index and the last index, and ppr is read straight
                ' after it to move the bar. DoEvents lets the form repaint and handle pending
                ' input between rows during a long fill.
                Call Sppr(fals_fat, kp)
                ProgressBar1.Value = ppr
                Application.DoEvents()
                ' The kind tests below read rka_na, and the invoice lookups read rka_ra, only
                ' after this call with the row's bkind, so the call must stay ahead of them.
                Call N_RAK(data_row("bkind"))

                Dim ssh3, ssh4 As Decimal

                ' CheckBox1 switches on the per-row check: Column17 is shown and later receives
                ' bab3, and both kinds of highlighting, the group comparison inside the loop and
                ' the colouring after it, run only in this mode.
                If CheckBox1.Checked = True Then
                    Column17.Visible = True

                    ' A row with carde "0" and empty daily6, daily7 and daily9 is passed to
                    ' delet_record2 with the daily table, the serial column and its serial, and
                    ' skips checkk. The jump lands before the amount handling, so the row is still
                    ' scaled, added to the balance and written to the grid.
                    If data_row("carde") = "0" And data_row("daily6") = "" And data_row("daily7") = "" And data_row("daily9") = "" Then
                        Call delet_record2("daily", "serial", data_row("serial"))
                        GoTo ntrg001
                    Else
                        ' checkk gets the row's debt, credit, account, kind, amount and code
                        ' columns together with rka_na and rka_ra, and its text result goes into
                        ' Column17 of the main row and of any line rows. Any result other than the
                        ' fixed marker text puts the row index into tsd for gold highlighting.
                        bab3 = checkk(data_row("debt"), data_row("credit"), data_row("acount1"), data_row("bkind"), data_row("mony"), data_row("daily8"), data_row("daily6"), rka_na, rka_ra,
                                  data_row("daily10"), data_row("daily13"))

                    End If

                Else
                    Column17.Visible = False
                End If

ntrg001:
                ' bas41 is the row's daily4 text and bas51 its daily5 factor, held as text and
                ' converted implicitly in the arithmetic below. A row with an empty daily4 is
                ' treated as bas42 with factor 1, so it is handled exactly like a row stored under
                ' bas42.
                bas41 = data_row("daily4") : bas51 = data_row("daily5")

                If bas41 = "" Then
                    bas41 = bas42 : bas51 = 1
                End If

                ' Picks the source amounts. Rows whose daily4 equals bas42 read debt and credit;
                ' all others read daily2 and daily3, with an empty text counting as 0. ComboBox5
                ' does not change which columns are read here; it only decides the scaling step
                ' that follows.
                If bas41 = ComboBox5.Text And bas41 = bas42 Then


                    bas24 = Val(data_row("debt"))
                    i2 = Val(data_row("credit"))

                ElseIf bas41 = ComboBox5.Text And bas41 <> bas42 Then

                    If data_row("daily2") <> "" Then
                        bas24 = Val(data_row("daily2"))
                    Else
                        bas24 = 0
                    End If

                    If data_row("daily3") <> "" Then
                        i2 = Val(data_row("daily3"))
                    Else
                        i2 = 0
                    End If

                ElseIf bas41 <> ComboBox5.Text And bas41 <> bas42 Then

                    If data_row("daily2") <> "" Then
                        bas24 = Val(data_row("daily2"))
                    Else
                        bas24 = 0
                    End If

                    If data_row("daily3") <> "" Then
                        i2 = Val(data_row("daily3"))
                    Else
                        i2 = 0
                    End If

                ElseIf bas41 <> ComboBox5.Text And bas41 = bas42 Then
                    bas24 = Val(data_row("debt"))
                    i2 = Val(data_row("credit"))
                End If


                ' Scaling. When ComboBox5 equals bas41 the amounts stay as read. A bas42 row shown
                ' under another ComboBox5 is divided by TextBox2; a row in neither is multiplied
                ' by its daily5 factor and divided by TextBox2. Example: daily2 100, daily5 3,
                ' TextBox2 1.5 gives 100 * 3 / 1.5 = 200. Only positive amounts are scaled, so
                ' zero and negative values pass unchanged.
                If bas41 <> ComboBox5.Text And bas41 = bas42 Then
                    If bas24 > 0 Then
                        bas24 = bas24 / Val(TextBox2.Text)
                    End If

                    If i2 > 0 Then
                        i2 = i2 / Val(TextBox2.Text)
                    End If


                ElseIf bas41 <> ComboBox5.Text And bas41 <> bas42 Then

                    ' The amounts before scaling are kept so column 15 can later show the factor
                    ' actually applied: in the example, 100 / 200 = 0.5000.
                    bas24f = bas24
                    i2f = i2

                    If bas24 > 0 Then
                        bas24 = bas24 * bas51 / Val(TextBox2.Text)
                    End If

                    If i2 > 0 Then
                        i2 = i2 * bas51 / Val(TextBox2.Text)
                    End If

                End If
                ' The balance uses the scaled amounts, so rows stored under different daily4
                ' values are summed after they have been brought through the same rescaling.
                final_tatal = final_tatal + bas24 - i2
                tso1 = final_tatal

                ' Passing through ToString(countn) rounds each amount to the shared countn format
                ' before it is shown; ssh3 and ssh4 are Decimals parsed back from that text, so an
                ' amount that rounds to zero appears as a blank cell.
                ssh3 = bas24.ToString(countn)
                ssh4 = i2.ToString(countn)
                ssh1 = tso1.ToString(countn)

                ' Rows whose rka_na is one of these six fixed kinds get a single grid row. Every
                ' other kind takes the Else branch, which writes the same main row and can then
                ' add invoice lines beneath it when RadioButton4 is checked.
                If rka_na = "افتتاحي" Or rka_na = "قيد" Or rka_na = "دفع" Or rka_na = "قبض" Or rka_na = "ميزانية" Or rka_na = "يومية" Then
                    DataGridView1.Rows.Add()
                    r1_nd += 1


                    ' Column 0 holds the date, columns 1 and 2 the rounded debt and credit sides
                    ' with zero shown blank, column 3 acount1 and column 4 the declaration.
                    ' Columns 5 to 13 stay blank on a main row because they only carry values on
                    ' invoice line rows.
                    DataGridView1.Item(0, r1_nd).Value = data_row("dedate")
                    If Convert.ToDouble(ssh3) = 0 Then
                        DataGridView1.Item(1, r1_nd).Value = ""
                    Else
                        DataGridView1.Item(1, r1_nd).Value = Convert.ToDouble(ssh3)
                    End If


                    If Convert.ToDouble(ssh4) = 0 Then
                        DataGridView1.Item(2, r1_nd).Value = ""
                    Else
                        DataGridView1.Item(2, r1_nd).Value = Convert.ToDouble(ssh4)
                    End If

                    DataGridView1.Item(3, r1_nd).Value = data_row("acount1").ToString
                    DataGridView1.Item(4, r1_nd).Value = data_row("declaration").ToString


                    DataGridView1.Item(5, r1_nd).Value = ""

                    DataGridView1.Item(6, r1_nd).Value = ""

                    DataGridView1.Item(7, r1_nd).Value = ""

                    DataGridView1.Item(8, r1_nd).Value = ""

                    DataGridView1.Item(9, r1_nd).Value = ""

                    DataGridView1.Item(10, r1_nd).Value = ""

                    DataGridView1.Item(11, r1_nd).Value = ""

                    DataGridView1.Item(12, r1_nd).Value = ""

                    DataGridView1.Item(13, r1_nd).Value = ""


                    ' Column 14 shows the row's daily4, or bas42 for an empty one, and column 15
                    ' the factor relating the stored amount to the amount shown in columns 1 and
                    ' 2.
                    If data_row("daily4").ToString = "" Then
                        DataGridView1.Item(14, r1_nd).Value = bas42
                        DataGridView1.Item(15, r1_nd).Value = 1
                    Else
                        DataGridView1.Item(14, r1_nd).Value = data_row("daily4").ToString

                        ' When ComboBox5 is bas42 the stored daily5 is shown unchanged. Otherwise
                        ' the factor follows the case used for scaling: 1 when nothing was scaled,
                        ' the TextBox2 text for a divided bas42 row, and the ratio of original to
                        ' scaled amount for a row in neither.
                        If ComboBox5.Text = bas42 Then


                            DataGridView1.Item(15, r1_nd).Value = data_row("daily5").ToString

                        ElseIf bas41 = ComboBox5.Text Then


                            DataGridView1.Item(15, r1_nd).Value = 1


                        ElseIf bas41 <> ComboBox5.Text And bas41 = bas42 Then


                            DataGridView1.Item(15, r1_nd).Value = TextBox2.Text.Trim

                        ElseIf bas41 <> ComboBox5.Text And bas41 <> bas42 Then

                            ' The ratio is taken from the debt side first and then from the credit
                            ' side, so when both are positive the credit ratio is the one left in
                            ' the cell; when neither is positive column 15 keeps no value.
                            If bas24f > 0 Then

                                Dim bas24p As Decimal

                                bas24p = bas24f / bas24


                                DataGridView1.Item(15, r1_nd).Value = bas24p.ToString("N4")
                            End If


                            If i2f > 0 Then
                                Dim i2p As Decimal

                                i2p = i2f / i2

                                DataGridView1.Item(15, r1_nd).Value = i2p.ToString("N4")
                            End If

                        Else
                            DataGridView1.Item(15, r1_nd).Value = data_row("daily5")
                        End If
                    End If

                    DataGridView1.Item(16, r1_nd).Value = data_row("bkind")

                    DataGridView1.Rows(r1_nd).Cells("Column19").Value = data_row("daily10")

                    DataGridView1.Rows(r1_nd).Cells("Column17").Value = bab3

                    DataGridView1.Rows(r1_nd).Cells("Column20").Value = data_row("daily13")

                    DataGridView1.Rows(r1_nd).Cells("Column21").Value = data_row("daily1")

                    DataGridView1.Rows(r1_nd).Cells("Column22").Value = data_row("bname")


                    ' Only rows whose checkk result differs from the marker are queued. tsd stores
                    ' grid row indices (r1_nd), not DataSet indices, so the later colouring hits
                    ' the right grid row even after line rows were inserted.
                    If bab3 <> "مطابق" Then

                        tsd.Items.Add(r1_nd)

                    End If

                Else

                    ' Else branch: writes the same main row as above for all remaining kinds, then
                    ' optionally follows it with detail rows.
                    DataGridView1.Rows.Add()
                    r1_nd += 1

                    DataGridView1.Item(0, r1_nd).Value = data_row("dedate")

                    If Convert.ToDouble(ssh3) = 0 Then
                        DataGridView1.Item(1, r1_nd).Value = ""
                    Else
                        DataGridView1.Item(1, r1_nd).Value = Convert.ToDouble(ssh3)
                    End If

                    If Convert.ToDouble(ssh4) = 0 Then
                        DataGridView1.Item(2, r1_nd).Value = ""
                    Else
                        DataGridView1.Item(2, r1_nd).Value = Convert.ToDouble(ssh4)
                    End If

                    DataGridView1.Item(3, r1_nd).Value = data_row("acount1").ToString
                    DataGridView1.Item(4, r1_nd).Value = data_row("declaration").ToString


                    DataGridView1.Item(5, r1_nd).Value = ""


                    DataGridView1.Item(6, r1_nd).Value = ""

                    DataGridView1.Item(7, r1_nd).Value = ""

                    DataGridView1.Item(8, r1_nd).Value = ""

                    DataGridView1.Item(9, r1_nd).Value = ""

                    DataGridView1.Item(10, r1_nd).Value = ""

                    DataGridView1.Item(11, r1_nd).Value = ""

                    DataGridView1.Item(12, r1_nd).Value = ""

                    DataGridView1.Item(13, r1_nd).Value = ""


                    If data_row("daily4").ToString = "" Then
                        DataGridView1.Item(14, r1_nd).Value = bas42
                        DataGridView1.Item(15, r1_nd).Value = 1
                    Else
                        DataGridView1.Item(14, r1_nd).Value = data_row("daily4").ToString

                        If ComboBox5.Text = bas42 Then

                            DataGridView1.Item(15, r1_nd).Value = data_row("daily5").ToString

                        ElseIf bas41 = ComboBox5.Text Then

                            DataGridView1.Item(15, r1_nd).Value = 1

                        ElseIf bas41 <> ComboBox5.Text And bas41 = bas42 Then


                            DataGridView1.Item(15, r1_nd).Value = TextBox2.Text.Trim

                        ElseIf bas41 <> ComboBox5.Text And bas41 <> bas42 Then

                            If bas24f > 0 Then

                                Dim bas24p As Decimal

                                bas24p = bas24f / bas24


                                DataGridView1.Item(15, r1_nd).Value = bas24p.ToString("N4")
                            End If

                            If i2f > 0 Then
                                Dim i2p As Decimal

                                i2p = i2f / i2

                                DataGridView1.Item(15, r1_nd).Value = i2p.ToString("N4")
                            End If
                        Else
                            DataGridView1.Item(15, r1_nd).Value = data_row("daily5")
                        End If
                    End If

                    DataGridView1.Item(16, r1_nd).Value = data_row("bkind")

                    DataGridView1.Rows(r1_nd).Cells("Column19").Value = (data_row("daily10"))

                    DataGridView1.Rows(r1_nd).Cells("Column17").Value = bab3

                    DataGridView1.Rows(r1_nd).Cells("Column20").Value = data_row("daily13")

                    DataGridView1.Rows(r1_nd).Cells("Column21").Value = data_row("daily1")

                    DataGridView1.Rows(r1_nd).Cells("Column22").Value = data_row("bname")

                    If bab3 <> "مطابق" Then

                        tsd.Items.Add(r1_nd)

                    End If


                    ' RadioButton4 adds the invoice lines behind a main row. r1_uoo1 remembers the
                    ' declaration last expanded, so a run of consecutive rows sharing one
                    ' declaration expands only once; declarations A, A, B, A expand at the first,
                    ' third and fourth row. r1_uoo1 is a shared field and is not reset in this
                    ' handler, so its value carries over between runs.
                    If RadioButton4.Checked = True Then


                        tso2 = data_row("declaration")

                        If tso2 <> r1_uoo1 Then

                            r1_uoo1 = tso2

                            ' Each pair of kinds reads its own line table by bnumber: these two
                            ' read bill, the next two bill2, and the two return pairs bill3 and
                            ' bill4. The number comes from Modify_num(rka_ra), with a Nothing
                            ' result replaced by an empty string.
                            If rka_na = "شراء آجل" Or rka_na = "شراء نقدي" Then

                                ' strSQL101, data_adapter101, data_set101, kk101 and data_row101
                                ' are shared fields reused by every line lookup, so each lookup
                                ' overwrites what the previous one left in them.
                                strSQL101 = "select * from bill WHERE bnumber = @bnumber "
                                data_adapter101 = New SqlClient.SqlDataAdapter(strSQL101, CSUD)
                                data_adapter101.SelectCommand.Parameters.AddWithValue("@bnumber", If(Modify_num(rka_ra), ""))
                                data_set101 = New DataSet
                                data_adapter101.Fill(data_set101)
                                kk101 = data_set101.Tables(0).Rows.Count - 1

                                ' One grid row per invoice line. Columns 4 to 9 copy material,
                                ' amo, ppu3, unite, bill5 and bill6 unchanged; only the unit
                                ' price, discount, net and total columns are rescaled with the
                                ' parent row's daily4 case.
                                For i101 As Integer = 0 To kk101


                                    data_row101 = data_set101.Tables(0).Rows(i101)
                                    DataGridView1.Rows.Add()
                                    r1_nd += 1
                                    DataGridView1.Item(0, r1_nd).Value = ""
                                    DataGridView1.Item(1, r1_nd).Value = ""
                                    DataGridView1.Item(2, r1_nd).Value = ""
                                    DataGridView1.Item(3, r1_nd).Value = ""
                                    DataGridView1.Item(4, r1_nd).Value = data_row101("material")
                                    DataGridView1.Item(5, r1_nd).Value = data_row101("amo")

                                    DataGridView1.Item(6, r1_nd).Value = data_row101("ppu3")

                                    DataGridView1.Item(7, r1_nd).Value = data_row101("unite")
                                    DataGridView1.Item(8, r1_nd).Value = data_row101("bill5")
                                    DataGridView1.Item(9, r1_nd).Value = data_row101("bill6")

                                    Dim op As Decimal

                                    ' op keeps the stored ppu for the discount arithmetic, while
                                    ' opc is the rescaled copy shown in column 10, using the same
                                    ' three cases as the row amounts.
                                    op = data_row101("ppu")
                                    opc = op

                                    If bas41 <> ComboBox5.Text And bas41 = bas42 Then

                                        If op > 0 Then


                                            opc = op / Val(TextBox2.Text)

                                        End If

                                    ElseIf bas41 <> ComboBox5.Text And bas41 <> bas42 Then

                                        If op > 0 Then

                                            opc = op * bas51 / Val(TextBox2.Text)

                                        End If

                                    Else
                                        opc = op
                                    End If

                                    DataGridView1.Item(10, r1_nd).Value = opc

                                    Dim disnn As Decimal

                                    disnn = data_row101("discount")


                                    ' diskind selects how discount is read. Kind 0 is an amount
                                    ' spread over amo units, giving a per-unit discount in column
                                    ' 11 and a net unit price in column 12. Example: discount 20,
                                    ' amo 4, ppu 50 gives 5 per unit and 45 net. Both are worked
                                    ' out from the unscaled op and only then rescaled.
                                    If data_row101("diskind") = 0 Then

                                        Dim discony As Decimal
                                        Dim sons As Decimal

                                        discony = disnn / data_row101("amo")

                                        sons = op - discony

                                        If bas41 <> ComboBox5.Text And bas41 = bas42 Then

                                            If discony > 0 Then
                                                discony = discony / Val(TextBox2.Text)
                                            End If

                                        ElseIf bas41 <> ComboBox5.Text And bas41 <> bas42 Then


                                            If discony > 0 Then
                                                discony = discony * bas51 / Val(TextBox2.Text)
                                            End If

                                        End If

                                        DataGridView1.Item(11, r1_nd).Value = discony


                                        If bas41 <> ComboBox5.Text And bas41 = bas42 Then


                                            If sons > 0 Then
                                                sons = sons / Val(TextBox2.Text)
                                            End If

                                        ElseIf bas41 <> ComboBox5.Text And bas41 <> bas42 Then


                                            If sons > 0 Then
                                                sons = sons * bas51 / Val(TextBox2.Text)
                                            End If

                                        End If


                                        DataGridView1.Item(12, r1_nd).Value = sons


                                    ElseIf data_row101("diskind") = 1 Then
                                        ' Kind 1: discount is a percentage of the unit price;
                                        ' column 11 shows the raw figure with a % sign and column
                                        ' 12 the discount per unit, for example 10 on a price of
                                        ' 50 gives 5 before any rescaling.
                                        DataGridView1.Item(11, r1_nd).Value = disnn & "%"
                                        Dim sons As Decimal

                                        sons = (op * disnn) / 100

                                        If bas41 <> ComboBox5.Text And bas41 = bas42 Then


                                            If sons > 0 Then
                                                sons = sons / Val(TextBox2.Text)
                                            End If

                                        ElseIf bas41 <> ComboBox5.Text And bas41 <> bas42 Then


                                            If sons > 0 Then
                                                sons = sons * bas51 / Val(TextBox2.Text)
                                            End If

                                        End If


                                        DataGridView1.Item(12, r1_nd).Value = sons


                                    ElseIf data_row101("diskind") = 2 Then
                                        ' Kind 2: column 12 is the unit price divided by discount,
                                        ' for example 50 with 5 gives 10, and the ÷ sign marks
                                        ' this kind in column 11. A diskind other than 0, 1 or 2
                                        ' leaves columns 11 and 12 empty for that line.
                                        DataGridView1.Item(11, r1_nd).Value = disnn & "÷"
                                        Dim sons As Decimal

                                        sons = op / disnn

                                        If bas41 <> ComboBox5.Text And bas41 = bas42 Then


                                            If sons > 0 Then
                                                sons = sons / Val(TextBox2.Text)
                                            End If

                                        ElseIf bas41 <> ComboBox5.Text And bas41 <> bas42 Then


                                            If sons > 0 Then
                                                sons = sons * bas51 / Val(TextBox2.Text)
                                            End If

                                        End If


                                        DataGridView1.Item(12, r1_nd).Value = sons


                                    End If

                                    Dim totj As Decimal

                                    ' msum is the stored line total, rescaled with the same rule
                                    ' as the other money columns and shown in column 13.
                                    totj = data_row101("msum")

                                    If bas41 <> ComboBox5.Text And bas41 = bas42 Then


                                        If totj > 0 Then
                                            totj = totj / Val(TextBox2.Text)
                                        End If

                                    ElseIf bas41 <> ComboBox5.Text And bas41 <> bas42 Then


                                        If totj > 0 Then
                                            totj = totj * bas51 / Val(TextBox2.Text)
                                        End If

                                    End If
                                    DataGridView1.Item(13, r1_nd).Value = totj
                                    ' Line rows carry no daily4 or factor but repeat the parent's
                                    ' bkind, daily10, daily13, daily1, bname and check result, so
                                    ' every row of an expanded block shows the same identifying
                                    ' values.
                                    DataGridView1.Item(14, r1_nd).Value = ""
                                    DataGridView1.Item(15, r1_nd).Value = ""
                                    DataGridView1.Item(16, r1_nd).Value = data_row("bkind")
                                    DataGridView1.Rows(r1_nd).Cells("Column19").Value = data_row("daily10")
                                    DataGridView1.Rows(r1_nd).Cells("Column17").Value = bab3
                                    DataGridView1.Rows(r1_nd).Cells("Column20").Value = data_row("daily13")
                                    DataGridView1.Rows(r1_nd).Cells("Column21").Value = data_row("daily1")
                                    DataGridView1.Rows(r1_nd).Cells("Column22").Value = data_row("bname")


                                    ' A failed check marks every line row too, so the gold
                                    ' highlight covers the whole expanded block and not just its
                                    ' main row.
                                    If bab3 <> "مطابق" Then

                                        tsd.Items.Add(r1_nd)

                                    End If

                                Next

                                ' After the loop data_row101 holds the last line read, and its
                                ' fdiscount decides whether one extra row shows that amount,
                                ' scaled like the others and negated in column 12. Example:
                                ' fdiscount 30 on a bas42 invoice shown under another ComboBox5
                                ' with TextBox2 2 gives -15.
                                If data_row101("fdiscount") > 0 Then
                                    DataGridView1.Rows.Add()

                                    r1_nd += 1

                                    DataGridView1.Item(0, r1_nd).Value = ""

                                    DataGridView1.Item(1, r1_nd).Value = ""

                                    DataGridView1.Item(2, r1_nd).Value = ""
                                    DataGridView1.Item(3, r1_nd).Value = ""
                                    DataGridView1.Item(4, r1_nd).Value = "الحسم المقطوع"
                                    DataGridView1.Item(5, r1_nd).Value = ""
                                    DataGridView1.Item(6, r1_nd).Value = ""
                                    DataGridView1.Item(7, r1_nd).Value = ""
                                    DataGridView1.Item(8, r1_nd).Value = ""
                                    DataGridView1.Item(9, r1_nd).Value = ""
                                    DataGridView1.Item(10, r1_nd).Value = ""

                                    DataGridView1.Item(11, r1_nd).Value = ""

                                    Dim j1 As Decimal


                                    j1 = data_row101("fdiscount")

                                    If bas41 <> ComboBox5.Text And bas41 = bas42 Then


                                        If j1 > 0 Then
                                            j1 = j1 / Val(TextBox2.Text)
                                        End If

                                    ElseIf bas41 <> ComboBox5.Text And bas41 <> bas42 Then


                                        If j1 > 0 Then
                                            j1 = j1 * bas51 / Val(TextBox2.Text)
                                        End If

                                    End If
                                    DataGridView1.Item(12, r1_nd).Value = j1 * -1

                                    DataGridView1.Item(13, r1_nd).Value = ""
                                    DataGridView1.Item(14, r1_nd).Value = ""
                                    DataGridView1.Item(15, r1_nd).Value = ""
                                    DataGridView1.Item(16, r1_nd).Value = data_row("bkind")
                                    DataGridView1.Rows(r1_nd).Cells("Column19").Value = data_row("daily10")
                                    DataGridView1.Rows(r1_nd).Cells("Column17").Value = bab3
                                    DataGridView1.Rows(r1_nd).Cells("Column20").Value = data_row("daily13")
                                    DataGridView1.Rows(r1_nd).Cells("Column21").Value = data_row("daily1")
                                    DataGridView1.Rows(r1_nd).Cells("Column22").Value = data_row("bname")


                                    If bab3 <> "مطابق" Then

                                        tsd.Items.Add(r1_nd)

                                    End If
                                End If

                            ElseIf rka_na = "مبيع آجل" Or rka_na = "مبيع نقدي" Then

                                ' For the sales kinds, a declaration whose first 23 characters
                                ' equal a fixed Arabic phrase skips the line lookup by jumping to
                                ' fe55. A declaration shorter than 23 characters makes Substring
                                ' throw; the empty Catch absorbs that and the lookup goes ahead.
                                tso2 = data_row("declaration")

                                Try
                                    tso2 = tso2.Substring(0, 23)
                                    If tso2 = "تسديد قيمة فاتورة نقدية" Then
                                        GoTo fe55
                                    End If

                                Catch ex As Exception

                                End Try

                                ' bill2 lines differ from bill lines: op itself is rescaled and
                                ' shown, a kind 0 discount is shown as the rescaled stored amount,
                                ' and column 12 comes from the stored sum3 rather than being
                                ' worked out from the price.
                                strSQL101 = "select * from bill2 WHERE bnumber = @bnumber "
                                data_adapter101 = New SqlClient.SqlDataAdapter(strSQL101, CSUD)
                                data_adapter101.SelectCommand.Parameters.AddWithValue("@bnumber", If(Modify_num(rka_ra), ""))
                                data_set101 = New DataSet
                                data_adapter101.Fill(data_set101)
                                kk101 = data_set101.Tables(0).Rows.Count - 1


                                For i101 As Integer = 0 To kk101


                                    data_row101 = data_set101.Tables(0).Rows(i101)
                                    DataGridView1.Rows.Add()
                                    r1_nd += 1
                                    DataGridView1.Item(0, r1_nd).Value = ""
                                    DataGridView1.Item(1, r1_nd).Value = ""
                                    DataGridView1.Item(2, r1_nd).Value = ""
                                    DataGridView1.Item(3, r1_nd).Value = ""
                                    DataGridView1.Item(4, r1_nd).Value = data_row101("material")
                                    DataGridView1.Item(5, r1_nd).Value = data_row101("amo")

                                    DataGridView1.Item(6, r1_nd).Value = data_row101("ppu3")

                                    DataGridView1.Item(7, r1_nd).Value = data_row101("unite")
                                    DataGridView1.Item(8, r1_nd).Value = data_row101("bill5")
                                    DataGridView1.Item(9, r1_nd).Value = data_row101("bill6")

                                    Dim op As Decimal
                                    op = data_row101("ppu")


                                    If bas41 <> ComboBox5.Text And bas41 = bas42 Then

                                        If op > 0 Then


                                            op = op / Val(TextBox2.Text)

                                        End If

                                    ElseIf bas41 <> ComboBox5.Text And bas41 <> bas42 Then

                                        If op > 0 Then


                                            op = op * bas51 / Val(TextBox2.Text)

                                        End If

                                    End If

                                    DataGridView1.Item(10, r1_nd).Value = op

                                    Dim disnn As Decimal
                                    disnn = data_row101("discount")


                                    ' Only kind 0 rescales the discount; kinds 1 and 2 just label
                                    ' the raw figure with % or ÷, and no per-unit amount is
                                    ' derived for any kind in this table.
                                    If data_row101("diskind") = 0 Then


                                        If bas41 <> ComboBox5.Text And bas41 = bas42 Then

                                            If disnn > 0 Then
                                                disnn = disnn / Val(TextBox2.Text)
                                            End If

                                        ElseIf bas41 <> ComboBox5.Text And bas41 <> bas42 Then

                                            If disnn > 0 Then
                                                disnn = disnn * bas51 / Val(TextBox2.Text)
                                            End If

                                        End If

                                        DataGridView1.Item(11, r1_nd).Value = disnn

                                    ElseIf data_row101("diskind") = 1 Then
                                        DataGridView1.Item(11, r1_nd).Value = disnn & "%"
                                    ElseIf data_row101("diskind") = 2 Then
                                        DataGridView1.Item(11, r1_nd).Value = disnn & "÷"
                                    End If

                                    Dim sons As Decimal

                                    ' sum3 is taken from the line as stored and only rescaled,
                                    ' independent of diskind.
                                    sons = data_row101("sum3")

                                    If bas41 <> ComboBox5.Text And bas41 = bas42 Then

                                        If sons > 0 Then
                                            sons = sons / Val(TextBox2.Text)
                                        End If

                                    ElseIf bas41 <> ComboBox5.Text And bas41 <> bas42 Then

                                        If sons > 0 Then
                                            sons = sons * bas51 / Val(TextBox2.Text)
                                        End If

                                    End If

                                    DataGridView1.Item(12, r1_nd).Value = sons


                                    Dim totj As Decimal

                                    totj = data_row101("msum")

                                    If bas41 <> ComboBox5.Text And bas41 = bas42 Then


                                        If totj > 0 Then
                                            totj = totj / Val(TextBox2.Text)
                                        End If

                                    ElseIf bas41 <> ComboBox5.Text And bas41 <> bas42 Then


                                        If totj > 0 Then
                                            totj = totj * bas51 / Val(TextBox2.Text)
                                        End If

                                    End If

                                    DataGridView1.Item(13, r1_nd).Value = totj

                                    DataGridView1.Item(14, r1_nd).Value = ""
                                    DataGridView1.Item(15, r1_nd).Value = ""
                                    DataGridView1.Item(16, r1_nd).Value = data_row("bkind")
                                    DataGridView1.Rows(r1_nd).Cells("Column19").Value = data_row("daily10")
                                    DataGridView1.Rows(r1_nd).Cells("Column17").Value = bab3
                                    DataGridView1.Rows(r1_nd).Cells("Column20").Value = data_row("daily13")
                                    DataGridView1.Rows(r1_nd).Cells("Column21").Value = data_row("daily1")
                                    DataGridView1.Rows(r1_nd).Cells("Column22").Value = data_row("bname")


                                    If bab3 <> "مطابق" Then

                                        tsd.Items.Add(r1_nd)

                                    End If

                                Next

                                ' Same flat-discount row as for bill, read from the last bill2
                                ' line and shown negated in column 12.
                                If data_row101("fdiscount") > 0 Then
                                    DataGridView1.Rows.Add()

                                    r1_nd += 1

                                    DataGridView1.Item(0, r1_nd).Value = ""

                                    DataGridView1.Item(1, r1_nd).Value = ""

                                    DataGridView1.Item(2, r1_nd).Value = ""
                                    DataGridView1.Item(3, r1_nd).Value = ""
                                    DataGridView1.Item(4, r1_nd).Value = "الحسم المقطوع"
                                    DataGridView1.Item(5, r1_nd).Value = ""
                                    DataGridView1.Item(6, r1_nd).Value = ""
                                    DataGridView1.Item(7, r1_nd).Value = ""
                                    DataGridView1.Item(8, r1_nd).Value = ""
                                    DataGridView1.Item(9, r1_nd).Value = ""
                                    DataGridView1.Item(10, r1_nd).Value = ""

                                    DataGridView1.Item(11, r1_nd).Value = ""

                                    Dim j1 As Decimal


                                    j1 = data_row101("fdiscount")

                                    If bas41 <> ComboBox5.Text And bas41 = bas42 Then


                                        If j1 > 0 Then
                                            j1 = j1 / Val(TextBox2.Text)
                                        End If

                                    ElseIf bas41 <> ComboBox5.Text And bas41 <> bas42 Then


                                        If j1 > 0 Then
                                            j1 = j1 * bas51 / Val(TextBox2.Text)
                                        End If

                                    End If
                                    DataGridView1.Item(12, r1_nd).Value = j1 * -1
                                    DataGridView1.Item(13, r1_nd).Value = ""
                                    DataGridView1.Item(14, r1_nd).Value = ""
                                    DataGridView1.Item(15, r1_nd).Value = ""

                                    DataGridView1.Item(16, r1_nd).Value = data_row("bkind")
                                    DataGridView1.Rows(r1_nd).Cells("Column19").Value = data_row("daily10")
                                    DataGridView1.Rows(r1_nd).Cells("Column17").Value = bab3
                                    DataGridView1.Rows(r1_nd).Cells("Column20").Value = data_row("daily13")
                                    DataGridView1.Rows(r1_nd).Cells("Column21").Value = data_row("daily1")

                                    DataGridView1.Rows(r1_nd).Cells("Column22").Value = data_row("bname")

                                    If bab3 <> "مطابق" Then

                                        tsd.Items.Add(r1_nd)

                                    End If
                                End If

                            ElseIf rka_na = "مرتجع مبيع نقدي" Or rka_na = "مرتجع مبيع آجل" Then

                                ' bill3 lines follow the bill layout: opc is the price shown,
                                ' while the discount and net figures are derived from the unscaled
                                ' op and rescaled afterwards.
                                strSQL101 = "select * from bill3 WHERE bnumber = @bnumber "

                                data_adapter101 = New SqlClient.SqlDataAdapter(strSQL101, CSUD)
                                data_adapter101.SelectCommand.Parameters.AddWithValue("@bnumber", If(Modify_num(rka_ra), ""))
                                data_set101 = New DataSet
                                data_adapter101.Fill(data_set101)
                                kk101 = data_set101.Tables(0).Rows.Count - 1

                                For i101 As Integer = 0 To kk101


                                    data_row101 = data_set101.Tables(0).Rows(i101)
                                    DataGridView1.Rows.Add()
                                    r1_nd += 1
                                    DataGridView1.Item(0, r1_nd).Value = ""
                                    DataGridView1.Item(1, r1_nd).Value = ""
                                    DataGridView1.Item(2, r1_nd).Value = ""
                                    DataGridView1.Item(3, r1_nd).Value = ""
                                    DataGridView1.Item(4, r1_nd).Value = data_row101("material")
                                    DataGridView1.Item(5, r1_nd).Value = data_row101("amo")
                                    DataGridView1.Item(6, r1_nd).Value = data_row101("ppu3")
                                    DataGridView1.Item(7, r1_nd).Value = data_row101("unite")
                                    DataGridView1.Item(8, r1_nd).Value = data_row101("bill5")
                                    DataGridView1.Item(9, r1_nd).Value = data_row101("bill6")

                                    Dim op As Decimal

                                    op = data_row101("ppu")
                                    opc = op

                                    If bas41 <> ComboBox5.Text And bas41 = bas42 Then

                                        If op > 0 Then


                                            opc = op / Val(TextBox2.Text)

                                        End If

                                    ElseIf bas41 <> ComboBox5.Text And bas41 <> bas42 Then

                                        If op > 0 Then


                                            opc = op * bas51 / Val(TextBox2.Text)

                                        End If

                                    Else
                                        opc = op
                                    End If

                                    DataGridView1.Item(10, r1_nd).Value = opc

                                    Dim disnn As Decimal

                                    disnn = data_row101("discount")


                                    If data_row101("diskind") = 0 Then

                                        Dim discony As Decimal
                                        Dim sons As Decimal

                                        ' Same per-unit split as for bill lines: discount divided
                                        ' by amo, then subtracted from the unscaled unit price.
                                        discony = disnn / data_row101("amo")

                                        sons = op - discony

                                        If bas41 <> ComboBox5.Text And bas41 = bas42 Then

                                            If discony > 0 Then
                                                discony = discony / Val(TextBox2.Text)
                                            End If

                                        ElseIf bas41 <> ComboBox5.Text And bas41 <> bas42 Then


                                            If discony > 0 Then
                                                discony = discony * bas51 / Val(TextBox2.Text)
                                            End If

                                        End If

                                        DataGridView1.Item(11, r1_nd).Value = discony


                                        If bas41 <> ComboBox5.Text And bas41 = bas42 Then


                                            If sons > 0 Then
                                                sons = sons / Val(TextBox2.Text)
                                            End If

                                        ElseIf bas41 <> ComboBox5.Text And bas41 <> bas42 Then


                                            If sons > 0 Then
                                                sons = sons * bas51 / Val(TextBox2.Text)
                                            End If

                                        End If


                                        DataGridView1.Item(12, r1_nd).Value = sons


                                    ElseIf data_row101("diskind") = 1 Then
                                        DataGridView1.Item(11, r1_nd).Value = disnn & "%"
                                        Dim sons As Decimal

                                        sons = (op * disnn) / 100

                                        If bas41 <> ComboBox5.Text And bas41 = bas42 Then


                                            If sons > 0 Then
                                                sons = sons / Val(TextBox2.Text)
                                            End If

                                        ElseIf bas41 <> ComboBox5.Text And bas41 <> bas42 Then


                                            If sons > 0 Then
                                                sons = sons * bas51 / Val(TextBox2.Text)
                                            End If

                                        End If


                                        DataGridView1.Item(12, r1_nd).Value = sons

                                    ElseIf data_row101("diskind") = 2 Then
                                        DataGridView1.Item(11, r1_nd).Value = disnn & "÷"
                                        Dim sons As Decimal

                                        sons = op / disnn

                                        If bas41 <> ComboBox5.Text And bas41 = bas42 Then


                                            If sons > 0 Then
                                                sons = sons / Val(TextBox2.Text)
                                            End If

                                        ElseIf bas41 <> ComboBox5.Text And bas41 <> bas42 Then


                                            If sons > 0 Then
                                                sons = sons * bas51 / Val(TextBox2.Text)
                                            End If

                                        End If


                                        DataGridView1.Item(12, r1_nd).Value = sons
                                    End If
                                    Dim totj As Decimal

                                    totj = data_row101("msum")

                                    If bas41 <> ComboBox5.Text And bas41 = bas42 Then


                                        If totj > 0 Then
                                            totj = totj / Val(TextBox2.Text)
                                        End If

                                    ElseIf bas41 <> ComboBox5.Text And bas41 <> bas42 Then


                                        If totj > 0 Then
                                            totj = totj * bas51 / Val(TextBox2.Text)
                                        End If

                                    End If
                                    DataGridView1.Item(13, r1_nd).Value = totj

                                    DataGridView1.Item(14, r1_nd).Value = ""
                                    DataGridView1.Item(15, r1_nd).Value = ""
                                    DataGridView1.Item(16, r1_nd).Value = data_row("bkind")
                                    DataGridView1.Rows(r1_nd).Cells("Column19").Value = data_row("daily10")
                                    DataGridView1.Rows(r1_nd).Cells("Column17").Value = bab3
                                    DataGridView1.Rows(r1_nd).Cells("Column20").Value = data_row("daily13")
                                    DataGridView1.Rows(r1_nd).Cells("Column21").Value = data_row("daily1")

                                    DataGridView1.Rows(r1_nd).Cells("Column22").Value = data_row("bname")


                                    If bab3 <> "مطابق" Then

                                        tsd.Items.Add(r1_nd)

                                    End If

                                Next

                                ' The flat discount of the last bill3 line gets its own row,
                                ' scaled with the parent's case and negated.
                                If data_row101("fdiscount") > 0 Then
                                    DataGridView1.Rows.Add()

                                    r1_nd += 1

                                    DataGridView1.Item(0, r1_nd).Value = ""

                                    DataGridView1.Item(1, r1_nd).Value = ""

                                    DataGridView1.Item(2, r1_nd).Value = ""
                                    DataGridView1.Item(3, r1_nd).Value = ""
                                    DataGridView1.Item(4, r1_nd).Value = "الحسم المقطوع"
                                    DataGridView1.Item(5, r1_nd).Value = ""
                                    DataGridView1.Item(6, r1_nd).Value = ""
                                    DataGridView1.Item(7, r1_nd).Value = ""
                                    DataGridView1.Item(8, r1_nd).Value = ""
                                    DataGridView1.Item(9, r1_nd).Value = ""
                                    DataGridView1.Item(10, r1_nd).Value = ""


                                    DataGridView1.Item(11, r1_nd).Value = ""

                                    Dim j1 As Decimal

                                    j1 = data_row101("fdiscount")

                                    If bas41 <> ComboBox5.Text And bas41 = bas42 Then


                                        If j1 > 0 Then
                                            j1 = j1 / Val(TextBox2.Text)
                                        End If

                                    ElseIf bas41 <> ComboBox5.Text And bas41 <> bas42 Then


                                        If j1 > 0 Then
                                            j1 = j1 * bas51 / Val(TextBox2.Text)
                                        End If

                                    End If
                                    DataGridView1.Item(12, r1_nd).Value = j1 * -1

                                    DataGridView1.Item(13, r1_nd).Value = ""
                                    DataGridView1.Item(14, r1_nd).Value = ""
                                    DataGridView1.Item(15, r1_nd).Value = ""
                                    DataGridView1.Item(16, r1_nd).Value = data_row("bkind")

                                    DataGridView1.Rows(r1_nd).Cells("Column19").Value = data_row("daily10")
                                    DataGridView1.Rows(r1_nd).Cells("Column17").Value = bab3
                                    DataGridView1.Rows(r1_nd).Cells("Column20").Value = data_row("daily13")
                                    DataGridView1.Rows(r1_nd).Cells("Column21").Value = data_row("daily1")

                                    DataGridView1.Rows(r1_nd).Cells("Column22").Value = data_row("bname")


                                    If bab3 <> "مطابق" Then

                                        tsd.Items.Add(r1_nd)

                                    End If
                                End If

                            ElseIf rka_na = "مرتجع شراء آجل" Or rka_na = "مرتجع شراء نقدي" Then

                                ' bill4 lines use the same layout and diskind rules as bill and
                                ' bill3, keyed on the same Modify_num(rka_ra) number.
                                strSQL101 = "select * from bill4 WHERE bnumber = @bnumber "
                                data_adapter101 = New SqlClient.SqlDataAdapter(strSQL101, CSUD)
                                data_adapter101.SelectCommand.Parameters.AddWithValue("@bnumber", If(Modify_num(rka_ra), ""))
                                data_set101 = New DataSet
                                data_adapter101.Fill(data_set101)
                                kk101 = data_set101.Tables(0).Rows.Count - 1

                                For i101 As Integer = 0 To kk101


                                    data_row101 = data_set101.Tables(0).Rows(i101)
                                    DataGridView1.Rows.Add()
                                    r1_nd += 1
                                    DataGridView1.Item(0, r1_nd).Value = ""
                                    DataGridView1.Item(1, r1_nd).Value = ""
                                    DataGridView1.Item(2, r1_nd).Value = ""
                                    DataGridView1.Item(3, r1_nd).Value = ""
                                    DataGridView1.Item(4, r1_nd).Value = data_row101("material")
                                    DataGridView1.Item(5, r1_nd).Value = data_row101("amo")

                                    DataGridView1.Item(6, r1_nd).Value = data_row101("ppu3")
                                    DataGridView1.Item(7, r1_nd).Value = data_row101("unite")
                                    DataGridView1.Item(8, r1_nd).Value = data_row101("bill5")
                                    DataGridView1.Item(9, r1_nd).Value = data_row101("bill6")

                                    Dim op As Decimal

                                    op = data_row101("ppu")
                                    opc = op

                                    If bas41 <> ComboBox5.Text And bas41 = bas42 Then

                                        If op > 0 Then


                                            opc = op / Val(TextBox2.Text)

                                        End If

                                    ElseIf bas41 <> ComboBox5.Text And bas41 <> bas42 Then

                                        If op > 0 Then


                                            opc = op * bas51 / Val(TextBox2.Text)

                                        End If

                                    Else
                                        opc = op
                                    End If

                                    DataGridView1.Item(10, r1_nd).Value = opc

                                    Dim disnn As Decimal
                                    disnn = data_row101("discount")


                                    ' Kind 0 here again yields a per-unit discount and a net unit
                                    ' price, both from the unscaled op.
                                    If data_row101("diskind") = 0 Then

                                        Dim discony As Decimal
                                        Dim sons As Decimal

                                        discony = disnn / data_row101("amo")

                                        sons = op - discony

                                        If bas41 <> ComboBox5.Text And bas41 = bas42 Then

                                            If discony > 0 Then
                                                discony = discony / Val(TextBox2.Text)
                                            End If

                                        ElseIf bas41 <> ComboBox5.Text And bas41 <> bas42 Then


                                            If discony > 0 Then
                                                discony = discony * bas51 / Val(TextBox2.Text)
                                            End If

                                        End If

                                        DataGridView1.Item(11, r1_nd).Value = discony


                                        If bas41 <> ComboBox5.Text And bas41 = bas42 Then


                                            If sons > 0 Then
                                                sons = sons / Val(TextBox2.Text)
                                            End If

                                        ElseIf bas41 <> ComboBox5.Text And bas41 <> bas42 Then


                                            If sons > 0 Then
                                                sons = sons * bas51 / Val(TextBox2.Text)
                                            End If

                                        End If


                                        DataGridView1.Item(12, r1_nd).Value = sons

                                    ElseIf data_row101("diskind") = 1 Then
                                        DataGridView1.Item(11, r1_nd).Value = disnn & "%"
                                        Dim sons As Decimal

                                        sons = (op * disnn) / 100

                                        If bas41 <> ComboBox5.Text And bas41 = bas42 Then


                                            If sons > 0 Then
                                                sons = sons / Val(TextBox2.Text)
                                            End If

                                        ElseIf bas41 <> ComboBox5.Text And bas41 <> bas42 Then


                                            If sons > 0 Then
                                                sons = sons * bas51 / Val(TextBox2.Text)
                                            End If

                                        End If


                                        DataGridView1.Item(12, r1_nd).Value = sons

                                    ElseIf data_row101("diskind") = 2 Then
                                        DataGridView1.Item(11, r1_nd).Value = disnn & "÷"
                                        Dim sons As Decimal

                                        sons = op / disnn

                                        If bas41 <> ComboBox5.Text And bas41 = bas42 Then


                                            If sons > 0 Then
                                                sons = sons / Val(TextBox2.Text)
                                            End If

                                        ElseIf bas41 <> ComboBox5.Text And bas41 <> bas42 Then


                                            If sons > 0 Then
                                                sons = sons * bas51 / Val(TextBox2.Text)
                                            End If

                                        End If


                                        DataGridView1.Item(12, r1_nd).Value = sons
                                    End If
                                    Dim totj As Decimal

                                    totj = data_row101("msum")


                                    If bas41 <> ComboBox5.Text And bas41 = bas42 Then


                                        If totj > 0 Then
                                            totj = totj / Val(TextBox2.Text)
                                        End If

                                    ElseIf bas41 <> ComboBox5.Text And bas41 <> bas42 Then


                                        If totj > 0 Then
                                            totj = totj * bas51 / Val(TextBox2.Text)
                                        End If

                                    End If
                                    DataGridView1.Item(13, r1_nd).Value = totj
                                    DataGridView1.Item(14, r1_nd).Value = ""
                                    DataGridView1.Item(15, r1_nd).Value = ""
                                    DataGridView1.Item(16, r1_nd).Value = data_row("bkind")

                                    DataGridView1.Rows(r1_nd).Cells("Column19").Value = data_row("daily10")
                                    DataGridView1.Rows(r1_nd).Cells("Column17").Value = bab3
                                    DataGridView1.Rows(r1_nd).Cells("Column20").Value = data_row("daily13")

                                    DataGridView1.Rows(r1_nd).Cells("Column21").Value = data_row("daily1")

                                    DataGridView1.Rows(r1_nd).Cells("Column22").Value = data_row("bname")

                                    If bab3 <> "مطابق" Then

                                        tsd.Items.Add(r1_nd)

                                    End If

                                Next

                                ' The closing flat-discount row for bill4, built the same way as
                                ' for the other line tables.
                                If data_row101("fdiscount") > 0 Then
                                    DataGridView1.Rows.Add()

                                    r1_nd += 1

                                    DataGridView1.Item(0, r1_nd).Value = ""

                                    DataGridView1.Item(1, r1_nd).Value = ""

                                    DataGridView1.Item(2, r1_nd).Value = ""
                                    DataGridView1.Item(3, r1_nd).Value = ""
                                    DataGridView1.Item(4, r1_nd).Value = "الحسم المقطوع"
                                    DataGridView1.Item(5, r1_nd).Value = ""
                                    DataGridView1.Item(6, r1_nd).Value = ""
                                    DataGridView1.Item(7, r1_nd).Value = ""
                                    DataGridView1.Item(8, r1_nd).Value = ""
                                    DataGridView1.Item(9, r1_nd).Value = ""
                                    DataGridView1.Item(10, r1_nd).Value = ""

                                    DataGridView1.Item(11, r1_nd).Value = ""

                                    Dim j1 As Decimal
                                    j1 = data_row101("fdiscount")

                                    If bas41 <> ComboBox5.Text And bas41 = bas42 Then

                                        If j1 > 0 Then
                                            j1 = j1 / Val(TextBox2.Text)
                                        End If

                                    ElseIf bas41 <> ComboBox5.Text And bas41 <> bas42 Then


                                        If j1 > 0 Then
                                            j1 = j1 * bas51 / Val(TextBox2.Text)
                                        End If

                                    End If
                                    DataGridView1.Item(12, r1_nd).Value = j1 * -1

                                    DataGridView1.Item(13, r1_nd).Value = ""
                                    DataGridView1.Item(14, r1_nd).Value = ""
                                    DataGridView1.Item(15, r1_nd).Value = ""
                                    DataGridView1.Item(16, r1_nd).Value = data_row("bkind")

                                    DataGridView1.Rows(r1_nd).Cells("Column19").Value = data_row("daily10")
                                    DataGridView1.Rows(r1_nd).Cells("Column17").Value = bab3
                                    DataGridView1.Rows(r1_nd).Cells("Column20").Value = data_row("daily13")
                                    DataGridView1.Rows(r1_nd).Cells("Column21").Value = data_row("daily1")

                                    DataGridView1.Rows(r1_nd).Cells("Column22").Value = data_row("bname")


                                    If bab3 <> "مطابق" Then

                                        tsd.Items.Add(r1_nd)

                                    End If
                                End If

                            ElseIf rka_na = "فاتورة تصنيع" Then


                            ElseIf rka_na = "طلبيات" Then

                            ElseIf rka_na = "استيراد" Then


                            End If
                        End If


                    End If
' Target of the sales-declaration skip: the main row written above stays in the grid, only its
' line lookup is bypassed.
fe55:
                End If


                br3 = 15

                ' Group check, CheckBox1 only. It reads Column2, Column12 and Column14 of grid row
                ' fals_fat and builds up runs of consecutive rows sharing one Column14 value. When
                ' that value changes and the run's Column2 and Column12 sums differ, the run's
                ' rows, counted back from fals_fat, go to tsd2 for BlueViolet.
                If CheckBox1.Checked = True Then
                    ' The first row opens the first run: daset remembers its Column14 value, dd1
                    ' and dd2 start from its two amounts and dcount from 1.
                    If fals_fat = 0 Then
                        i222 = Val(DataGridView1.Rows(fals_fat).Cells("Column2").Value)
                        m222 = Val(DataGridView1.Rows(fals_fat).Cells("Column12").Value)
                        sino = DataGridView1.Rows(fals_fat).Cells("Column14").Value
                        daset = sino

                        dd1 = i222
                        dd2 = m222

                        dcount = 1

                    Else

                        i222 = Val(DataGridView1.Rows(fals_fat).Cells("Column2").Value)
                        m222 = Val(DataGridView1.Rows(fals_fat).Cells("Column12").Value)
                        sino = DataGridView1.Rows(fals_fat).Cells("Column14").Value


                        ' Same Column14 as the open run, so its amounts are added to the run's
                        ' sums and the row count grows.
                        If daset = sino Then

                            dd1 = dd1 + i222
                            dd2 = dd2 + m222

                            dcount += 1


                        ElseIf dd1 = dd2 Then

                            ' The run just closed balances, so nothing is queued and a new run
                            ' starts from this row alone.
                            dd1 = 0.0
                            dd2 = 0.0
                            dcount = 0

                            dd1 = dd1 + i222
                            dd2 = dd2 + m222

                            dcount += 1

                            daset = sino

                        Else

                            ' The closed run does not balance, so its dcount rows before fals_fat
                            ' are queued. Example: rows 0 and 1 with "A", Column2 100 and 0,
                            ' Column12 0 and 90, then row 2 with "B": 100 differs from 90, so
                            ' indices 1 and 0 go to tsd2 and row 2 opens a new run.
                            For i101 As Integer = 1 To dcount
                                tsd2.Items.Add(fals_fat - i101)

                            Next

                            dd1 = 0.0
                            dd2 = 0.0
                            dcount = 0

                            dd1 = dd1 + i222
                            dd2 = dd2 + m222

                            dcount += 1

                            daset = sino

                        End If
                    End If
                End If
            Next


            ' RadioButton5 hides the line-detail columns. Otherwise a fixed set is shown and
            ' CheckedListBox1 items 1 to 4 each toggle their own columns; item 0 is not consulted
            ' here.
            If RadioButton5.Checked = True Then
                Column6.Visible = False
                Column16.Visible = False
                Column3.Visible = False

                Column4.Visible = False
                Column5.Visible = False

                Column11.Visible = False
                Column9.Visible = False
                Column7.Visible = False
                Column10.Visible = False
                Column8.Visible = False
                Column15.Visible = False
            Else
                Column6.Visible = True
                Column3.Visible = True
                Column11.Visible = True

                Column7.Visible = True
                Column10.Visible = True

                For iss As Integer = 0 To CheckedListBox1.Items.Count - 1
                    If CheckedListBox1.GetItemChecked(1) = True Then
                        Column16.Visible = True
                    Else
                        Column16.Visible = False
                    End If
                    If CheckedListBox1.GetItemChecked(2) = True Then
                        Column4.Visible = True
                        Column5.Visible = True

                    Else
                        Column4.Visible = False
                        Column5.Visible = False

                    End If
                    If CheckedListBox1.GetItemChecked(3) = True Then
                        Column9.Visible = True

                    Else
                        Column9.Visible = False
                    End If
                    If CheckedListBox1.GetItemChecked(4) = True Then
                        Column8.Visible = True
                        Column15.Visible = True
                    Else
                        Column8.Visible = False
                        Column15.Visible = False
                    End If
                Next
            End If


            ' Totals are read back from grid columns 1 and 2 of rows 0 to r1_nd. Line and
            ' flat-discount rows have blank cells there, which Val reads as 0, so only the main
            ' rows add to the sums.
            Dim dfo As Decimal = 0.0
            Dim dfo2 As Decimal = 0.0

            For ik As Integer = 0 To r1_nd


                dfo = Convert.ToDouble(dfo) + Val(DataGridView1.Item(1, ik).Value)
                dfo2 = Convert.ToDouble(dfo2) + Val(DataGridView1.Item(2, ik).Value)

            Next
            ' The sums are shown rounded through countn, like the row cells.
            Label21.Text = Convert.ToDouble(dfo.ToString(countn))
            Label25.Text = Convert.ToDouble(dfo2.ToString(countn))

            ' camount, a shared field, is the net of the two sums, and its sign decides which side
            ' shows the difference. Example: 700 and 400 give 300, so Label27 shows 300, Label23
            ' 0, and Label6 and Label5 both read 700. Either way both totals equal the larger sum,
            ' up to countn rounding.
            camount = dfo - dfo2

            If camount > 0 Then
                Label23.Text = 0
                Label27.Text = Convert.ToDouble(camount.ToString(countn))
            ElseIf camount < 0 Then

                dfo = camount
                dfo = Math.Abs(dfo)
                Label23.Text = Convert.ToDouble(dfo.ToString(countn))
                Label27.Text = 0
            ElseIf camount = 0 Then
                Label23.Text = 0
                Label27.Text = 0

            End If

            Label6.Text = Convert.ToDouble(Label21.Text.Trim) + Convert.ToDouble(Label23.Text.Trim)
            Label5.Text = Convert.ToDouble(Label25.Text.Trim) + Convert.ToDouble(Label27.Text.Trim)

            ' Row colouring and numbering run first and the highlight colours are set after them,
            ' so the BlueViolet and gold back colours are the last ones written; gold goes on
            ' after BlueViolet, so a row in both lists ends up gold.
            coloring_rows_DataGridView(DataGridView1)

            Call AutoNumberDataGridRows(DataGridView1)

            If CheckBox1.Checked = True Then

                If tsd2.Items.Count > 0 Then
                    For is1 As Integer = 0 To tsd2.Items.Count - 1


                        ' tsd2 items are the row indices added as numbers; they are converted back
                        ' to Integer on assignment and used directly as grid row positions.
                        itemnum = tsd2.Items(is1)
                        DataGridView1.Rows(itemnum).DefaultCellStyle.BackColor = Color.BlueViolet


                    Next
                End If
                If tsd.Items.Count > 0 Then
                    For is1 As Integer = 0 To tsd.Items.Count - 1


                        itemnum = tsd.Items(is1)
                        DataGridView1.Rows(itemnum).DefaultCellStyle.BackColor = Color.Gold


                    Next
                End If
            End If
            ' Normal end of the run; the Finally block still resets the cursor and the bar.
            Exit Sub
        Catch ex As Exception
            ' Style 48 shows the exclamation icon. The message is the exception's own text, and
            ' the Finally block runs after the box is closed.
            MsgBox(ex.Message, 48 + 0, "DorroRio - R1205")
            Me.Cursor = Cursors.Default
            Exit Sub

        Finally
            Me.Cursor = Cursors.Default
            ProgressBar1.Value = 0
        End Try
    End Sub

End Class
