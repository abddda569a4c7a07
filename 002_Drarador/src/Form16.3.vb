' Builds a filtered account statement into DataGridView1 and the total labels of Form16.
' new_acounts packs the three account filters so the non-empty ones come first. It resolves the
' table to read through Modify_table, either directly or after a lookup in treetable, and can take
' an opening balance from prev. It then picks one SELECT text from a grid of cases: user
' restriction, the ComboBox5 filter, the three radio buttons, vew_ch and the number of filters. It
' fills a DataSet and walks the rows in date order with a running balance, then adds the opening
' balance to one side's total and shows the net on the smaller side so both sides balance. The
' grid index rer, the progress value ppr and the opening balance camount1 are form-level state
' shared with the rest of the class.
Imports System.Data.SqlClient
Imports System.IO.Ports
Imports System.Drawing.Printing
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports JbsaPrintDataGridView

Partial Public Class Form16
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Appends one grid row per matching record and does not clear DataGridView1, so the caller
    ''' decides whether rows from an earlier call stay. The names argument is rewritten below into
    ''' the table name used in every FROM clause. On the paths that rewrite it, the result is also
    ''' kept in tab_n.
    ''' </summary>
    Sub new_acounts(names As String, tname As String)
        Dim das2 As New DataSet, strSQL As String
        Try

            ' The three combo boxes hold up to three values that are matched against acunt1. The
            ' If chain below shifts non-empty entries to the front: ("A","","C") becomes
            ' ("A","C",""), ("","B","C") becomes ("B","C",""), and a lone value in box 2 or 3
            ' moves into tas1. Afterwards only four shapes remain (none, tas1 only, tas1 and tas2,
            ' all three), which are exactly the four cases every query block below tests.
            tas1 = ComboBox2.Text.Trim
            tas2 = ComboBox3.Text.Trim
            tas3 = ComboBox4.Text.Trim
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
            ' For close_lan "1" or "3", the key goes through Modify_table three times, each call
            ' taking the previous result; the final string is the table name.
            If close_lan = "1" Or close_lan = "3" Then
                names = Modify_table(names)
                names = Modify_table(names)
                names = Modify_table(names)
                tab_n = names
            ElseIf close_lan = "2" Then
                ' For close_lan "2", the key is first looked up in treetable, matching either acom
                ' or trea13 and skipping rows whose cchek is 2. Since AND binds tighter than OR,
                ' the cchek test applies to both alternatives.
                strSQL2 = "select * from treetable where acom ='" & names & "'AND cchek <> 2 or trea13 ='" & names & "'AND cchek <> 2 order by aname asc"
                data_adapter2 = New SqlDataAdapter(strSQL2, CSUD)
                data_set2 = New DataSet
                data_adapter2.Fill(data_set2)
                ' kk2 is the last row index, so kk2 = 0 means exactly one match; only then is that
                ' row's acom run through Modify_table three times. With zero or several matches,
                ' names stays as passed and tab_n is not touched.
                kk2 = data_set2.Tables(0).Rows.Count - 1

                If kk2 = 0 Then
                    data_row2 = data_set2.Tables(0).Rows(kk2)
                    names = Modify_table(data_row2("acom"))
                    names = Modify_table(names)
                    names = Modify_table(names)
                    tab_n = names
                End If
            End If
            ' camount1 is the opening balance: it seeds the running balance and is added to one of
            ' the totals after the loop. With CheckBox2 on, prev(names) runs first and camount1 is
            ' used as it then stands. With CheckBox2 off, it is cleared, and Nothing reads as 0
            ' when copied into the Decimal camo.
            If CheckBox2.Checked = True Then
                prev(names)
            Else
                camount1 = Nothing
            End If
            ' And binds tighter than Or, so this reads (ucda = 1 And uc159 = 1) Or ucda = 0. Those
            ' users read every row of the table. The ElseIf ucda = 1 branch, meaning ucda 1
            ' without uc159 1, limits every query to rows whose acunt16 equals user_name. For any
            ' other ucda value, no SELECT text is built.
            If ucda = 1 And uc159 = 1 Or ucda = 0 Then
                ' Either of the two "view all" captions skips the acunt11 filter. Any other
                ' ComboBox5 text is bound as @acunt11, and only rows whose acunt11 equals it are
                ' read.
                If ComboBox5.Text = "عرض الكل" Or ComboBox5.Text = "View all" Then
                    If tas1 = "" And tas2 = "" And tas3 = "" Then
                        ' The radio buttons pick the side. RadioButton1 keeps rows whose credit is
                        ' 0, RadioButton2 keeps rows whose debt is 0, and RadioButton3 keeps both.
                        ' With none checked, this block sets no text.
                        If RadioButton1.Checked = True Then
                            ' vew_ch "2" reads rows whatever their acunt17, while "" or "1" keeps
                            ' only rows whose acunt17 equals vew_ch. This filter appears only in
                            ' the no-account blocks of the unrestricted branch; the blocks with
                            ' tas values and the whole acunt16 branch ignore vew_ch.
                            If vew_ch = "2" Then
                                strSQL = "select * from " & names & " WHERE dedate >= " & "'" & strtdate & "' and dedate <= " & "'" & enddate & "' and credit = '0' order by dedate asc, orderz asc, bkind desc "
                            ElseIf vew_ch = "" Or vew_ch = "1" Then
                                strSQL = "select * from " & names & " WHERE acunt17 =" & "'" & vew_ch & "' and dedate >= " & "'" & strtdate & "' and dedate <= " & "'" & enddate & "' and credit = '0' order by dedate asc, orderz asc, bkind desc "
                            End If
                        ElseIf RadioButton2.Checked = True Then
                            If vew_ch = "2" Then
                                strSQL = "select * from " & names & " WHERE dedate >= " & "'" & strtdate & "' and dedate <= " & "'" & enddate & "' and debt = '0' order by dedate asc, orderz asc, bkind desc "
                            ElseIf vew_ch = "" Or vew_ch = "1" Then
                                strSQL = "select * from " & names & " WHERE acunt17 =" & "'" & vew_ch & "' and dedate >= " & "'" & strtdate & "' and dedate <= " & "'" & enddate & "' and debt = '0' order by dedate asc, orderz asc, bkind desc "
                            End If
                        ElseIf RadioButton3.Checked = True Then
                            If vew_ch = "2" Then
                                strSQL = "select * from " & names & " WHERE dedate >= " & "'" & strtdate & "' and dedate <= " & "'" & enddate & "' order by dedate asc, orderz asc, bkind desc "
                            ElseIf vew_ch = "" Or vew_ch = "1" Then
                                strSQL = "select * from " & names & " WHERE acunt17 =" & "'" & vew_ch & "' and dedate >= " & "'" & strtdate & "' and dedate <= " & "'" & enddate & "' order by dedate asc, orderz asc, bkind desc "
                            End If
                        End If
                    ElseIf tas1 <> "" And tas2 = "" And tas3 = "" Then
                        If RadioButton1.Checked = True Then
                            ' Every query sorts by dedate, then orderz, then bkind descending. The
                            ' loop accumulates the running balance in this order, so changing the
                            ' sort changes the balance column.
                            strSQL = "select * from " & names & " WHERE dedate >= " & "'" & strtdate & "' and dedate <= " & "'" & enddate & "' and credit = '0' and acunt1 = @tas1 order by dedate asc, orderz asc, bkind desc "
                        ElseIf RadioButton2.Checked = True Then
                            strSQL = "select * from " & names & " WHERE dedate >= " & "'" & strtdate & "' and dedate <= " & "'" & enddate & "' and debt = '0' and acunt1 = @tas1 order by dedate asc, orderz asc, bkind desc "
                        ElseIf RadioButton3.Checked = True Then
                            strSQL = "select * from " & names & " WHERE dedate >= " & "'" & strtdate & "' and dedate <= " & "'" & enddate & "' and acunt1 = @tas1 order by dedate asc, orderz asc, bkind desc "
                        End If
                    ElseIf tas1 <> "" And tas2 <> "" And tas3 = "" Then
                        If RadioButton1.Checked = True Then
                            ' AND binds tighter than OR, so each OR alternative repeats the full
                            ' date, side and, where present, user and acunt11 conditions. Without
                            ' them, the second alternative would let its account's rows through
                            ' regardless of date. Example: tas1 "A" and tas2 "B" give rows in the
                            ' date range whose acunt1 is A or B.
                            strSQL = "select * from " & names & " WHERE dedate >= " & "'" & strtdate & "' and dedate <= " & "'" & enddate & "' and credit = '0' and acunt1 = @tas1 or " & "dedate >= " & "'" & strtdate & "' and dedate <= " & "'" & enddate & "' and credit = 0 and acunt1 = @tas2 order by dedate asc, orderz asc, bkind desc "
                        ElseIf RadioButton2.Checked = True Then
                            strSQL = "select * from " & names & " WHERE dedate >= " & "'" & strtdate & "' and dedate <= " & "'" & enddate & "' and debt = '0' and acunt1 = @tas1 or " & "dedate >= " & "'" & strtdate & "' and dedate <= " & "'" & enddate & "' and debt = 0 and acunt1 = @tas2 order by dedate asc, orderz asc, bkind desc "
                        ElseIf RadioButton3.Checked = True Then
                            strSQL = "select * from " & names & " WHERE dedate >= " & "'" & strtdate & "' and dedate <= " & "'" & enddate & "' and acunt1 = @tas1 or " & "dedate >= " & "'" & strtdate & "' and dedate <= " & "'" & enddate & "' and acunt1 = @tas2 order by dedate asc, orderz asc, bkind desc "
                        End If
                    ElseIf tas1 <> "" And tas2 <> "" And tas3 <> "" Then
                        If RadioButton1.Checked = True Then
                            strSQL = "select * from " & names & " WHERE dedate >= " & "'" & strtdate & "' and dedate <= " & "'" & enddate & "' and credit = '0' and acunt1 = @tas1 or " & "dedate >= " & "'" & strtdate & "' and dedate <= " & "'" & enddate & "' and credit = 0 and acunt1 = @tas2 or " & "dedate >= " & "'" & strtdate & "' and dedate <= " & "'" & enddate & "' and credit = 0 and acunt1 = @tas3 order by dedate asc, orderz asc, bkind desc "
                        ElseIf RadioButton2.Checked = True Then
                            strSQL = "select * from " & names & " WHERE dedate >= " & "'" & strtdate & "' and dedate <= " & "'" & enddate & "' and debt = '0' and acunt1 = @tas1 or " & "dedate >= " & "'" & strtdate & "' and dedate <= " & "'" & enddate & "' and debt = 0 and acunt1 = @tas2 or " & "dedate >= " & "'" & strtdate & "' and dedate <= " & "'" & enddate & "' and debt = 0 and acunt1 = @tas3 order by dedate asc, orderz asc, bkind desc "
                        ElseIf RadioButton3.Checked = True Then
                            strSQL = "select * from " & names & " WHERE dedate >= " & "'" & strtdate & "' and dedate <= " & "'" & enddate & "' and acunt1 = @tas1 or " & "dedate >= " & "'" & strtdate & "' and dedate <= " & "'" & enddate & "' and acunt1 = @tas2 or " & "dedate >= " & "'" & strtdate & "' and dedate <= " & "'" & enddate & "' and acunt1 = @tas3 order by dedate asc, orderz asc, bkind desc "
                        End If
                    End If
                Else
                    ' Same case grid as the block above, with acunt11 = @acunt11 added to every
                    ' alternative.
                    If tas1 = "" And tas2 = "" And tas3 = "" Then
                        If RadioButton1.Checked = True Then
                            If vew_ch = "2" Then
                                ' With no account filter, the only bound value in this text is
                                ' @acunt11; the dates and vew_ch are written into the string
                                ' inside quotes.
                                strSQL = "select * from " & names & " WHERE acunt11 = @acunt11 and dedate >= " & "'" & strtdate & "' and dedate <= " & "'" & enddate & "' and credit = '0' order by dedate asc, orderz asc, bkind desc "
                            ElseIf vew_ch = "" Or vew_ch = "1" Then
                                strSQL = "select * from " & names & " WHERE acunt17 =" & "'" & vew_ch & "' and acunt11 = @acunt11 and dedate >= " & "'" & strtdate & "' and dedate <= " & "'" & enddate & "' and credit = '0' order by dedate asc, orderz asc, bkind desc "
                            End If
                        ElseIf RadioButton2.Checked = True Then
                            If vew_ch = "2" Then
                                strSQL = "select * from " & names & " WHERE acunt11 = @acunt11 and dedate >= " & "'" & strtdate & "' and dedate <= " & "'" & enddate & "' and debt = '0' order by dedate asc, orderz asc, bkind desc "
                            ElseIf vew_ch = "" Or vew_ch = "1" Then
                                strSQL = "select * from " & names & " WHERE acunt17 =" & "'" & vew_ch & "' and acunt11 = @acunt11 and dedate >= " & "'" & strtdate & "' and dedate <= " & "'" & enddate & "' and debt = '0' order by dedate asc, orderz asc, bkind desc "
                            End If
                        ElseIf RadioButton3.Checked = True Then
                            If vew_ch = "2" Then
                                strSQL = "select * from " & names & " WHERE acunt11 = @acunt11 and dedate >= " & "'" & strtdate & "' and dedate <= " & "'" & enddate & "' order by dedate asc, orderz asc, bkind desc "
                            ElseIf vew_ch = "" Or vew_ch = "1" Then
                                strSQL = "select * from " & names & " WHERE acunt17 =" & "'" & vew_ch & "' and acunt11 = @acunt11 and dedate >= " & "'" & strtdate & "' and dedate <= " & "'" & enddate & "' order by dedate asc, orderz asc, bkind desc "
                            End If
                        End If
                    ElseIf tas1 <> "" And tas2 = "" And tas3 = "" Then
                        If RadioButton1.Checked = True Then
                            strSQL = "select * from " & names & " WHERE acunt11 = @acunt11 and dedate >= " & "'" & strtdate & "' and dedate <= " & "'" & enddate & "' and credit = '0' and acunt1 = @tas1 order by dedate asc, orderz asc, bkind desc "
                        ElseIf RadioButton2.Checked = True Then
                            strSQL = "select * from " & names & " WHERE acunt11 = @acunt11 and dedate >= " & "'" & strtdate & "' and dedate <= " & "'" & enddate & "' and debt = '0' and acunt1 = @tas1 order by dedate asc, orderz asc, bkind desc "
                        ElseIf RadioButton3.Checked = True Then
                            strSQL = "select * from " & names & " WHERE acunt11 = @acunt11 and dedate >= " & "'" & strtdate & "' and dedate <= " & "'" & enddate & "' and acunt1 = @tas1 order by dedate asc, orderz asc, bkind desc "
                        End If
                    ElseIf tas1 <> "" And tas2 <> "" And tas3 = "" Then
                        If RadioButton1.Checked = True Then
                            strSQL = "select * from " & names & " WHERE acunt11 = @acunt11 and dedate >= " & "'" & strtdate & "' and dedate <= " & "'" & enddate & "' and credit = '0' and acunt1 = @tas1 or " & "acunt11 = @acunt11 and dedate >= " & "'" & strtdate & "' and dedate <= " & "'" & enddate & "' and credit = 0 and acunt1 = @tas2 order by dedate asc, orderz asc, bkind desc "
                        ElseIf RadioButton2.Checked = True Then
                            strSQL = "select * from " & names & " WHERE acunt11 = @acunt11 and dedate >= " & "'" & strtdate & "' and dedate <= " & "'" & enddate & "' and debt = '0' and acunt1 = @tas1 or " & "acunt11 = @acunt11 and dedate >= " & "'" & strtdate & "' and dedate <= " & "'" & enddate & "' and debt = 0 and acunt1 = @tas2 order by dedate asc, orderz asc, bkind desc "
                        ElseIf RadioButton3.Checked = True Then
                            strSQL = "select * from " & names & " WHERE acunt11 = @acunt11 and dedate >= " & "'" & strtdate & "' and dedate <= " & "'" & enddate & "' and acunt1 = @tas1 or " & "acunt11 = @acunt11 and dedate >= " & "'" & strtdate & "' and dedate <= " & "'" & enddate & "' and acunt1 = @tas2 order by dedate asc, orderz asc, bkind desc "
                        End If
                    ElseIf tas1 <> "" And tas2 <> "" And tas3 <> "" Then
                        If RadioButton1.Checked = True Then
                            strSQL = "select * from " & names & " WHERE acunt11 = @acunt11 and dedate >= " & "'" & strtdate & "' and dedate <= " & "'" & enddate & "' and credit = '0' and acunt1 = @tas1 or " & "acunt11 = @acunt11 and dedate >= " & "'" & strtdate & "' and dedate <= " & "'" & enddate & "' and credit = 0 and acunt1 = @tas2 or " & "acunt11 = @acunt11 and dedate >= " & "'" & strtdate & "' and dedate <= " & "'" & enddate & "' and credit = 0 and acunt1 = @tas3 order by dedate asc, orderz asc, bkind desc "
                        ElseIf RadioButton2.Checked = True Then
                            strSQL = "select * from " & names & " WHERE acunt11 = @acunt11 and dedate >= " & "'" & strtdate & "' and dedate <= " & "'" & enddate & "' and debt = '0' and acunt1 = @tas1 or " & "acunt11 = @acunt11 and dedate >= " & "'" & strtdate & "' and dedate <= " & "'" & enddate & "' and debt = 0 and acunt1 = @tas2 or " & "acunt11 = @acunt11 and dedate >= " & "'" & strtdate & "' and dedate <= " & "'" & enddate & "' and debt = 0 and acunt1 = @tas3 order by dedate asc, orderz asc, bkind desc "
                        ElseIf RadioButton3.Checked = True Then
                            strSQL = "select * from " & names & " WHERE acunt11 = @acunt11 and dedate >= " & "'" & strtdate & "' and dedate <= " & "'" & enddate & "' and acunt1 = @tas1 or " & "acunt11 = @acunt11 and dedate >= " & "'" & strtdate & "' and dedate <= " & "'" & enddate & "' and acunt1 = @tas2 or " & "acunt11 = @acunt11 and dedate >= " & "'" & strtdate & "' and dedate <= " & "'" & enddate & "' and acunt1 = @tas3 order by dedate asc, orderz asc, bkind desc "
                        End If
                    End If
                End If
            ElseIf ucda = 1 Then
                ' Restricted branch: the same grid again, with each alternative also requiring
                ' acunt16 to equal user_name, which is written into the text inside quotes.
                If ComboBox5.Text = "عرض الكل" Or ComboBox5.Text = "View all" Then
                    If tas1 = "" And tas2 = "" And tas3 = "" Then
                        If RadioButton1.Checked = True Then
                            strSQL = "select * from " & names & " WHERE acunt16=" & "'" & user_name & "' and dedate >= " & "'" & strtdate & "' and dedate <= " & "'" & enddate & "' and credit = '0' order by dedate asc, orderz asc, bkind desc "
                        ElseIf RadioButton2.Checked = True Then
                            strSQL = "select * from " & names & " WHERE acunt16=" & "'" & user_name & "' and dedate >= " & "'" & strtdate & "' and dedate <= " & "'" & enddate & "' and debt = '0' order by dedate asc, orderz asc, bkind desc "
                        ElseIf RadioButton3.Checked = True Then
                            strSQL = "select * from " & names & " WHERE acunt16=" & "'" & user_name & "' and dedate >= " & "'" & strtdate & "' and dedate <= " & "'" & enddate & "' order by dedate asc, orderz asc, bkind desc "
                        End If
                    ElseIf tas1 <> "" And tas2 = "" And tas3 = "" Then
                        If RadioButton1.Checked = True Then
                            strSQL = "select * from " & names & " WHERE acunt16=" & "'" & user_name & "' and dedate >= " & "'" & strtdate & "' and dedate <= " & "'" & enddate & "' and credit = '0' and acunt1 = @tas1 order by dedate asc, orderz asc, bkind desc "
                        ElseIf RadioButton2.Checked = True Then
                            strSQL = "select * from " & names & " WHERE acunt16=" & "'" & user_name & "' and dedate >= " & "'" & strtdate & "' and dedate <= " & "'" & enddate & "' and debt = '0' and acunt1 = @tas1 order by dedate asc, orderz asc, bkind desc "
                        ElseIf RadioButton3.Checked = True Then
                            strSQL = "select * from " & names & " WHERE acunt16=" & "'" & user_name & "' and dedate >= " & "'" & strtdate & "' and dedate <= " & "'" & enddate & "' and acunt1 = @tas1 order by dedate asc, orderz asc, bkind desc "
                        End If
                    ElseIf tas1 <> "" And tas2 <> "" And tas3 = "" Then
                        If RadioButton1.Checked = True Then
                            strSQL = "select * from " & names & " WHERE acunt16=" & "'" & user_name & "' and dedate >= " & "'" & strtdate & "' and dedate <= " & "'" & enddate & "' and credit = '0' and acunt1 = @tas1 or " & "acunt16=" & "'" & user_name & "' and dedate >= " & "'" & strtdate & "' and dedate <= " & "'" & enddate & "' and credit = 0 and acunt1 = @tas2 order by dedate asc, orderz asc, bkind desc "
                        ElseIf RadioButton2.Checked = True Then
                            strSQL = "select * from " & names & " WHERE acunt16=" & "'" & user_name & "' and dedate >= " & "'" & strtdate & "' and dedate <= " & "'" & enddate & "' and debt = '0' and acunt1 = @tas1 or " & "acunt16=" & "'" & user_name & "' and dedate >= " & "'" & strtdate & "' and dedate <= " & "'" & enddate & "' and debt = 0 and acunt1 = @tas2 order by dedate asc, orderz asc, bkind desc "
                        ElseIf RadioButton3.Checked = True Then
                            strSQL = "select * from " & names & " WHERE acunt16=" & "'" & user_name & "' and dedate >= " & "'" & strtdate & "' and dedate <= " & "'" & enddate & "' and acunt1 = @tas1 or " & "acunt16=" & "'" & user_name & "' and dedate >= " & "'" & strtdate & "' and dedate <= " & "'" & enddate & "' and acunt1 = @tas2 order by dedate asc, orderz asc, bkind desc "
                        End If
                    ElseIf tas1 <> "" And tas2 <> "" And tas3 <> "" Then
                        If RadioButton1.Checked = True Then
                            strSQL = "select * from " & names & " WHERE acunt16=" & "'" & user_name & "' and dedate >= " & "'" & strtdate & "' and dedate <= " & "'" & enddate & "' and credit = '0' and acunt1 = @tas1 or " & "acunt16=" & "'" & user_name & "' and dedate >= " & "'" & strtdate & "' and dedate <= " & "'" & enddate & "' and credit = 0 and acunt1 = @tas2 or " & "acunt16=" & "'" & user_name & "' and dedate >= " & "'" & strtdate & "' and dedate <= " & "'" & enddate & "' and credit = 0 and acunt1 = @tas3 order by dedate asc, orderz asc, bkind desc "
                        ElseIf RadioButton2.Checked = True Then
                            strSQL = "select * from " & names & " WHERE acunt16=" & "'" & user_name & "' and dedate >= " & "'" & strtdate & "' and dedate <= " & "'" & enddate & "' and debt = '0' and acunt1 = @tas1 or " & "acunt16=" & "'" & user_name & "' and dedate >= " & "'" & strtdate & "' and dedate <= " & "'" & enddate & "' and debt = 0 and acunt1 = @tas2 or " & "acunt16=" & "'" & user_name & "' and dedate >= " & "'" & strtdate & "' and dedate <= " & "'" & enddate & "' and debt = 0 and acunt1 = @tas3 order by dedate asc, orderz asc, bkind desc "
                        ElseIf RadioButton3.Checked = True Then
                            strSQL = "select * from " & names & " WHERE acunt16=" & "'" & user_name & "' and dedate >= " & "'" & strtdate & "' and dedate <= " & "'" & enddate & "' and acunt1 = @tas1 or " & "acunt16=" & "'" & user_name & "' and dedate >= " & "'" & strtdate & "' and dedate <= " & "'" & enddate & "' and acunt1 = @tas2 or " & "acunt16=" & "'" & user_name & "' and dedate >= " & "'" & strtdate & "' and dedate <= " & "'" & enddate & "' and acunt1 = @tas3 order by dedate asc, orderz asc, bkind desc "
                        End If
                    End If
                Else
                    If tas1 = "" And tas2 = "" And tas3 = "" Then
                        If RadioButton1.Checked = True Then
                            strSQL = "select * from " & names & " WHERE acunt16=" & "'" & user_name & "' and acunt11 = @acunt11 and dedate >= " & "'" & strtdate & "' and dedate <= " & "'" & enddate & "' and credit = '0' order by dedate asc, orderz asc, bkind desc "
                        ElseIf RadioButton2.Checked = True Then
                            strSQL = "select * from " & names & " WHERE acunt16=" & "'" & user_name & "' and acunt11 = @acunt11 and dedate >= " & "'" & strtdate & "' and dedate <= " & "'" & enddate & "' and debt = '0' order by dedate asc, orderz asc, bkind desc "
                        ElseIf RadioButton3.Checked = True Then
                            strSQL = "select * from " & names & " WHERE acunt16=" & "'" & user_name & "' and acunt11 = @acunt11 and dedate >= " & "'" & strtdate & "' and dedate <= " & "'" & enddate & "' order by dedate asc, orderz asc, bkind desc "
                        End If
                    ElseIf tas1 <> "" And tas2 = "" And tas3 = "" Then
                        If RadioButton1.Checked = True Then
                            strSQL = "select * from " & names & " WHERE acunt16=" & "'" & user_name & "' and acunt11 = @acunt11 and dedate >= " & "'" & strtdate & "' and dedate <= " & "'" & enddate & "' and credit = '0' and acunt1 = @tas1 order by dedate asc, orderz asc, bkind desc "
                        ElseIf RadioButton2.Checked = True Then
                            strSQL = "select * from " & names & " WHERE acunt16=" & "'" & user_name & "' and acunt11 = @acunt11 and dedate >= " & "'" & strtdate & "' and dedate <= " & "'" & enddate & "' and debt = '0' and acunt1 = @tas1 order by dedate asc, orderz asc, bkind desc "
                        ElseIf RadioButton3.Checked = True Then
                            strSQL = "select * from " & names & " WHERE acunt16=" & "'" & user_name & "' and acunt11 = @acunt11 and dedate >= " & "'" & strtdate & "' and dedate <= " & "'" & enddate & "' and acunt1 = @tas1 order by dedate asc, orderz asc, bkind desc "
                        End If
                    ElseIf tas1 <> "" And tas2 <> "" And tas3 = "" Then
                        If RadioButton1.Checked = True Then
                            strSQL = "select * from " & names & " WHERE acunt16=" & "'" & user_name & "' and acunt11 = @acunt11 and dedate >= " & "'" & strtdate & "' and dedate <= " & "'" & enddate & "' and credit = '0' and acunt1 = @tas1 or " & "acunt16=" & "'" & user_name & "' and acunt11 = @acunt11 and dedate >= " & "'" & strtdate & "' and dedate <= " & "'" & enddate & "' and credit = 0 and acunt1 = @tas2 order by dedate asc, orderz asc, bkind desc "
                        ElseIf RadioButton2.Checked = True Then
                            strSQL = "select * from " & names & " WHERE acunt16=" & "'" & user_name & "' and acunt11 = @acunt11 and dedate >= " & "'" & strtdate & "' and dedate <= " & "'" & enddate & "' and debt = '0' and acunt1 = @tas1 or " & "acunt16=" & "'" & user_name & "' and acunt11 = @acunt11 and dedate >= " & "'" & strtdate & "' and dedate <= " & "'" & enddate & "' and debt = 0 and acunt1 = @tas2 order by dedate asc, orderz asc, bkind desc "
                        ElseIf RadioButton3.Checked = True Then
                            strSQL = "select * from " & names & " WHERE acunt16=" & "'" & user_name & "' and acunt11 = @acunt11 and dedate >= " & "'" & strtdate & "' and dedate <= " & "'" & enddate & "' and acunt1 = @tas1 or " & "acunt16=" & "'" & user_name & "' and acunt11 = @acunt11 and dedate >= " & "'" & strtdate & "' and dedate <= " & "'" & enddate & "' and acunt1 = @tas2 order by dedate asc, orderz asc, bkind desc "
                        End If
                    ElseIf tas1 <> "" And tas2 <> "" And tas3 <> "" Then
                        If RadioButton1.Checked = True Then
                            strSQL = "select * from " & names & " WHERE acunt16=" & "'" & user_name & "' and acunt11 = @acunt11 and dedate >= " & "'" & strtdate & "' and dedate <= " & "'" & enddate & "' and credit = '0' and acunt1 = @tas1 or " & "acunt16=" & "'" & user_name & "' and acunt11 = @acunt11 and dedate >= " & "'" & strtdate & "' and dedate <= " & "'" & enddate & "' and credit = 0 and acunt1 = @tas2 or " & "acunt16=" & "'" & user_name & "' and acunt11 = @acunt11 and dedate >= " & "'" & strtdate & "' and dedate <= " & "'" & enddate & "' and credit = 0 and acunt1 = @tas3 order by dedate asc, orderz asc, bkind desc "
                        ElseIf RadioButton2.Checked = True Then
                            strSQL = "select * from " & names & " WHERE acunt16=" & "'" & user_name & "' and acunt11 = @acunt11 and dedate >= " & "'" & strtdate & "' and dedate <= " & "'" & enddate & "' and debt = '0' and acunt1 = @tas1 or " & "acunt16=" & "'" & user_name & "' and acunt11 = @acunt11 and dedate >= " & "'" & strtdate & "' and dedate <= " & "'" & enddate & "' and debt = 0 and acunt1 = @tas2 or " & "acunt16=" & "'" & user_name & "' and acunt11 = @acunt11 and dedate >= " & "'" & strtdate & "' and dedate <= " & "'" & enddate & "' and debt = 0 and acunt1 = @tas3 order by dedate asc, orderz asc, bkind desc "
                        ElseIf RadioButton3.Checked = True Then
                            strSQL = "select * from " & names & " WHERE acunt16=" & "'" & user_name & "' and acunt11 = @acunt11 and dedate >= " & "'" & strtdate & "' and dedate <= " & "'" & enddate & "' and acunt1 = @tas1 or " & "acunt16=" & "'" & user_name & "' and acunt11 = @acunt11 and dedate >= " & "'" & strtdate & "' and dedate <= " & "'" & enddate & "' and acunt1 = @tas2 or " & "acunt16=" & "'" & user_name & "' and acunt11 = @acunt11 and dedate >= " & "'" & strtdate & "' and dedate <= " & "'" & enddate & "' and acunt1 = @tas3 order by dedate asc, orderz asc, bkind desc "
                        End If
                    End If
                End If
            End If
            ' The table name, strtdate, enddate, vew_ch and user_name are already in the text;
            ' only the @ names are bound here. All four parameters are added on every path, so
            ' whichever of them the chosen text mentions is present. Empty tas values are bound as
            ' empty strings.
            Dim data_adapter As New SqlDataAdapter(strSQL, CSUD)
            data_adapter.SelectCommand.Parameters.AddWithValue("@tas1", tas1)
            data_adapter.SelectCommand.Parameters.AddWithValue("@tas2", tas2)
            data_adapter.SelectCommand.Parameters.AddWithValue("@tas3", tas3)
            data_adapter.SelectCommand.Parameters.AddWithValue("@acunt11", ComboBox5.Text)
            das2 = New DataSet
            data_adapter.Fill(das2)
            ' kk is the last row index; with no rows it is -1 and the loop body never runs,
            ' leaving the totals to the opening balance alone.
            Dim kk As Integer = das2.Tables(0).Rows.Count - 1
            ' camo carries the running balance from the opening balance onward; lot9 and lot10
            ' accumulate the debit and credit totals of the rows read.
            Dim camo As Decimal = camount1
            Dim kr As String, ks As String, lot9 As Decimal = Nothing, lot10 As Decimal = Nothing

            For pr As Integer = 0 To kk
                data_row = das2.Tables(0).Rows(pr)
                ' Val reads the leading number of each amount, or 0 when there is none, and the
                ' result is held as text in kr and ks. The additions below convert it back to a
                ' number implicitly.
                kr = Val(data_row("debt"))
                ks = Val(data_row("credit"))
                lot9 = lot9 + kr
                lot10 = lot10 + ks
                ' The balance grows by debit and shrinks by credit. Example: opening 100, a row
                ' with debt 50 gives 150, and a next row with credit 30 gives 120.
                camo = camo + kr - ks
                ' Formatting with countn and assigning the string back to the Decimal rounds the
                ' balance to that format's precision on every row, so rounding carries forward.
                ' With a two-decimal format, 12.3456 becomes 12.35 before the next row is added.
                camo = camo.ToString(countn)

                ' A zero amount shows as a blank cell. Otherwise, with CheckBox7 off, the value is
                ' formatted with countn, using TextBox2 as a scratch buffer; with CheckBox7 on,
                ' the plain Val text is kept.
                If kr = 0 Then
                    kr = ""
                Else
                    If CheckBox7.Checked = False Then
                        TextBox2.Text = Val(kr)
                        TextBox2.Text = Format(Val(TextBox2.Text), countn)
                        kr = TextBox2.Text
                    End If
                End If
                If ks = 0 Then
                    ks = ""
                Else
                    If CheckBox7.Checked = False Then
                        TextBox2.Text = Val(ks)
                        TextBox2.Text = Format(Val(TextBox2.Text), countn)
                        ks = TextBox2.Text
                    End If
                End If
                ' rer is a form-level index, not reset here, that is incremented to address the
                ' row just added. It must be one below the index of the row Rows.Add appends, for
                ' example -1 before the first row of an empty grid, or the cells land in another
                ' row.
                DataGridView1.Rows.Add()
                rer = rer + 1
                DataGridView1.Rows(rer).Cells("Column1").Value = data_row("dedate")
                DataGridView1.Rows(rer).Cells("Column2").Value = kr
                DataGridView1.Rows(rer).Cells("Column12").Value = ks
                DataGridView1.Rows(rer).Cells("Column13").Value = data_row("declaration")

                Dim kl As String
                ' The balance column shows "0" for an exact zero and otherwise the balance,
                ' formatted like the amounts.
                If camo = 0 Then
                    kl = "0"
                Else
                    kl = camo
                    If CheckBox7.Checked = False Then
                        TextBox2.Text = Val(camo)
                        TextBox2.Text = Format(Val(TextBox2.Text), countn)
                        kl = TextBox2.Text
                    End If
                End If
                DataGridView1.Rows(rer).Cells("Column3").Value = kl
                ' Column14 pairs bkind with bnumber, and Column15 pairs acunt6 with the same
                ' bnumber.
                DataGridView1.Rows(rer).Cells("Column14").Value = data_row("bkind") & " " & data_row("bnumber")
                DataGridView1.Rows(rer).Cells("Column15").Value = data_row("acunt6") & " " & data_row("bnumber")

                DataGridView1.Rows(rer).Cells("Column7").Value = data_row("bnote")
                DataGridView1.Rows(rer).Cells("Column6").Value = data_row("acunt11")
                DataGridView1.Rows(rer).Cells("Column16").Value = data_row("acunt13")
                DataGridView1.Rows(rer).Cells("Column8").Value = data_row("acount")
                DataGridView1.Rows(rer).Cells("Column5").Value = data_row("acunt12")
                ' An empty acunt17 sets the check cell Column4 off and its text twin Column10 to
                ' "False". A value reading as 1 sets both to true. Any other value leaves both
                ' cells at their defaults.
                If data_row("acunt17") = "" Then
                    DataGridView1.Rows(rer).Cells("Column4").Value = False
                    DataGridView1.Rows(rer).Cells("Column10").Value = "False"
                Else
                    If Val(data_row("acunt17")) = 1 Then
                        DataGridView1.Rows(rer).Cells("Column4").Value = True
                        DataGridView1.Rows(rer).Cells("Column10").Value = "True"

                    End If
                End If

                DataGridView1.Rows(rer).Cells("Column11").Value = data_row("acunt18")
                DataGridView1.Rows(rer).Cells("Column9").Value = data_row("serial")
                ' With CheckBox8 on, att_q is called once per row with bkind and bnumber, and a
                ' result of "0" shows as blank in Column17. With it off, Column17 is not filled.
                If CheckBox8.Checked = True Then
                    Dim dats As String
                    dats = att_q(data_row("bkind"), data_row("bnumber"))

                    If dats = "0" Then
                        dats = ""
                    End If
                    DataGridView1.Rows(rer).Cells("Column17").Value = dats
                End If

                ' Sppr receives the current and last index, and ProgressBar1 then shows ppr;
                ' DoEvents lets the form repaint during a long fill.
                Sppr(pr, kk)
                ProgressBar1.Value = ppr
                Application.DoEvents()
            Next
            ' The opening balance joins the total of its own side. A non-negative camount1 adds to
            ' the debit total, and a negative one adds its magnitude to the credit total. Example:
            ' camount1 -40 with lot9 200 and lot10 50 gives lot10 90.
            If camount1 >= 0 Then
                lot9 = Math.Abs(camount1) + lot9
            Else
                lot10 = Math.Abs(camount1) + lot10
            End If
            ' The net is debit minus credit, rounded through countn like the running balance;
            ' continuing the example, 200 - 90 = 110.
            Dim lotlotlot As Decimal
            lotlotlot = (lot9 - lot10)

            lotlotlot = lotlotlot.ToString(countn)

            ' Label13 and Label14 first receive the raw totals as Double text; they are formatted
            ' only after Label3 and Label1 are computed from them.
            Label13.Text = CDbl(lot9)
            Label14.Text = CDbl(lot10)
            ' The net goes on the smaller side so the two columns balance. A positive net goes to
            ' Label27 with Label16 blank, a negative one goes to Label16 as its magnitude, and
            ' zero sets both to 0.
            If lotlotlot > 0 Then
                Label16.Text = ""
                Label27.Text = lotlotlot
            ElseIf lotlotlot < 0 Then
                Label16.Text = Math.Abs(lotlotlot)
                Label27.Text = ""
            ElseIf lotlotlot = 0 Then
                Label16.Text = 0
                Label27.Text = 0
            End If

            ' Label3 (Label16 + Label13) and Label1 (Label27 + Label14) are the balanced totals
            ' and come out equal to the larger total; with 200 and 90 they are 0 + 200 and 110 +
            ' 90. They are summed from the unformatted text because Val stops at the first
            ' character it cannot read, so a grouped figure formatted below could be misread.
            Label3.Text = Val(Label16.Text.Trim) + Val(Label13.Text.Trim)
            Label1.Text = Val(Label27.Text.Trim) + Val(Label14.Text.Trim)
            ' Each of the six labels is normalised the same way: blank or zero becomes "0", and
            ' anything else is reformatted with countn unless CheckBox7 is on.
            If Label13.Text.ToString = "" Or Label13.Text = 0 Then
                Label13.Text = 0
            Else
                If CheckBox7.Checked = False Then
                    TextBox2.Text = Val(Label13.Text)
                    TextBox2.Text = Format(Val(TextBox2.Text), countn)
                    Label13.Text = TextBox2.Text
                End If
            End If
            If Label14.Text.ToString = "" Or Label14.Text = "0" Then
                Label14.Text = 0
            Else
                If CheckBox7.Checked = False Then
                    TextBox2.Text = Val(Label14.Text)
                    TextBox2.Text = Format(Val(TextBox2.Text), countn)
                    Label14.Text = TextBox2.Text
                End If
            End If
            If Label16.Text.ToString = "" Or Label16.Text = "0" Then
                Label16.Text = 0
            Else
                If CheckBox7.Checked = False Then
                    TextBox2.Text = Val(Label16.Text)
                    TextBox2.Text = Format(Val(TextBox2.Text), countn)
                    Label16.Text = TextBox2.Text
                End If

            End If
            If Label27.Text.ToString = "" Or Label27.Text = "0" Then
                Label27.Text = 0
            Else
                If CheckBox7.Checked = False Then
                    TextBox2.Text = Val(Label27.Text)
                    TextBox2.Text = Format(Val(TextBox2.Text), countn)
                    Label27.Text = TextBox2.Text
                End If

            End If
            If Label3.Text.ToString = "" Or Label3.Text = "0" Then
                Label3.Text = 0
            Else
                If CheckBox7.Checked = False Then
                    TextBox2.Text = Val(Label3.Text)
                    TextBox2.Text = Format(Val(TextBox2.Text), countn)
                    Label3.Text = TextBox2.Text
                End If

            End If
            If Label1.Text.ToString = "" Or Label1.Text = "0" Then
                Label1.Text = 0
            Else
                If CheckBox7.Checked = False Then
                    TextBox2.Text = Val(Label1.Text)
                    TextBox2.Text = Format(Val(TextBox2.Text), countn)
                    Label1.Text = TextBox2.Text
                End If

            End If
        Catch ex As Exception
            ' On any failure, the progress bar is reset and the message is shown with the code
            ' A1476. Rows already added to the grid stay there.
            ProgressBar1.Value = 0

            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1476")
            Exit Sub
        End Try
    End Sub

End Class
