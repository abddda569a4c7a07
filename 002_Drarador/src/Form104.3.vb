' Builds the next child code in the parent-child table treetable1, whose rows carry the columns
' mcom, mfraction, mnumber, mprime and mchek. new_id reads the parent row's fraction and number,
' then reads that parent's children of the requested kind sorted by fraction, and increments the
' last child's number as text. A trailing "9" rolls over into the digits to its left. With no
' children, a first code is built from the parent's number instead. Every intermediate value,
' including the SQL text, adapters and datasets, lives in variables declared outside the method,
' so one call's leftovers are visible to the next. The method relies on the connection CSUD and on
' the helper cutnum, whose "st" result marks the character after which digits are incremented.
Partial Public Class Form104
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns the next account code under parent f_name. With t1 "M" only children whose mchek is
    ''' 1, 4 or 5 count; with "G" all other children count. When no parent name is given, last_id
    ''' itself is the code that gets incremented.
    ''' </summary>
    Public Function new_id(ByVal f_name As String, ByVal last_id As String, ByVal t1 As String) As String
        ' Both database fills and all the string arithmetic run inside this Try. A connection
        ' failure, an SQL error or a failed digit conversion therefore ends in the Catch below
        ' with a message box, and the exception does not propagate to the caller.
        Try

            ' In Visual Basic a string compares equal to Nothing when it is empty, so both a null
            ' and an empty f_name skip the lookups and increment last_id directly.
            If Not f_name = Nothing Then
                ' The parent row is found by an exact match of mcom against f_name. Passing f_name
                ' as a parameter keeps its text out of the SQL string itself.
                strSQL1 = "select * from treetable1 where mcom=@mcom"
                ' A new adapter and dataset are created on every call, so no rows from an earlier
                ' lookup are reused. Fill opens the connection itself when it is closed and closes
                ' it again afterwards.
                data_adapter1 = New SqlClient.SqlDataAdapter(strSQL1, CSUD)
                data_adapter1.SelectCommand.Parameters.AddWithValue("@mcom", f_name)
                data_set1 = New DataSet
                data_adapter1.Fill(data_set1)
                ' kk1 is the index of the last row, so 0 means exactly one parent row matched.
                kk1 = data_set1.Tables(0).Rows.Count - 1
                ' frak and fnumbr are refreshed only when the parent lookup returns exactly one
                ' row. Otherwise the values these fields already hold are used below.
                If kk1 = 0 Then
                    data_row1 = data_set1.Tables(0).Rows(kk1)

                    ' The parent's mfraction becomes the LIKE prefix for the child query. mnumber
                    ' is used only by the first-child rule further down.
                    frak = data_row1.Item("mfraction")
                    fnumbr = data_row1.Item("mnumber")

                End If

                ' SQL binds AND before OR, so every alternative repeats the mfraction and mprime
                ' conditions. Dropping them from any alternative would match rows under other
                ' parents.
                If t1 = "M" Then
                    ' The same @frak and @fname appear in all three alternatives. SqlClient binds
                    ' one value to every occurrence of a named parameter, so the two AddWithValue
                    ' calls below are enough.
                    strSQL2 = "select * from treetable1 where mfraction like @frak and mchek = 1 and mprime = @fname or mfraction like @frak and mchek = 4 and mprime = @fname or mfraction like @frak and " +
                        "mchek = 5 and mprime = @fname order by mfraction asc"
                ElseIf t1 = "G" Then
                    ' This query takes the same children as the "M" query with the mchek test
                    ' inverted, so each kind is numbered from its own last child.
                    strSQL2 = "select * from treetable1 where mfraction like @frak and mchek <> 1 and mchek <> 4 and mchek <> 5 and mprime = @fname order by mfraction asc "
                End If

                ' The adapter runs the query text chosen by t1 above, on the same connection CSUD
                ' that the parent lookup used.
                data_adapter2 = New SqlClient.SqlDataAdapter(strSQL2, CSUD)
                ' The trailing % turns LIKE into a prefix match, so every row whose mfraction
                ' starts with the parent's fraction is a candidate.
                data_adapter2.SelectCommand.Parameters.AddWithValue("@frak", frak & "%")
                ' f_name is bound here and in the parent lookup, so the parent row (by mcom) and
                ' its children (by mprime) are tied by the same text.
                data_adapter2.SelectCommand.Parameters.AddWithValue("@fname", f_name)
                data_set2 = New DataSet
                data_adapter2.Fill(data_set2)
                ' Rows come back sorted by mfraction ascending, so the last index holds the
                ' highest fraction, and its mnumber is the code to increment.
                kk2 = data_set2.Tables(0).Rows.Count - 1

                ' Because kk2 is Count - 1, these two branches cover every outcome. One or more
                ' rows give an index of 0 or more, and zero rows give -1.
                If kk2 >= 0 Then
                    data_row2 = data_set2.Tables(0).Rows(kk2)
                    ' Only the last, highest-fraction row is read. Its mnumber is taken as text
                    ' without parsing, so codes holding letters as well as digits reach the
                    ' character rules below unchanged.
                    lnumbr = data_row2.Item("mnumber")
                ElseIf kk2 < 0 Then
                    ' There is no child of this kind yet, which the first-child rule below
                    ' handles.
                    lnumbr = ""
                End If

            Else
                ' Without a parent name no database work happens, and last_id goes through the
                ' same increment rules as a fetched child code. t1 then matters only when last_id
                ' is empty, because only the first-child rule looks at it.
                lnumbr = last_id
            End If

            ' The comparison with "" is also true when lnumbr is Nothing. A null last_id, or a
            ' child row whose mnumber is empty, therefore takes the first-child path too.
            If lnumbr = "" Then
                ' A first child is the parent code plus "001" for "M" or "01" for "G". For
                ' example, parent "12" gives "12001" or "1201".
                If t1 = "M" Then
                    ' (1) is an Integer, and & turns it into the text "1". The result is plain
                    ' concatenation, with no arithmetic on fnumbr.
                    lnumbr = fnumbr & "00" & (1)
                    ' new_id1 is set directly here and the increment branch is skipped, so a first
                    ' child's code always ends in "1".
                    new_id1 = lnumbr
                ElseIf t1 = "G" Then
                    ' The "G" suffix is one character shorter than the "M" suffix. First children
                    ' of the two kinds under one parent therefore get codes of different lengths.
                    lnumbr = fnumbr & "0" & (1)
                    new_id1 = lnumbr
                End If
            Else
                ' Only the last character decides the path: a trailing "9" needs a carry, and
                ' anything else is bumped by one character code.
                xx = lnumbr.Substring(lnumbr.Length - 1, 1)

                ' Everything up to the matching Else handles a final "9". The scan first records
                ' how many characters it covers in xxx, and in cuti where the run of digits to
                ' roll over begins. The rollover then picks its block from those two values.
                If xx = "9" Then
                    ' These are shared fields, so they are cleared first. Otherwise a shorter code
                    ' would leave characters from an earlier call in the slots it does not fill.
                    xx1 = Nothing
                    xx2 = Nothing
                    xx3 = Nothing
                    xx4 = Nothing
                    xx5 = Nothing
                    xx6 = Nothing

                    ' xx1 is the second-to-last character, xx2 the third-to-last, and so on. cuti
                    ' becomes k for the nearest xxk, moving left, for which cutnum returns "st",
                    ' or 0 if none does. Later checks run only while cuti is still 0, so the first
                    ' match wins.
                    If lnumbr.Length = 2 Then
                        ' xxx counts the characters the scan covers, the final "9" included. It
                        ' selects the matching block of the rollover below.
                        xxx = 2
                        ' A two-character code has only xx1 to test, so cuti can only come out as
                        ' 0 or 1 here.
                        xx1 = lnumbr.Substring(lnumbr.Length - 2, 1)
                        ' nt is reused for every test. Only the exact text "st" counts as a match,
                        ' and any other result from cutnum leaves the search going.
                        nt = cutnum(xx1)
                        If nt = "st" Then
                            ' cuti = 1 means the character just left of the final "9" matched.
                            ' Only that "9" is then treated as the number to roll over.
                            cuti = 1
                        Else
                            cuti = 0
                        End If
                    ElseIf lnumbr.Length = 3 Then
                        xxx = 3
                        xx1 = lnumbr.Substring(lnumbr.Length - 2, 1)
                        nt = cutnum(xx1)
                        If nt = "st" Then
                            cuti = 1
                        Else
                            cuti = 0
                        End If
                        xx2 = lnumbr.Substring(lnumbr.Length - 3, 1)
                        If cuti = 0 Then
                            nt = cutnum(xx2)
                            If nt = "st" Then
                                cuti = 2
                            Else
                                cuti = 0
                            End If
                        End If
                    ElseIf lnumbr.Length = 4 Then
                        ' Each longer length repeats the block before it and tests one more
                        ' character further left. Supporting another length means adding one more
                        ' such test and a matching rollover block.
                        xxx = 4
                        xx1 = lnumbr.Substring(lnumbr.Length - 2, 1)
                        nt = cutnum(xx1)
                        If nt = "st" Then
                            cuti = 1
                        Else
                            cuti = 0
                        End If
                        xx2 = lnumbr.Substring(lnumbr.Length - 3, 1)
                        If cuti = 0 Then
                            nt = cutnum(xx2)
                            If nt = "st" Then
                                cuti = 2
                            Else
                                cuti = 0
                            End If
                        End If
                        xx3 = lnumbr.Substring(lnumbr.Length - 4, 1)
                        If cuti = 0 Then
                            nt = cutnum(xx3)
                            If nt = "st" Then
                                cuti = 3
                            Else
                                cuti = 0
                            End If
                        End If
                    ElseIf lnumbr.Length = 5 Then
                        xxx = 5
                        xx1 = lnumbr.Substring(lnumbr.Length - 2, 1)
                        nt = cutnum(xx1)
                        If nt = "st" Then
                            cuti = 1
                        Else
                            cuti = 0
                        End If
                        xx2 = lnumbr.Substring(lnumbr.Length - 3, 1)
                        If cuti = 0 Then
                            nt = cutnum(xx2)
                            If nt = "st" Then
                                cuti = 2
                            Else
                                cuti = 0
                            End If
                        End If
                        xx3 = lnumbr.Substring(lnumbr.Length - 4, 1)
                        If cuti = 0 Then
                            nt = cutnum(xx3)
                            If nt = "st" Then
                                cuti = 3
                            Else
                                cuti = 0
                            End If
                        End If
                        ' xx4 exists only from length five on. That is why cuti is set to 4 only
                        ' in the scans for five or more characters.
                        xx4 = lnumbr.Substring(lnumbr.Length - 5, 1)
                        If cuti = 0 Then
                            nt = cutnum(xx4)
                            If nt = "st" Then
                                cuti = 4
                            Else
                                cuti = 0
                            End If
                        End If
                    ElseIf lnumbr.Length = 6 Then
                        xxx = 6
                        xx1 = lnumbr.Substring(lnumbr.Length - 2, 1)
                        nt = cutnum(xx1)
                        If nt = "st" Then
                            cuti = 1
                        Else
                            cuti = 0
                        End If
                        xx2 = lnumbr.Substring(lnumbr.Length - 3, 1)
                        If cuti = 0 Then
                            nt = cutnum(xx2)
                            If nt = "st" Then
                                cuti = 2
                            Else
                                cuti = 0
                            End If
                        End If
                        xx3 = lnumbr.Substring(lnumbr.Length - 4, 1)
                        If cuti = 0 Then
                            nt = cutnum(xx3)
                            If nt = "st" Then
                                cuti = 3
                            Else
                                cuti = 0
                            End If
                        End If
                        xx4 = lnumbr.Substring(lnumbr.Length - 5, 1)
                        If cuti = 0 Then
                            nt = cutnum(xx4)
                            If nt = "st" Then
                                cuti = 4
                            Else
                                cuti = 0
                            End If
                        End If
                        ' In a six-character code xx5 is the first character. A match there leaves
                        ' the other five characters, the final "9" included, as the number to roll
                        ' over.
                        xx5 = lnumbr.Substring(lnumbr.Length - 6, 1)
                        If cuti = 0 Then
                            nt = cutnum(xx5)
                            If nt = "st" Then
                                cuti = 5
                            Else
                                cuti = 0
                            End If
                        End If
                    ElseIf lnumbr.Length >= 7 Then
                        ' Codes of seven or more characters are treated alike: only their last
                        ' seven characters are inspected.
                        xxx = 7
                        ' The scan stops at xx6, the seventh character from the end. Anything
                        ' further left is never passed to cutnum and is carried over unchanged by
                        ' the rollover below.
                        xx1 = lnumbr.Substring(lnumbr.Length - 2, 1)
                        nt = cutnum(xx1)
                        If nt = "st" Then
                            cuti = 1
                        Else
                            cuti = 0
                        End If
                        xx2 = lnumbr.Substring(lnumbr.Length - 3, 1)
                        If cuti = 0 Then
                            nt = cutnum(xx2)
                            If nt = "st" Then
                                cuti = 2
                            Else
                                cuti = 0
                            End If
                        End If
                        xx3 = lnumbr.Substring(lnumbr.Length - 4, 1)
                        If cuti = 0 Then
                            nt = cutnum(xx3)
                            If nt = "st" Then
                                cuti = 3
                            Else
                                cuti = 0
                            End If
                        End If
                        xx4 = lnumbr.Substring(lnumbr.Length - 5, 1)
                        If cuti = 0 Then
                            nt = cutnum(xx4)
                            If nt = "st" Then
                                cuti = 4
                            Else
                                cuti = 0
                            End If
                        End If
                        xx5 = lnumbr.Substring(lnumbr.Length - 6, 1)
                        If cuti = 0 Then
                            nt = cutnum(xx5)
                            If nt = "st" Then
                                cuti = 5
                            Else
                                cuti = 0
                            End If
                        End If
                        ' cuti = 6 can be reached only here, for codes of seven or more
                        ' characters.
                        xx6 = lnumbr.Substring(lnumbr.Length - 7, 1)
                        If cuti = 0 Then
                            nt = cutnum(xx6)
                            If nt = "st" Then
                                cuti = 6
                            Else
                                cuti = 0
                            End If
                        End If
                    End If

                    If (AscW(xx) >= 65 And AscW(xx) <= 90) Or (AscW(xx) >= 97 And AscW(xx) <= 122) Then
                        If xx = "z" Then
                            new_id1 = lnumbr.Substring(0, lnumbr.Length - 1) & "aa"
                        ElseIf xx = "Z" Then
                            new_id1 = lnumbr.Substring(0, lnumbr.Length - 1) & "AA"
                        Else
                            new_id1 = lnumbr.Substring(0, lnumbr.Length - 1) & Chr(AscW(xx) + 1)
                        End If
                    Else
                        ' This is the "9" rollover. With cuti = 0 the scanned characters form one
                        ' number that is incremented with carry, each digit raised through its
                        ' character code: "129" gives "130", "199" gives "200" and "999" gives
                        ' "1000". Tests such as xx1 < 9 convert the one-character string to a
                        ' number, so a non-digit there raises an exception and ends in the Catch.
                        If xxx = 2 Then
                            ' With cuti 0, a two-character code is entirely the number. "19" gives
                            ' "20", and "99" gives "100", one character longer than before.
                            If cuti = 0 Then
                                If xx1 < 9 Then
                                    new_id1 = Chr(AscW(xx1) + 1) & "0"
                                ElseIf xx1 = 9 Then
                                    new_id1 = "100"
                                End If
                            ElseIf cuti = 1 Then
                                ' new_fn is the code without its final "9", so it ends with xx1,
                                ' the character cutnum matched. Appending "10" turns that lone "9"
                                ' into "10", and a code of that character followed by "9" becomes
                                ' that character followed by "10".
                                Dim new_fn As String
                                new_fn = lnumbr.Substring(0, lnumbr.Length - cuti)
                                new_id1 = new_fn & "10"
                            End If
                        ElseIf xxx = 3 Then
                            If cuti = 0 Then
                                If xx2 < 9 And xx1 < 9 Then
                                    new_id1 = xx2 & Chr(AscW(xx1) + 1) & "0"
                                ElseIf xx2 < 9 And xx1 = 9 Then
                                    new_id1 = Chr(AscW(xx2) + 1) & "00"
                                ElseIf xx2 = 9 And xx1 = 9 Then
                                    ' When every digit rolls over, the code grows by one
                                    ' character, as "99" into "100" and "999" into "1000" do.
                                    new_id1 = "1000"
                                End If
                            ElseIf cuti = 1 Then
                                Dim new_fn As String
                                new_fn = lnumbr.Substring(0, lnumbr.Length - cuti)
                                new_id1 = new_fn & "10"
                            ElseIf cuti = 2 Then
                                ' new_fn keeps everything through xx2, the matched character, and
                                ' only the two characters after it are incremented. With xx1 "4",
                                ' the tail "49" becomes "50"; with xx1 "9", the tail "99" becomes
                                ' "100".
                                Dim new_fn As String
                                new_fn = lnumbr.Substring(0, lnumbr.Length - cuti)
                                If xx1 < 9 Then
                                    new_id1 = new_fn & Chr(AscW(xx1) + 1) & "0"
                                ElseIf xx1 = 9 Then
                                    new_id1 = new_fn & "100"
                                End If
                            End If
                        ElseIf xxx = 4 Then
                            If cuti = 0 Then
                                If xx3 < 9 And xx2 < 9 And xx1 < 9 Then
                                    new_id1 = xx3 & xx2 & Chr(AscW(xx1) + 1) & "0"
                                ElseIf xx3 < 9 And xx2 < 9 And xx1 = 9 Then
                                    ' For example "1299" with cuti 0 has xx3 "1", xx2 "2" and xx1
                                    ' "9". It gives "1" & "3" & "00", that is "1300".
                                    new_id1 = xx3 & Chr(AscW(xx2) + 1) & "00"
                                ElseIf xx3 < 9 And xx2 = 9 And xx1 = 9 Then
                                    new_id1 = Chr(AscW(xx3) + 1) & "000"
                                ElseIf xx3 = 9 And xx2 = 9 And xx1 = 9 Then
                                    new_id1 = "10000"
                                End If
                            ElseIf cuti = 1 Then
                                Dim new_fn As String
                                new_fn = lnumbr.Substring(0, lnumbr.Length - cuti)
                                new_id1 = new_fn & "10"
                            ElseIf cuti = 2 Then
                                Dim new_fn As String
                                new_fn = lnumbr.Substring(0, lnumbr.Length - cuti)
                                If xx1 < 9 Then
                                    new_id1 = new_fn & Chr(AscW(xx1) + 1) & "0"
                                ElseIf xx1 = 9 Then
                                    new_id1 = new_fn & "100"
                                End If
                            ElseIf cuti = 3 Then
                                Dim new_fn As String
                                ' new_fn keeps everything through xx3, and xx2, xx1 and the final
                                ' "9" are rolled over as one number. A tail of "199" has xx2 "1"
                                ' and xx1 "9", so it becomes "200".
                                new_fn = lnumbr.Substring(0, lnumbr.Length - cuti)
                                If xx2 < 9 And xx1 < 9 Then
                                    new_id1 = new_fn & xx2 & Chr(AscW(xx1) + 1) & "0"
                                ElseIf xx2 < 9 And xx1 = 9 Then
                                    new_id1 = new_fn & Chr(AscW(xx2) + 1) & "00"
                                ElseIf xx2 = 9 And xx1 = 9 Then
                                    new_id1 = new_fn & "1000"
                                End If
                            ElseIf cuti = 4 Then
                                Dim new_fn As String
                                new_fn = lnumbr.Substring(0, lnumbr.Length - cuti)
                                If xx3 < 9 And xx2 < 9 And xx1 < 9 Then
                                    new_id1 = new_fn & xx2 & Chr(AscW(xx1) + 1) & "0"
                                ElseIf xx2 < 9 And xx1 = 9 Then
                                    new_id1 = new_fn & Chr(AscW(xx2) + 1) & "00"
                                ElseIf xx2 = 9 And xx1 = 9 Then
                                    new_id1 = new_fn & "1000"
                                End If
                            End If
                        ElseIf xxx = 5 Then
                            If cuti = 0 Then
                                If xx4 < 9 And xx3 < 9 And xx2 < 9 And xx1 < 9 Then
                                    new_id1 = xx4 & xx3 & xx2 & Chr(AscW(xx1) + 1) & "0"
                                ElseIf xx4 < 9 And xx3 < 9 And xx2 < 9 And xx1 = 9 Then
                                    new_id1 = xx4 & xx3 & Chr(AscW(xx2) + 1) & "00"
                                ElseIf xx4 < 9 And xx3 < 9 And xx2 = 9 And xx1 = 9 Then
                                    ' For example "12999" with cuti 0 has xx4 "1", xx3 "2" and the
                                    ' rest "9". It gives "1" & "3" & "000", that is "13000".
                                    new_id1 = xx4 & Chr(AscW(xx3) + 1) & "000"
                                ElseIf xx4 < 9 And xx3 = 9 And xx2 = 9 And xx1 = 9 Then
                                    new_id1 = Chr(AscW(xx4) + 1) & "0000"
                                ElseIf xx4 = 9 And xx3 = 9 And xx2 = 9 And xx1 = 9 Then
                                    ' Five nines with cuti 0 give "100000", so the code grows from
                                    ' five characters to six.
                                    new_id1 = "100000"
                                End If
                            ElseIf cuti = 1 Then
                                Dim new_fn As String
                                new_fn = lnumbr.Substring(0, lnumbr.Length - cuti)
                                new_id1 = new_fn & "10"
                            ElseIf cuti = 2 Then
                                Dim new_fn As String
                                new_fn = lnumbr.Substring(0, lnumbr.Length - cuti)
                                If xx1 < 9 Then
                                    new_id1 = new_fn & Chr(AscW(xx1) + 1) & "0"
                                ElseIf xx1 = 9 Then
                                    new_id1 = new_fn & "100"
                                End If
                            ElseIf cuti = 3 Then
                                Dim new_fn As String
                                new_fn = lnumbr.Substring(0, lnumbr.Length - cuti)
                                If xx2 < 9 And xx1 < 9 Then
                                    new_id1 = new_fn & xx2 & Chr(AscW(xx1) + 1) & "0"
                                ElseIf xx2 < 9 And xx1 = 9 Then
                                    new_id1 = new_fn & Chr(AscW(xx2) + 1) & "00"
                                ElseIf xx2 = 9 And xx1 = 9 Then
                                    new_id1 = new_fn & "1000"
                                End If
                            ElseIf cuti = 4 Then
                                Dim new_fn As String
                                ' Here new_fn is the first character alone, the one cutnum
                                ' matched. With xx3 "1", xx2 "2" and xx1 "3", the tail "1239"
                                ' becomes "1" & "2" & "4" & "0", that is "1240", behind that first
                                ' character.
                                new_fn = lnumbr.Substring(0, lnumbr.Length - cuti)
                                If xx3 < 9 And xx2 < 9 And xx1 < 9 Then
                                    new_id1 = new_fn & xx3 & xx2 & Chr(AscW(xx1) + 1) & "0"
                                ElseIf xx3 < 9 And xx2 < 9 And xx1 = 9 Then
                                    new_id1 = new_fn & xx3 & Chr(AscW(xx2) + 1) & "00"
                                ElseIf xx3 < 9 And xx2 = 9 And xx1 = 9 Then
                                    new_id1 = new_fn & Chr(AscW(xx3) + 1) & "000"
                                ElseIf xx3 = 9 And xx2 = 9 And xx1 = 9 Then
                                    new_id1 = new_fn & "10000"
                                End If
                            End If
                        ElseIf xxx = 6 Then
                            If cuti = 0 Then
                                If xx5 < 9 And xx4 < 9 And xx3 < 9 And xx2 < 9 And xx1 < 9 Then
                                    new_id1 = xx5 & xx4 & xx3 & xx2 & Chr(AscW(xx1) + 1) & "0"
                                ElseIf xx5 < 9 And xx4 < 9 And xx3 < 9 And xx2 < 9 And xx1 = 9 Then
                                    new_id1 = xx5 & xx4 & xx3 & Chr(AscW(xx2) + 1) & "00"
                                ElseIf xx5 < 9 And xx4 < 9 And xx3 < 9 And xx2 = 9 And xx1 = 9 Then
                                    new_id1 = xx5 & xx4 & Chr(AscW(xx3) + 1) & "000"
                                ElseIf xx5 < 9 And xx4 < 9 And xx3 = 9 And xx2 = 9 And xx1 = 9 Then
                                    new_id1 = xx5 & Chr(AscW(xx4) + 1) & "0000"
                                ElseIf xx5 < 9 And xx4 = 9 And xx3 = 9 And xx2 = 9 And xx1 = 9 Then
                                    ' For example "199999" with cuti 0 has xx5 "1" and nines after
                                    ' it. It gives "2" & "00000", that is "200000".
                                    new_id1 = Chr(AscW(xx5) + 1) & "00000"
                                ElseIf xx5 = 9 And xx4 = 9 And xx3 = 9 And xx2 = 9 And xx1 = 9 Then
                                    new_id1 = "1000000"
                                End If
                            ElseIf cuti = 1 Then
                                Dim new_fn As String
                                new_fn = lnumbr.Substring(0, lnumbr.Length - cuti)
                                new_id1 = new_fn & "10"
                            ElseIf cuti = 2 Then
                                Dim new_fn As String
                                new_fn = lnumbr.Substring(0, lnumbr.Length - cuti)
                                If xx1 < 9 Then
                                    new_id1 = new_fn & Chr(AscW(xx1) + 1) & "0"
                                ElseIf xx1 = 9 Then
                                    new_id1 = new_fn & "100"
                                End If
                            ElseIf cuti = 3 Then
                                Dim new_fn As String
                                new_fn = lnumbr.Substring(0, lnumbr.Length - cuti)
                                If xx2 < 9 And xx1 < 9 Then
                                    new_id1 = new_fn & xx2 & Chr(AscW(xx1) + 1) & "0"
                                ElseIf xx2 < 9 And xx1 = 9 Then
                                    new_id1 = new_fn & Chr(AscW(xx2) + 1) & "00"
                                ElseIf xx2 = 9 And xx1 = 9 Then
                                    new_id1 = new_fn & "1000"
                                End If
                            ElseIf cuti = 4 Then
                                Dim new_fn As String
                                new_fn = lnumbr.Substring(0, lnumbr.Length - cuti)
                                If xx3 < 9 And xx2 < 9 And xx1 < 9 Then
                                    new_id1 = new_fn & xx3 & xx2 & Chr(AscW(xx1) + 1) & "0"
                                ElseIf xx3 < 9 And xx2 < 9 And xx1 = 9 Then
                                    new_id1 = new_fn & xx3 & Chr(AscW(xx2) + 1) & "00"
                                ElseIf xx3 < 9 And xx2 = 9 And xx1 = 9 Then
                                    new_id1 = new_fn & Chr(AscW(xx3) + 1) & "000"
                                ElseIf xx3 = 9 And xx2 = 9 And xx1 = 9 Then
                                    new_id1 = new_fn & "10000"
                                End If
                            ElseIf cuti = 5 Then
                                Dim new_fn As String
                                ' For a six-character code new_fn is just the first character, the
                                ' matched one, and the five characters after it are rolled over as
                                ' one number.
                                new_fn = lnumbr.Substring(0, lnumbr.Length - cuti)
                                If xx4 < 9 And xx3 < 9 And xx2 < 9 And xx1 < 9 Then
                                    new_id1 = new_fn & xx4 & xx3 & xx2 & Chr(AscW(xx1) + 1) & "0"
                                ElseIf xx4 < 9 And xx3 < 9 And xx2 < 9 And xx1 = 9 Then
                                    new_id1 = new_fn & xx4 & xx3 & Chr(AscW(xx2) + 1) & "00"
                                ElseIf xx4 < 9 And xx3 < 9 And xx2 = 9 And xx1 = 9 Then
                                    new_id1 = new_fn & xx4 & Chr(AscW(xx3) + 1) & "000"
                                ElseIf xx4 < 9 And xx3 = 9 And xx2 = 9 And xx1 = 9 Then
                                    new_id1 = new_fn & Chr(AscW(xx4) + 1) & "0000"
                                ElseIf xx4 = 9 And xx3 = 9 And xx2 = 9 And xx1 = 9 Then
                                    new_id1 = new_fn & "100000"
                                End If
                            End If
                        ElseIf xxx = 7 Then
                            If cuti = 0 Then
                                If xx6 < 9 And xx5 < 9 And xx4 < 9 And xx3 < 9 And xx2 < 9 And xx1 < 9 Then
                                    ' Unlike the shorter blocks, this keeps the characters left of
                                    ' xx6 as an unscanned prefix. For "A1234569" with cuti 0, the
                                    ' prefix is "A" and xx6 to xx1 are "1" to "6", so the result
                                    ' is "A" & "12345" & "7" & "0", that is "A12345670".
                                    new_id1 = lnumbr.Substring(0, lnumbr.Length - 7) & xx6 & xx5 & xx4 & xx3 & xx2 & Chr(AscW(xx1) + 1) & "0"
                                ElseIf xx6 < 9 And xx5 < 9 And xx4 < 9 And xx3 < 9 And xx2 < 9 And xx1 = 9 Then
                                    new_id1 = lnumbr.Substring(0, lnumbr.Length - 7) & xx6 & xx5 & xx4 & xx3 & Chr(AscW(xx2) + 1) & "00"
                                ElseIf xx6 < 9 And xx5 < 9 And xx4 < 9 And xx3 < 9 And xx2 = 9 And xx1 = 9 Then
                                    new_id1 = lnumbr.Substring(0, lnumbr.Length - 7) & xx6 & xx5 & xx4 & Chr(AscW(xx3) + 1) & "000"
                                ElseIf xx6 < 9 And xx5 < 9 And xx4 < 9 And xx3 = 9 And xx2 = 9 And xx1 = 9 Then
                                    new_id1 = lnumbr.Substring(0, lnumbr.Length - 7) & xx6 & xx5 & Chr(AscW(xx4) + 1) & "0000"
                                ElseIf xx6 < 9 And xx5 < 9 And xx4 = 9 And xx3 = 9 And xx2 = 9 And xx1 = 9 Then
                                    new_id1 = lnumbr.Substring(0, lnumbr.Length - 7) & xx6 & Chr(AscW(xx5) + 1) & "00000"
                                ElseIf xx6 < 9 And xx5 = 9 And xx4 = 9 And xx3 = 9 And xx2 = 9 And xx1 = 9 Then
                                    new_id1 = lnumbr.Substring(0, lnumbr.Length - 7) & Chr(AscW(xx6) + 1) & "000000"
                                ElseIf xx6 = 9 And xx5 = 9 And xx4 = 9 And xx3 = 9 And xx2 = 9 And xx1 = 9 Then
                                    ' Seven trailing nines with cuti 0 become "10000000" behind
                                    ' the unscanned prefix, so the code again grows by one
                                    ' character.
                                    new_id1 = lnumbr.Substring(0, lnumbr.Length - 7) & "10000000"
                                End If
                            ElseIf cuti = 1 Then
                                Dim new_fn As String
                                new_fn = lnumbr.Substring(0, lnumbr.Length - cuti)
                                ' The cuti rules of the shorter codes carry over unchanged. new_fn
                                ' ends with the matched character, and everything to its right is
                                ' incremented as one number.
                                new_id1 = new_fn & "10"
                            ElseIf cuti = 2 Then
                                Dim new_fn As String
                                new_fn = lnumbr.Substring(0, lnumbr.Length - cuti)
                                If xx1 < 9 Then
                                    new_id1 = new_fn & Chr(AscW(xx1) + 1) & "0"
                                ElseIf xx1 = 9 Then
                                    new_id1 = new_fn & "100"
                                End If
                            ElseIf cuti = 3 Then
                                Dim new_fn As String
                                new_fn = lnumbr.Substring(0, lnumbr.Length - cuti)
                                If xx2 < 9 And xx1 < 9 Then
                                    new_id1 = new_fn & xx2 & Chr(AscW(xx1) + 1) & "0"
                                ElseIf xx2 < 9 And xx1 = 9 Then
                                    new_id1 = new_fn & Chr(AscW(xx2) + 1) & "00"
                                ElseIf xx2 = 9 And xx1 = 9 Then
                                    new_id1 = new_fn & "1000"
                                End If
                            ElseIf cuti = 4 Then
                                Dim new_fn As String
                                new_fn = lnumbr.Substring(0, lnumbr.Length - cuti)
                                If xx3 < 9 And xx2 < 9 And xx1 < 9 Then
                                    new_id1 = new_fn & xx3 & xx2 & Chr(AscW(xx1) + 1) & "0"
                                ElseIf xx3 < 9 And xx2 < 9 And xx1 = 9 Then
                                    new_id1 = new_fn & xx3 & Chr(AscW(xx2) + 1) & "00"
                                ElseIf xx3 < 9 And xx2 = 9 And xx1 = 9 Then
                                    new_id1 = new_fn & Chr(AscW(xx3) + 1) & "000"
                                ElseIf xx3 = 9 And xx2 = 9 And xx1 = 9 Then
                                    new_id1 = new_fn & "10000"
                                End If
                            ElseIf cuti = 5 Then
                                Dim new_fn As String
                                new_fn = lnumbr.Substring(0, lnumbr.Length - cuti)
                                If xx4 < 9 And xx3 < 9 And xx2 < 9 And xx1 < 9 Then
                                    new_id1 = new_fn & xx4 & xx3 & xx2 & Chr(AscW(xx1) + 1) & "0"
                                ElseIf xx4 < 9 And xx3 < 9 And xx2 < 9 And xx1 = 9 Then
                                    new_id1 = new_fn & xx4 & xx3 & Chr(AscW(xx2) + 1) & "00"
                                ElseIf xx4 < 9 And xx3 < 9 And xx2 = 9 And xx1 = 9 Then
                                    new_id1 = new_fn & xx4 & Chr(AscW(xx3) + 1) & "000"
                                ElseIf xx4 < 9 And xx3 = 9 And xx2 = 9 And xx1 = 9 Then
                                    new_id1 = new_fn & Chr(AscW(xx4) + 1) & "0000"
                                ElseIf xx4 = 9 And xx3 = 9 And xx2 = 9 And xx1 = 9 Then
                                    new_id1 = new_fn & "100000"
                                End If
                            ElseIf cuti = 6 Then
                                Dim new_fn As String
                                ' new_fn ends with xx6, the matched character, and the six
                                ' characters after it are rolled over. A tail of "123999" has xx5
                                ' "1", xx4 "2", xx3 "3" and nines after, so it becomes "1" & "2" &
                                ' "4" & "000", that is "124000".
                                new_fn = lnumbr.Substring(0, lnumbr.Length - cuti)
                                If xx5 < 9 And xx4 < 9 And xx3 < 9 And xx2 < 9 And xx1 < 9 Then
                                    new_id1 = new_fn & xx5 & xx4 & xx3 & xx2 & Chr(AscW(xx1) + 1) & "0"
                                ElseIf xx5 < 9 And xx4 < 9 And xx3 < 9 And xx2 < 9 And xx1 = 9 Then
                                    new_id1 = new_fn & xx5 & xx4 & xx3 & Chr(AscW(xx2) + 1) & "00"
                                ElseIf xx5 < 9 And xx4 < 9 And xx3 < 9 And xx2 = 9 And xx1 = 9 Then
                                    new_id1 = new_fn & xx5 & xx4 & Chr(AscW(xx3) + 1) & "000"
                                ElseIf xx5 < 9 And xx4 < 9 And xx3 = 9 And xx2 = 9 And xx1 = 9 Then
                                    new_id1 = new_fn & xx5 & Chr(AscW(xx4) + 1) & "0000"
                                ElseIf xx5 < 9 And xx4 = 9 And xx3 = 9 And xx2 = 9 And xx1 = 9 Then
                                    new_id1 = new_fn & Chr(AscW(xx5) + 1) & "00000"
                                ElseIf xx5 = 9 And xx4 = 9 And xx3 = 9 And xx2 = 9 And xx1 = 9 Then
                                    new_id1 = new_fn & "1000000"
                                End If
                            End If
                        End If
                    End If
                Else
                    ' Without a carry the last character moves up by one character code, so "1203"
                    ' gives "1204" and a letter advances the same way, "b" to "c".
                    new_id1 = lnumbr.Substring(0, lnumbr.Length - 1) & Chr(AscW(xx) + 1)
                End If
            End If

            ' Return hands back new_id1 as set on the path taken above. Because new_id1 is
            ' declared outside the method, the value also stays there after the call.
            Return new_id1
        Catch ex As Exception
            ' On any exception the message is shown and the function ends without reaching Return,
            ' so the caller receives Nothing.
            MsgBox(ex.Message, vbExclamation, "DorroRio - A1662")
        End Try
    End Function

End Class
