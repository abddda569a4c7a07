' Builds a filtered listing from table qq1 into ListView1, based on filter combo boxes and a price
' range typed by the user. The method reads and escapes the filter texts and pads the two price
' bounds to fixed-width text. It then uses the mode in ComboBox15 and the set of filled filters to
' pick one of many fixed query strings. The query runs through a SqlDataAdapter into a fresh
' DataSet. Each returned row becomes one ListView line whose period label and price come from the
' row's taa152 code. The form-level fields strSQL4, data_adapter4, data_set4, data_row4, kk4 and
' Item hold the state, and any exception ends in a message box.
Imports System.Data.SqlClient

Partial Public Class Form88
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Rebuilds ListView1 from scratch on every call. Every path first empties the list, so a call
    ''' that ends early or fails leaves the list empty or only partly filled, never holding stale
    ''' rows from a previous search.
    ''' </summary>
    Sub lod_listt()
        Try

            ' These are declared once, outside the row loop. a16 and a20 therefore keep their last
            ' value from one row to the next whenever no branch of the taa152 test assigns them.
            Dim ka8, a10, a11, a12, a13, a14, a15, a16, a20 As String

            ' Clearing happens before any validation, so even the Exit Sub path below and the
            ' error path leave no rows from an earlier search on screen.
            ListView1.Items.Clear()
            ' Doubling each single quote lets the text sit inside a quoted SQL literal, so O'Neil
            ' becomes O''Neil. ka1 through ka6 map in the queries to taa02, taa03, taa04, taa138,
            ' taa139 and taa06 in that order.
            Dim ka1 = ComboBox6.Text.Replace("'", "''")
            Dim ka2 = ComboBox1.Text.Replace("'", "''")
            Dim ka3 = ComboBox2.Text.Replace("'", "''")
            Dim ka4 = ComboBox12.Text.Replace("'", "''")
            Dim ka5 = ComboBox13.Text.Replace("'", "''")
            Dim ka6 = ComboBox3.Text.Replace("'", "''")
            ' ka7 is the listing mode. It is compared below against the sale and rent texts and is
            ' also written into the taa140 condition.
            Dim ka7 = ComboBox15.Text

            ' Val reads the leading numeric part of the trimmed text and stops at the first
            ' character it cannot use, so "12abc" gives 12 and an empty box gives 0. The number is
            ' then held as a String, which lets later steps prepend zeros.
            Dim a4 As String = Val(TextBox82.Text.Trim)
            Dim a_4 As String = Val(TextBox83.Text.Trim)

            If a4 = 0 Then

                a4 = 0

            End If


            ' An empty or zero upper bound becomes 5000000000. That value has ten digits, so the
            ' padding chain below sends it to the Else branch unchanged, and it works as a
            ' practical "no upper limit".
            If a_4 = 0 Then

                a_4 = "5000000000"

            End If

            ' Pads the lower bound with zeros to ten characters so that, compared as text, it
            ' sorts the same way as a number. For example, 250 reaches the "<= 999" branch and
            ' becomes "0000000250". A value already ten digits or longer is left as is.
            If a4 <= 9 Then

                a4 = "000000000" & a4
            ElseIf a4 <= 99 Then

                a4 = "00000000" & a4

            ElseIf a4 <= 999 Then

                a4 = "0000000" & a4

            ElseIf a4 <= 9999 Then

                a4 = "000000" & a4

            ElseIf a4 <= 99999 Then

                a4 = "00000" & a4

            ElseIf a4 <= 999999 Then

                a4 = "0000" & a4

            ElseIf a4 <= 9999999 Then

                a4 = "000" & a4

            ElseIf a4 <= 99999999 Then

                a4 = "00" & a4

            ElseIf a4 <= 999999999 Then

                a4 = "0" & a4

            Else

                a4 = a4

            End If


            ' Same ten-character padding for the upper bound. For example, 75000 becomes
            ' "0000075000", and the default 5000000000 keeps all ten of its digits.
            If a_4 <= 9 Then

                a_4 = "000000000" & a_4
            ElseIf a_4 <= 99 Then

                a_4 = "00000000" & a_4

            ElseIf a_4 <= 999 Then

                a_4 = "0000000" & a_4

            ElseIf a_4 <= 9999 Then

                a_4 = "000000" & a_4

            ElseIf a_4 <= 99999 Then

                a_4 = "00000" & a_4

            ElseIf a_4 <= 999999 Then

                a_4 = "0000" & a_4

            ElseIf a_4 <= 9999999 Then

                a_4 = "000" & a_4

            ElseIf a_4 <= 99999999 Then

                a_4 = "00" & a_4

            ElseIf a_4 <= 999999999 Then

                a_4 = "0" & a_4

            Else

                a_4 = a_4

            End If

            ' When ka7 is neither the sale value nor the rent value, no query is built here.
            ' The list is left empty.
            If ka7 = "بيع" Then

                ' This combined value is the same in both modes. Rows whose taa140 holds it appear
                ' in both sale and rent searches.
                ka8 = "آجار أو بيع"

                ' Sale mode expects the filters to be filled from ka1 onward without gaps, with
                ' ka6 allowed on a few of these prefixes. Each branch matches exactly one pattern
                ' of filled and blank fields.
                If ka1 <> "" And ka2 = "" And ka3 = "" And ka4 = "" And ka5 = "" And ka6 = "" Then

                    ' SQL binds AND tighter than OR, so this reads as (ka1 match, sale, price in
                    ' range) OR (ka1 match, combined value, price in range). That is why every
                    ' filter and the price range are repeated in both halves.
                    strSQL4 = "select * from qq1 where taa02 = '" & ka1 & "' and taa140 = '" & ka7 & "' and taa07 >= '" & a4 & "' and taa07 <= '" & a_4 & "' or taa02 = '" & ka1 & "' and taa140 = '" & ka8 & "' and taa07 >= '" & a4 & "' and taa07 <= '" & a_4 & "' order by taa07 "

                ElseIf ka1 <> "" And ka2 <> "" And ka3 = "" And ka4 = "" And ka5 = "" And ka6 = "" Then

                    ' Adds the ka2 filter on taa03 while keeping the same two-half structure and
                    ' the price range on taa07.
                    strSQL4 = "select * from qq1 where taa02 = '" & ka1 & "' and taa03 = '" & ka2 & "' and taa140 = '" & ka7 & "' and taa07 >= '" & a4 & "' and taa07 <= '" & a_4 & "' or taa02 = '" & ka1 & "' and taa03 = '" & ka2 & "' and taa140 = '" & ka8 & "' and taa07 >= '" & a4 & "' and taa07 <= '" & a_4 & "' order by taa07 "


                ElseIf ka1 <> "" And ka2 <> "" And ka3 <> "" And ka4 = "" And ka5 = "" And ka6 = "" Then

                    ' Three cumulative filters: taa02, taa03 and taa04.
                    strSQL4 = "select * from qq1 where taa02 = '" & ka1 & "' and taa03 = '" & ka2 & "' and taa04 = '" & ka3 & "' and taa140 = '" & ka7 & "' and taa07 >= '" & a4 & "' and taa07 <= '" & a_4 & "' or taa02 = '" & ka1 & "' and taa03 = '" & ka2 & "' and taa04 = '" & ka3 & "' and taa140 = '" & ka8 & "' and taa07 >= '" & a4 & "' and taa07 <= '" & a_4 & "' order by taa07 "

                ElseIf ka1 <> "" And ka2 <> "" And ka3 <> "" And ka4 <> "" And ka5 = "" And ka6 = "" Then

                    ' Four cumulative filters. ka4 is compared with taa138.
                    strSQL4 = "select * from qq1 where taa02 = '" & ka1 & "' and taa03 = '" & ka2 & "' and taa04 = '" & ka3 & "' and taa138 = '" & ka4 & "' and taa140 = '" & ka7 & "' and taa07 >= '" & a4 & "' and taa07 <= '" & a_4 & "' or taa02 = '" & ka1 & "' and taa03 = '" & ka2 & "' and taa04 = '" & ka3 & "' and taa138 = '" & ka4 & "' and taa140 = '" & ka8 & "' and taa07 >= '" & a4 & "' and taa07 <= '" & a_4 & "' order by taa07 "


                ElseIf ka1 <> "" And ka2 <> "" And ka3 <> "" And ka4 <> "" And ka5 <> "" And ka6 = "" Then

                    ' Five cumulative filters. ka5 is compared with taa139, and ka6 is still
                    ' blank.
                    strSQL4 = "select * from qq1 where taa02 = '" & ka1 & "' and taa03 = '" & ka2 & "' and taa04 = '" & ka3 & "' and taa138 = '" & ka4 & "' and taa139 = '" & ka5 & "' and taa140 = '" & ka7 & "' and taa07 >= '" & a4 & "' and taa07 <= '" & a_4 & "' or taa02 = '" & ka1 & "' and taa03 = '" & ka2 & "' and taa04 = '" & ka3 & "' and taa138 = '" & ka4 & "' and taa139 = '" & ka5 & "' and taa140 = '" & ka8 & "' and taa07 >= '" & a4 & "' and taa07 <= '" & a_4 & "' order by taa07 "

                ElseIf ka1 <> "" And ka2 <> "" And ka3 <> "" And ka4 <> "" And ka5 <> "" And ka6 <> "" Then

                    ' All six filters applied, including ka6 on taa06, together with the price
                    ' range.
                    strSQL4 = "select * from qq1 where taa02 = '" & ka1 & "' and taa03 = '" & ka2 & "' and taa04 = '" & ka3 & "' and taa138 = '" & ka4 & "' and taa139 = '" & ka5 & "' and taa06 = '" & ka6 & "' and taa140 = '" & ka7 & "' and taa07 >= '" & a4 & "' and taa07 <= '" & a_4 & "' or taa02 = '" & ka1 & "' and taa03 = '" & ka2 & "' and taa04 = '" & ka3 & "' and taa138 = '" & ka4 & "' and taa139 = '" & ka5 & "' and taa06 = '" & ka6 & "' and taa140 = '" & ka8 & "' and taa07 >= '" & a4 & "' and taa07 <= '" & a_4 & "' order by taa07 "

                ElseIf ka1 <> "" And ka2 = "" And ka3 = "" And ka4 = "" And ka5 = "" And ka6 <> "" Then

                    ' ka1 and ka6 only. The middle filters must all be blank to reach this branch.
                    strSQL4 = "select * from qq1 where taa02 = '" & ka1 & "' and taa06 = '" & ka6 & "' and taa140 = '" & ka7 & "' and taa07 >= '" & a4 & "' and taa07 <= '" & a_4 & "' or taa02 = '" & ka1 & "' and taa06 = '" & ka6 & "' and taa140 = '" & ka8 & "' and taa07 >= '" & a4 & "' and taa07 <= '" & a_4 & "' order by taa07 "

                ElseIf ka1 <> "" And ka2 <> "" And ka3 = "" And ka4 = "" And ka5 = "" And ka6 <> "" Then

                    ' ka1, ka2 and ka6 set, with ka3, ka4 and ka5 blank.
                    strSQL4 = "select * from qq1 where taa02 = '" & ka1 & "' and taa03 = '" & ka2 & "' and taa06 = '" & ka6 & "' and taa140 = '" & ka7 & "' and taa07 >= '" & a4 & "' and taa07 <= '" & a_4 & "' or taa02 = '" & ka1 & "' and taa03 = '" & ka2 & "' and taa06 = '" & ka6 & "' and taa140 = '" & ka8 & "' and taa07 >= '" & a4 & "' and taa07 <= '" & a_4 & "' order by taa07 "

                ElseIf ka1 <> "" And ka2 <> "" And ka3 <> "" And ka4 = "" And ka5 = "" And ka6 <> "" Then

                    ' ka1, ka2, ka3 and ka6 set, with ka4 and ka5 blank.
                    strSQL4 = "select * from qq1 where taa02 = '" & ka1 & "' and taa03 = '" & ka2 & "' and taa04 = '" & ka3 & "' and taa06 = '" & ka6 & "' and taa140 = '" & ka7 & "' and taa07 >= '" & a4 & "' and taa07 <= '" & a_4 & "' or taa02 = '" & ka1 & "' and taa03 = '" & ka2 & "' and taa04 = '" & ka3 & "' and taa06 = '" & ka6 & "' and taa140 = '" & ka8 & "' and taa07 >= '" & a4 & "' and taa07 <= '" & a_4 & "' order by taa07 "

                ElseIf ka1 <> "" And ka3 <> "" And ka4 = "" And ka5 = "" And ka6 <> "" Then

                    ' The test above does not check ka2. Any case with ka2 filled is already taken
                    ' by the previous branch, so this branch only runs with ka2 blank, and the
                    ' query has no taa03 condition.
                    strSQL4 = "select * from qq1 where taa02 = '" & ka1 & "' and taa04 = '" & ka3 & "' and taa06 = '" & ka6 & "' and taa140 = '" & ka7 & "' and taa07 >= '" & a4 & "' and taa07 <= '" & a_4 & "' or taa02 = '" & ka1 & "' and taa04 = '" & ka3 & "' and taa06 = '" & ka6 & "' and taa140 = '" & ka8 & "' and taa07 >= '" & a4 & "' and taa07 <= '" & a_4 & "' order by taa07 "

                ElseIf ka1 <> "" And ka2 <> "" And ka3 <> "" And ka4 <> "" And ka5 = "" And ka6 <> "" Then

                    ' ka1 through ka4 plus ka6 set, with only ka5 blank.
                    strSQL4 = "select * from qq1 where taa02 = '" & ka1 & "' and taa03 = '" & ka2 & "' and taa04 = '" & ka3 & "' and taa138 = '" & ka4 & "' and taa06 = '" & ka6 & "' and taa140 = '" & ka7 & "' and taa07 >= '" & a4 & "' and taa07 <= '" & a_4 & "' or taa02 = '" & ka1 & "' and taa03 = '" & ka2 & "' and taa04 = '" & ka3 & "' and taa138 = '" & ka4 & "' and taa06 = '" & ka6 & "' and taa140 = '" & ka8 & "' and taa07 >= '" & a4 & "' and taa07 <= '" & a_4 & "' order by taa07 "

                Else

                    ' Any combination not matched above, such as a later filter set while an
                    ' earlier one is blank, lands here. It keeps only the ka1 and price
                    ' conditions, and an empty ka1 matches every location.
                    strSQL4 = "select * from qq1 where (taa02 = '" & ka1 & "' or '" & ka1 & "' = '') and taa140 = '" & ka7 & "' and taa07 >= '" & a4 & "' and taa07 <= '" & a_4 & "' or (taa02 = '" & ka1 & "' or '" & ka1 & "' = '') and taa140 = '" & ka8 & "' and taa07 >= '" & a4 & "' and taa07 <= '" & a_4 & "' order by taa07 "

                End If

            ElseIf ka7 = "آجار" Then

                ' The rent queries below never use the price bounds a4 and a_4. They filter on the
                ' period code in taa152 instead and sort by taa05 rather than taa07.
                ka8 = "آجار أو بيع"


                ' colm_e is a form-level field that this method only writes. It becomes 0 when one
                ' of the four period texts is chosen and 1 when the period box holds anything
                ' else, including empty text.
                If ComboBox16.Text = "يومي" Then

                    colm_e = 0

                ElseIf ComboBox16.Text = "اسبوعي" Then

                    colm_e = 0

                ElseIf ComboBox16.Text = "شهري" Then

                    colm_e = 0

                ElseIf ComboBox16.Text = "سنوي" Then

                    colm_e = 0

                Else

                    colm_e = 1

                End If


                ' In rent mode only the ka1..ka5 prefix decides the outer branch. Inside each
                ' branch ka6 is an optional extra filter on taa06, and the period box adds a
                ' taa152 condition.
                If ka1 = "" And ka2 = "" And ka3 = "" And ka4 = "" And ka5 = "" Then

                    If ka6 = "" Then

                        ' The period box maps to taa152 codes: daily '3', weekly '2', monthly '1',
                        ' yearly '0'. The display loop below decodes the same mapping.
                        If ComboBox16.Text = "يومي" Then

                            ' No location-type filters at all. Only the mode and the daily code
                            ' restrict rows, in both halves of the OR.
                            strSQL4 = "select * from qq1 where taa140 = '" & ka7 & "' and taa152 = '3' or taa140 = '" & ka8 & "' and taa152 = '3' order by taa05 "

                        ElseIf ComboBox16.Text = "اسبوعي" Then

                            strSQL4 = "select * from qq1 where taa140 = '" & ka7 & "' and taa152 = '2' or taa140 = '" & ka8 & "' and taa152 = '2' order by taa05 "

                        ElseIf ComboBox16.Text = "شهري" Then

                            strSQL4 = "select * from qq1 where taa140 = '" & ka7 & "' and taa152 = '1' or taa140 = '" & ka8 & "' and taa152 = '1' order by taa05 "

                        ElseIf ComboBox16.Text = "سنوي" Then

                            strSQL4 = "select * from qq1 where taa140 = '" & ka7 & "' and taa152 = '0' or taa140 = '" & ka8 & "' and taa152 = '0' order by taa05 "

                        Else

                            ' Any other period text, including empty, drops the taa152 condition
                            ' and returns every rent or combined row.
                            strSQL4 = "select * from qq1 where taa140 = '" & ka7 & "' or taa140 = '" & ka8 & "' order by taa05 "

                        End If

                    Else

                        ' ka6 is the only filter set, so each query restricts taa06 alone, plus
                        ' the mode and the optional period code.
                        If ComboBox16.Text = "يومي" Then

                            strSQL4 = "select * from qq1 where taa06 = '" & ka6 & "' and taa140 = '" & ka7 & "' and taa152 = '3' or taa06 = '" & ka6 & "' and taa140 = '" & ka8 & "' and taa152 = '3' order by taa05 "

                        ElseIf ComboBox16.Text = "اسبوعي" Then

                            strSQL4 = "select * from qq1 where taa06 = '" & ka6 & "' and taa140 = '" & ka7 & "' and taa152 = '2' or taa06 = '" & ka6 & "' and taa140 = '" & ka8 & "' and taa152 = '2' order by taa05 "

                        ElseIf ComboBox16.Text = "شهري" Then

                            strSQL4 = "select * from qq1 where taa06 = '" & ka6 & "' and taa140 = '" & ka7 & "' and taa152 = '1' or taa06 = '" & ka6 & "' and taa140 = '" & ka8 & "' and taa152 = '1' order by taa05 "

                        ElseIf ComboBox16.Text = "سنوي" Then

                            strSQL4 = "select * from qq1 where taa06 = '" & ka6 & "' and taa140 = '" & ka7 & "' and taa152 = '0' or taa06 = '" & ka6 & "' and taa140 = '" & ka8 & "' and taa152 = '0' order by taa05 "

                        Else

                            strSQL4 = "select * from qq1 where taa06 = '" & ka6 & "' and taa140 = '" & ka7 & "' or taa06 = '" & ka6 & "' and taa140 = '" & ka8 & "' order by taa05 "

                        End If

                    End If

                ElseIf ka1 <> "" And ka2 = "" And ka3 = "" And ka4 = "" And ka5 = "" Then

                    ' ka1 set and ka2..ka5 blank. The two halves filter on taa02 and differ only
                    ' in the taa140 value.
                    If ka6 = "" Then

                        If ComboBox16.Text = "يومي" Then

                            strSQL4 = "select * from qq1 where taa02 = '" & ka1 & "' and taa140 = '" & ka7 & "' and taa152 = '3' or taa02 = '" & ka1 & "' and taa140 = '" & ka8 & "' and taa152 = '3' order by taa05 "

                        ElseIf ComboBox16.Text = "اسبوعي" Then

                            strSQL4 = "select * from qq1 where taa02 = '" & ka1 & "' and taa140 = '" & ka7 & "' and taa152 = '2' or taa02 = '" & ka1 & "' and taa140 = '" & ka8 & "' and taa152 = '2' order by taa05 "

                        ElseIf ComboBox16.Text = "شهري" Then

                            strSQL4 = "select * from qq1 where taa02 = '" & ka1 & "' and taa140 = '" & ka7 & "' and taa152 = '1' or taa02 = '" & ka1 & "' and taa140 = '" & ka8 & "' and taa152 = '1' order by taa05 "

                        ElseIf ComboBox16.Text = "سنوي" Then

                            strSQL4 = "select * from qq1 where taa02 = '" & ka1 & "' and taa140 = '" & ka7 & "' and taa152 = '0' or taa02 = '" & ka1 & "' and taa140 = '" & ka8 & "' and taa152 = '0' order by taa05 "

                        Else

                            strSQL4 = "select * from qq1 where taa02 = '" & ka1 & "' and taa140 = '" & ka7 & "' or taa02 = '" & ka1 & "' and taa140 = '" & ka8 & "' order by taa05 "

                        End If

                    Else

                        ' Same as the previous group with the extra taa06 condition from ka6.
                        If ComboBox16.Text = "يومي" Then

                            strSQL4 = "select * from qq1 where taa02 = '" & ka1 & "' and taa06 = '" & ka6 & "' and taa140 = '" & ka7 & "' and taa152 = '3' or taa02 = '" & ka1 & "' and taa06 = '" & ka6 & "' and taa140 = '" & ka8 & "' and taa152 = '3' order by taa05 "

                        ElseIf ComboBox16.Text = "اسبوعي" Then

                            strSQL4 = "select * from qq1 where taa02 = '" & ka1 & "' and taa06 = '" & ka6 & "' and taa140 = '" & ka7 & "' and taa152 = '2' or taa02 = '" & ka1 & "' and taa06 = '" & ka6 & "' and taa140 = '" & ka8 & "' and taa152 = '2' order by taa05 "

                        ElseIf ComboBox16.Text = "شهري" Then

                            strSQL4 = "select * from qq1 where taa02 = '" & ka1 & "' and taa06 = '" & ka6 & "' and taa140 = '" & ka7 & "' and taa152 = '1' or taa02 = '" & ka1 & "' and taa06 = '" & ka6 & "' and taa140 = '" & ka8 & "' and taa152 = '1' order by taa05 "

                        ElseIf ComboBox16.Text = "سنوي" Then

                            strSQL4 = "select * from qq1 where taa02 = '" & ka1 & "' and taa06 = '" & ka6 & "' and taa140 = '" & ka7 & "' and taa152 = '0' or taa02 = '" & ka1 & "' and taa06 = '" & ka6 & "' and taa140 = '" & ka8 & "' and taa152 = '0' order by taa05 "

                        Else

                            strSQL4 = "select * from qq1 where taa02 = '" & ka1 & "' and taa06 = '" & ka6 & "' and taa140 = '" & ka7 & "' or taa02 = '" & ka1 & "' and taa06 = '" & ka6 & "' and taa140 = '" & ka8 & "' order by taa05 "

                        End If

                    End If

                ElseIf ka1 <> "" And ka2 <> "" And ka3 = "" And ka4 = "" And ka5 = "" Then

                    ' ka1 and ka2 set. taa02 and taa03 are repeated in both halves of the OR.
                    If ka6 = "" Then

                        If ComboBox16.Text = "يومي" Then

                            strSQL4 = "select * from qq1 where taa02 = '" & ka1 & "' and taa03 = '" & ka2 & "' and taa140 = '" & ka7 & "' and taa152 = '3' or taa02 = '" & ka1 & "' and taa03 = '" & ka2 & "' and taa140 = '" & ka8 & "' and taa152 = '3' order by taa05 "

                        ElseIf ComboBox16.Text = "اسبوعي" Then

                            strSQL4 = "select * from qq1 where taa02 = '" & ka1 & "' and taa03 = '" & ka2 & "' and taa140 = '" & ka7 & "' and taa152 = '2' or taa02 = '" & ka1 & "' and taa03 = '" & ka2 & "' and taa140 = '" & ka8 & "' and taa152 = '2' order by taa05 "

                        ElseIf ComboBox16.Text = "شهري" Then

                            strSQL4 = "select * from qq1 where taa02 = '" & ka1 & "' and taa03 = '" & ka2 & "' and taa140 = '" & ka7 & "' and taa152 = '1' or taa02 = '" & ka1 & "' and taa03 = '" & ka2 & "' and taa140 = '" & ka8 & "' and taa152 = '1' order by taa05 "

                        ElseIf ComboBox16.Text = "سنوي" Then

                            strSQL4 = "select * from qq1 where taa02 = '" & ka1 & "' and taa03 = '" & ka2 & "' and taa140 = '" & ka7 & "' and taa152 = '0' or taa02 = '" & ka1 & "' and taa03 = '" & ka2 & "' and taa140 = '" & ka8 & "' and taa152 = '0' order by taa05 "

                        Else

                            strSQL4 = "select * from qq1 where taa02 = '" & ka1 & "' and taa03 = '" & ka2 & "' and taa140 = '" & ka7 & "' or taa02 = '" & ka1 & "' and taa03 = '" & ka2 & "' and taa140 = '" & ka8 & "' order by taa05 "

                        End If

                    Else

                        ' ka1, ka2 and ka6 set. The period code is optional as before.
                        If ComboBox16.Text = "يومي" Then

                            strSQL4 = "select * from qq1 where taa02 = '" & ka1 & "' and taa03 = '" & ka2 & "' and taa06 = '" & ka6 & "' and taa140 = '" & ka7 & "' and taa152 = '3' or taa02 = '" & ka1 & "' and taa03 = '" & ka2 & "' and taa06 = '" & ka6 & "' and taa140 = '" & ka8 & "' and taa152 = '3' order by taa05 "

                        ElseIf ComboBox16.Text = "اسبوعي" Then

                            strSQL4 = "select * from qq1 where taa02 = '" & ka1 & "' and taa03 = '" & ka2 & "' and taa06 = '" & ka6 & "' and taa140 = '" & ka7 & "' and taa152 = '2' or taa02 = '" & ka1 & "' and taa03 = '" & ka2 & "' and taa06 = '" & ka6 & "' and taa140 = '" & ka8 & "' and taa152 = '2' order by taa05 "

                        ElseIf ComboBox16.Text = "شهري" Then

                            strSQL4 = "select * from qq1 where taa02 = '" & ka1 & "' and taa03 = '" & ka2 & "' and taa06 = '" & ka6 & "' and taa140 = '" & ka7 & "' and taa152 = '1' or taa02 = '" & ka1 & "' and taa03 = '" & ka2 & "' and taa06 = '" & ka6 & "' and taa140 = '" & ka8 & "' and taa152 = '1' order by taa05 "

                        ElseIf ComboBox16.Text = "سنوي" Then

                            strSQL4 = "select * from qq1 where taa02 = '" & ka1 & "' and taa03 = '" & ka2 & "' and taa06 = '" & ka6 & "' and taa140 = '" & ka7 & "' and taa152 = '0' or taa02 = '" & ka1 & "' and taa03 = '" & ka2 & "' and taa06 = '" & ka6 & "' and taa140 = '" & ka8 & "' and taa152 = '0' order by taa05 "

                        Else

                            strSQL4 = "select * from qq1 where taa02 = '" & ka1 & "' and taa03 = '" & ka2 & "' and taa06 = '" & ka6 & "' and taa140 = '" & ka7 & "' or taa02 = '" & ka1 & "' and taa03 = '" & ka2 & "' and taa06 = '" & ka6 & "' and taa140 = '" & ka8 & "' order by taa05 "

                        End If

                    End If


                ElseIf ka1 <> "" And ka2 <> "" And ka3 <> "" And ka4 = "" And ka5 = "" Then

                    ' ka1, ka2 and ka3 set, adding taa04.
                    If ka6 = "" Then

                        If ComboBox16.Text = "يومي" Then

                            strSQL4 = "select * from qq1 where taa02 = '" & ka1 & "' and taa03 = '" & ka2 & "' and taa04 = '" & ka3 & "' and taa140 = '" & ka7 & "' and taa152 = '3' or taa02 = '" & ka1 & "' and taa03 = '" & ka2 & "' and taa04 = '" & ka3 & "' and taa140 = '" & ka8 & "' and taa152 = '3' order by taa05 "

                        ElseIf ComboBox16.Text = "اسبوعي" Then

                            strSQL4 = "select * from qq1 where taa02 = '" & ka1 & "' and taa03 = '" & ka2 & "' and taa04 = '" & ka3 & "' and taa140 = '" & ka7 & "' and taa152 = '2' or taa02 = '" & ka1 & "' and taa03 = '" & ka2 & "' and taa04 = '" & ka3 & "' and taa140 = '" & ka8 & "' and taa152 = '2' order by taa05 "

                        ElseIf ComboBox16.Text = "شهري" Then

                            strSQL4 = "select * from qq1 where taa02 = '" & ka1 & "' and taa03 = '" & ka2 & "' and taa04 = '" & ka3 & "' and taa140 = '" & ka7 & "' and taa152 = '1' or taa02 = '" & ka1 & "' and taa03 = '" & ka2 & "' and taa04 = '" & ka3 & "' and taa140 = '" & ka8 & "' and taa152 = '1' order by taa05 "

                        ElseIf ComboBox16.Text = "سنوي" Then

                            strSQL4 = "select * from qq1 where taa02 = '" & ka1 & "' and taa03 = '" & ka2 & "' and taa04 = '" & ka3 & "' and taa140 = '" & ka7 & "' and taa152 = '0' or taa02 = '" & ka1 & "' and taa03 = '" & ka2 & "' and taa04 = '" & ka3 & "' and taa140 = '" & ka8 & "' and taa152 = '0' order by taa05 "

                        Else

                            strSQL4 = "select * from qq1 where taa02 = '" & ka1 & "' and taa03 = '" & ka2 & "' and taa04 = '" & ka3 & "' and taa140 = '" & ka7 & "' or taa02 = '" & ka1 & "' and taa03 = '" & ka2 & "' and taa04 = '" & ka3 & "' and taa140 = '" & ka8 & "' order by taa05 "

                        End If

                    Else

                        ' Adds taa06 to the three-filter case.
                        If ComboBox16.Text = "يومي" Then

                            strSQL4 = "select * from qq1 where taa02 = '" & ka1 & "' and taa03 = '" & ka2 & "' and taa04 = '" & ka3 & "' and taa06 = '" & ka6 & "' and taa140 = '" & ka7 & "' and taa152 = '3' or taa02 = '" & ka1 & "' and taa03 = '" & ka2 & "' and taa04 = '" & ka3 & "' and taa06 = '" & ka6 & "' and taa140 = '" & ka8 & "' and taa152 = '3' order by taa05 "

                        ElseIf ComboBox16.Text = "اسبوعي" Then

                            strSQL4 = "select * from qq1 where taa02 = '" & ka1 & "' and taa03 = '" & ka2 & "' and taa04 = '" & ka3 & "' and taa06 = '" & ka6 & "' and taa140 = '" & ka7 & "' and taa152 = '2' or taa02 = '" & ka1 & "' and taa03 = '" & ka2 & "' and taa04 = '" & ka3 & "' and taa06 = '" & ka6 & "' and taa140 = '" & ka8 & "' and taa152 = '2' order by taa05 "

                        ElseIf ComboBox16.Text = "شهري" Then

                            strSQL4 = "select * from qq1 where taa02 = '" & ka1 & "' and taa03 = '" & ka2 & "' and taa04 = '" & ka3 & "' and taa06 = '" & ka6 & "' and taa140 = '" & ka7 & "' and taa152 = '1' or taa02 = '" & ka1 & "' and taa03 = '" & ka2 & "' and taa04 = '" & ka3 & "' and taa06 = '" & ka6 & "' and taa140 = '" & ka8 & "' and taa152 = '1' order by taa05 "

                        ElseIf ComboBox16.Text = "سنوي" Then

                            strSQL4 = "select * from qq1 where taa02 = '" & ka1 & "' and taa03 = '" & ka2 & "' and taa04 = '" & ka3 & "' and taa06 = '" & ka6 & "' and taa140 = '" & ka7 & "' and taa152 = '0' or taa02 = '" & ka1 & "' and taa03 = '" & ka2 & "' and taa04 = '" & ka3 & "' and taa06 = '" & ka6 & "' and taa140 = '" & ka8 & "' and taa152 = '0' order by taa05 "

                        Else

                            strSQL4 = "select * from qq1 where taa02 = '" & ka1 & "' and taa03 = '" & ka2 & "' and taa04 = '" & ka3 & "' and taa06 = '" & ka6 & "' and taa140 = '" & ka7 & "' or taa02 = '" & ka1 & "' and taa03 = '" & ka2 & "' and taa04 = '" & ka3 & "' and taa06 = '" & ka6 & "' and taa140 = '" & ka8 & "' order by taa05 "

                        End If

                    End If

                ElseIf ka1 <> "" And ka2 <> "" And ka3 <> "" And ka4 <> "" And ka5 = "" Then

                    ' ka1 through ka4 set. ka4 is compared with taa138.
                    If ka6 = "" Then

                        If ComboBox16.Text = "يومي" Then

                            strSQL4 = "select * from qq1 where taa02 = '" & ka1 & "' and taa03 = '" & ka2 & "' and taa04 = '" & ka3 & "' and taa138 = '" & ka4 & "' and taa140 = '" & ka7 & "' and taa152 = '3' or taa02 = '" & ka1 & "' and taa03 = '" & ka2 & "' and taa04 = '" & ka3 & "' and taa138 = '" & ka4 & "' and taa140 = '" & ka8 & "' and taa152 = '3' order by taa05 "

                        ElseIf ComboBox16.Text = "اسبوعي" Then

                            strSQL4 = "select * from qq1 where taa02 = '" & ka1 & "' and taa03 = '" & ka2 & "' and taa04 = '" & ka3 & "' and taa138 = '" & ka4 & "' and taa140 = '" & ka7 & "' and taa152 = '2' or taa02 = '" & ka1 & "' and taa03 = '" & ka2 & "' and taa04 = '" & ka3 & "' and taa138 = '" & ka4 & "' and taa140 = '" & ka8 & "' and taa152 = '2' order by taa05 "

                        ElseIf ComboBox16.Text = "شهري" Then

                            strSQL4 = "select * from qq1 where taa02 = '" & ka1 & "' and taa03 = '" & ka2 & "' and taa04 = '" & ka3 & "' and taa138 = '" & ka4 & "' and taa140 = '" & ka7 & "' and taa152 = '1' or taa02 = '" & ka1 & "' and taa03 = '" & ka2 & "' and taa04 = '" & ka3 & "' and taa138 = '" & ka4 & "' and taa140 = '" & ka8 & "' and taa152 = '1' order by taa05 "

                        ElseIf ComboBox16.Text = "سنوي" Then

                            strSQL4 = "select * from qq1 where taa02 = '" & ka1 & "' and taa03 = '" & ka2 & "' and taa04 = '" & ka3 & "' and taa138 = '" & ka4 & "' and taa140 = '" & ka7 & "' and taa152 = '0' or taa02 = '" & ka1 & "' and taa03 = '" & ka2 & "' and taa04 = '" & ka3 & "' and taa138 = '" & ka4 & "' and taa140 = '" & ka8 & "' and taa152 = '0' order by taa05 "

                        Else

                            strSQL4 = "select * from qq1 where taa02 = '" & ka1 & "' and taa03 = '" & ka2 & "' and taa04 = '" & ka3 & "' and taa138 = '" & ka4 & "' and taa140 = '" & ka7 & "' or taa02 = '" & ka1 & "' and taa03 = '" & ka2 & "' and taa04 = '" & ka3 & "' and taa138 = '" & ka4 & "' and taa140 = '" & ka8 & "' order by taa05 "

                        End If

                    Else

                        ' Four prefix filters plus taa06.
                        If ComboBox16.Text = "يومي" Then

                            strSQL4 = "select * from qq1 where taa02 = '" & ka1 & "' and taa03 = '" & ka2 & "' and taa04 = '" & ka3 & "' and taa138 = '" & ka4 & "' and taa06 = '" & ka6 & "' and taa140 = '" & ka7 & "' and taa152 = '3' or taa02 = '" & ka1 & "' and taa03 = '" & ka2 & "' and taa04 = '" & ka3 & "' and taa138 = '" & ka4 & "' and taa06 = '" & ka6 & "' and taa140 = '" & ka8 & "' and taa152 = '3' order by taa05 "

                        ElseIf ComboBox16.Text = "اسبوعي" Then

                            strSQL4 = "select * from qq1 where taa02 = '" & ka1 & "' and taa03 = '" & ka2 & "' and taa04 = '" & ka3 & "' and taa138 = '" & ka4 & "' and taa06 = '" & ka6 & "' and taa140 = '" & ka7 & "' and taa152 = '2' or taa02 = '" & ka1 & "' and taa03 = '" & ka2 & "' and taa04 = '" & ka3 & "' and taa138 = '" & ka4 & "' and taa06 = '" & ka6 & "' and taa140 = '" & ka8 & "' and taa152 = '2' order by taa05 "

                        ElseIf ComboBox16.Text = "شهري" Then

                            strSQL4 = "select * from qq1 where taa02 = '" & ka1 & "' and taa03 = '" & ka2 & "' and taa04 = '" & ka3 & "' and taa138 = '" & ka4 & "' and taa06 = '" & ka6 & "' and taa140 = '" & ka7 & "' and taa152 = '1' or taa02 = '" & ka1 & "' and taa03 = '" & ka2 & "' and taa04 = '" & ka3 & "' and taa138 = '" & ka4 & "' and taa06 = '" & ka6 & "' and taa140 = '" & ka8 & "' and taa152 = '1' order by taa05 "

                        ElseIf ComboBox16.Text = "سنوي" Then

                            strSQL4 = "select * from qq1 where taa02 = '" & ka1 & "' and taa03 = '" & ka2 & "' and taa04 = '" & ka3 & "' and taa138 = '" & ka4 & "' and taa06 = '" & ka6 & "' and taa140 = '" & ka7 & "' and taa152 = '0' or taa02 = '" & ka1 & "' and taa03 = '" & ka2 & "' and taa04 = '" & ka3 & "' and taa138 = '" & ka4 & "' and taa06 = '" & ka6 & "' and taa140 = '" & ka8 & "' and taa152 = '0' order by taa05 "

                        Else

                            strSQL4 = "select * from qq1 where taa02 = '" & ka1 & "' and taa03 = '" & ka2 & "' and taa04 = '" & ka3 & "' and taa138 = '" & ka4 & "' and taa06 = '" & ka6 & "' and taa140 = '" & ka7 & "' or taa02 = '" & ka1 & "' and taa03 = '" & ka2 & "' and taa04 = '" & ka3 & "' and taa138 = '" & ka4 & "' and taa06 = '" & ka6 & "' and taa140 = '" & ka8 & "' order by taa05 "

                        End If

                    End If

                ElseIf ka1 <> "" And ka2 <> "" And ka3 <> "" And ka4 <> "" And ka5 <> "" Then

                    ' All five prefix filters set. ka5 is compared with taa139.
                    If ka6 = "" Then

                        If ComboBox16.Text = "يومي" Then

                            strSQL4 = "select * from qq1 where taa02 = '" & ka1 & "' and taa03 = '" & ka2 & "' and taa04 = '" & ka3 & "' and taa138 = '" & ka4 & "' and taa139 = '" & ka5 & "' and taa140 = '" & ka7 & "' and taa152 = '3' or taa02 = '" & ka1 & "' and taa03 = '" & ka2 & "' and taa04 = '" & ka3 & "' and taa138 = '" & ka4 & "' and taa139 = '" & ka5 & "' and taa140 = '" & ka8 & "' and taa152 = '3' order by taa05 "

                        ElseIf ComboBox16.Text = "اسبوعي" Then

                            strSQL4 = "select * from qq1 where taa02 = '" & ka1 & "' and taa03 = '" & ka2 & "' and taa04 = '" & ka3 & "' and taa138 = '" & ka4 & "' and taa139 = '" & ka5 & "' and taa140 = '" & ka7 & "' and taa152 = '2' or taa02 = '" & ka1 & "' and taa03 = '" & ka2 & "' and taa04 = '" & ka3 & "' and taa138 = '" & ka4 & "' and taa139 = '" & ka5 & "' and taa140 = '" & ka8 & "' and taa152 = '2' order by taa05 "

                        ElseIf ComboBox16.Text = "شهري" Then

                            strSQL4 = "select * from qq1 where taa02 = '" & ka1 & "' and taa03 = '" & ka2 & "' and taa04 = '" & ka3 & "' and taa138 = '" & ka4 & "' and taa139 = '" & ka5 & "' and taa140 = '" & ka7 & "' and taa152 = '1' or taa02 = '" & ka1 & "' and taa03 = '" & ka2 & "' and taa04 = '" & ka3 & "' and taa138 = '" & ka4 & "' and taa139 = '" & ka5 & "' and taa140 = '" & ka8 & "' and taa152 = '1' order by taa05 "

                        ElseIf ComboBox16.Text = "سنوي" Then

                            strSQL4 = "select * from qq1 where taa02 = '" & ka1 & "' and taa03 = '" & ka2 & "' and taa04 = '" & ka3 & "' and taa138 = '" & ka4 & "' and taa139 = '" & ka5 & "' and taa140 = '" & ka7 & "' and taa152 = '0' or taa02 = '" & ka1 & "' and taa03 = '" & ka2 & "' and taa04 = '" & ka3 & "' and taa138 = '" & ka4 & "' and taa139 = '" & ka5 & "' and taa140 = '" & ka8 & "' and taa152 = '0' order by taa05 "

                        Else

                            strSQL4 = "select * from qq1 where taa02 = '" & ka1 & "' and taa03 = '" & ka2 & "' and taa04 = '" & ka3 & "' and taa138 = '" & ka4 & "' and taa139 = '" & ka5 & "' and taa140 = '" & ka7 & "' or taa02 = '" & ka1 & "' and taa03 = '" & ka2 & "' and taa04 = '" & ka3 & "' and taa138 = '" & ka4 & "' and taa139 = '" & ka5 & "' and taa140 = '" & ka8 & "' order by taa05 "

                        End If

                    Else

                        ' Every filter, ka1 through ka6, applied together with the optional period
                        ' code.
                        If ComboBox16.Text = "يومي" Then

                            strSQL4 = "select * from qq1 where taa02 = '" & ka1 & "' and taa03 = '" & ka2 & "' and taa04 = '" & ka3 & "' and taa138 = '" & ka4 & "' and taa139 = '" & ka5 & "' and taa06 = '" & ka6 & "' and taa140 = '" & ka7 & "' and taa152 = '3' or taa02 = '" & ka1 & "' and taa03 = '" & ka2 & "' and taa04 = '" & ka3 & "' and taa138 = '" & ka4 & "' and taa139 = '" & ka5 & "' and taa06 = '" & ka6 & "' and taa140 = '" & ka8 & "' and taa152 = '3' order by taa05 "

                        ElseIf ComboBox16.Text = "اسبوعي" Then

                            strSQL4 = "select * from qq1 where taa02 = '" & ka1 & "' and taa03 = '" & ka2 & "' and taa04 = '" & ka3 & "' and taa138 = '" & ka4 & "' and taa139 = '" & ka5 & "' and taa06 = '" & ka6 & "' and taa140 = '" & ka7 & "' and taa152 = '2' or taa02 = '" & ka1 & "' and taa03 = '" & ka2 & "' and taa04 = '" & ka3 & "' and taa138 = '" & ka4 & "' and taa139 = '" & ka5 & "' and taa06 = '" & ka6 & "' and taa140 = '" & ka8 & "' and taa152 = '2' order by taa05 "

                        ElseIf ComboBox16.Text = "شهري" Then

                            strSQL4 = "select * from qq1 where taa02 = '" & ka1 & "' and taa03 = '" & ka2 & "' and taa04 = '" & ka3 & "' and taa138 = '" & ka4 & "' and taa139 = '" & ka5 & "' and taa06 = '" & ka6 & "' and taa140 = '" & ka7 & "' and taa152 = '1' or taa02 = '" & ka1 & "' and taa03 = '" & ka2 & "' and taa04 = '" & ka3 & "' and taa138 = '" & ka4 & "' and taa139 = '" & ka5 & "' and taa06 = '" & ka6 & "' and taa140 = '" & ka8 & "' and taa152 = '1' order by taa05 "

                        ElseIf ComboBox16.Text = "سنوي" Then

                            strSQL4 = "select * from qq1 where taa02 = '" & ka1 & "' and taa03 = '" & ka2 & "' and taa04 = '" & ka3 & "' and taa138 = '" & ka4 & "' and taa139 = '" & ka5 & "' and taa06 = '" & ka6 & "' and taa140 = '" & ka7 & "' and taa152 = '0' or taa02 = '" & ka1 & "' and taa03 = '" & ka2 & "' and taa04 = '" & ka3 & "' and taa138 = '" & ka4 & "' and taa139 = '" & ka5 & "' and taa06 = '" & ka6 & "' and taa140 = '" & ka8 & "' and taa152 = '0' order by taa05 "

                        Else

                            ' Fullest rent query without a period restriction.
                            strSQL4 = "select * from qq1 where taa02 = '" & ka1 & "' and taa03 = '" & ka2 & "' and taa04 = '" & ka3 & "' and taa138 = '" & ka4 & "' and taa139 = '" & ka5 & "' and taa06 = '" & ka6 & "' and taa140 = '" & ka7 & "' or taa02 = '" & ka1 & "' and taa03 = '" & ka2 & "' and taa04 = '" & ka3 & "' and taa138 = '" & ka4 & "' and taa139 = '" & ka5 & "' and taa06 = '" & ka6 & "' and taa140 = '" & ka8 & "' order by taa05 "

                        End If

                    End If

                Else

                    ' Reached when the rent filters have a gap, for example ka2 filled while ka1
                    ' is blank. Every filter and the period box are then ignored, all rent and
                    ' combined rows are returned, and the sort switches to taa07.
                    strSQL4 = "select * from qq1 where taa140 = '" & ka7 & "' or taa140 = '" & ka8 & "' order by taa07 "

                End If

            Else

                ' Leaves without touching the database when the mode is neither sale nor rent.
                Exit Sub

            End If

            ' The adapter takes strSQL4 and CSUD directly. Fill opens the connection itself when
            ' needed and closes it again if it opened it.
            data_adapter4 = New SqlClient.SqlDataAdapter(strSQL4, CSUD)
            ' A new DataSet on every call keeps rows from earlier searches out of Tables(0).
            data_set4 = New DataSet
            data_adapter4.Fill(data_set4)

            ' Index of the last row. With no rows this is -1, so the loop body never runs and the
            ' list stays empty.
            kk4 = data_set4.Tables(0).Rows.Count - 1

            For i As Integer = 0 To kk4

                data_row4 = data_set4.Tables(0).Rows(i)

                ' a10 is a 1-based running number for display, not a value from the table. The
                ' third row shows "3".
                a10 = (i + 1)

                ' Val turns the stored values into numbers, so the key and the taa07 price display
                ' without leading zeros or trailing non-numeric text.
                a11 = Val(data_row4.Item("taa01"))
                ' taa05, taa06 and taa140 are assigned to String directly. A database null in one
                ' of them fails that conversion, which jumps to the Catch, and rows added so far
                ' stay in the list.
                a12 = data_row4.Item("taa05")
                a13 = Val(data_row4.Item("taa07"))

                a14 = data_row4.Item("taa06")
                a15 = data_row4.Item("taa140")


                ' taa152 picks both the period label and which price column is shown: 0 gives
                ' taa151 (yearly), 1 gives taa150, 2 gives taa149 and 3 gives taa148 (daily). A
                ' code outside 0..3 assigns neither a20 nor a16, so the line reuses the previous
                ' row's values, or empty ones on the first row.
                If Val(data_row4.Item("taa152")) = 0 Then

                    a20 = "سنوي"

                    a16 = Val(data_row4.Item("taa151"))

                ElseIf Val(data_row4.Item("taa152")) = 1 Then

                    a20 = "شهري"

                    a16 = Val(data_row4.Item("taa150"))

                ElseIf Val(data_row4.Item("taa152")) = 2 Then

                    a20 = "اسبوعي"

                    a16 = Val(data_row4.Item("taa149"))

                ElseIf Val(data_row4.Item("taa152")) = 3 Then

                    a20 = "يومي"

                    a16 = Val(data_row4.Item("taa148"))

                End If

                ' Column order on each line: running number, taa01, taa05, taa07, taa06, period
                ' label, period price, taa140. ListView1's columns are expected in this same
                ' order.
                Item = ListView1.Items.Add(a10)

                Item.SubItems.Add(a11)
                Item.SubItems.Add(a12)
                Item.SubItems.Add(a13)
                Item.SubItems.Add(a14)
                Item.SubItems.Add(a20)
                Item.SubItems.Add(a16)
                Item.SubItems.Add(a15)


            Next i

        Catch ex As Exception
            ' Any failure in building, running or reading the query ends here. The message shows
            ' the exception text with a fixed caption, and whatever rows were already added remain
            ' visible.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2310")
        End Try
    End Sub

End Class
