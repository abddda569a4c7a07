' Loads one stored user record from the user_gaid table into this form's controls so it can be
' viewed or edited. lode_az runs a query on the name with a parameter and keeps the last row
' returned. It copies that row's columns into text boxes, combo boxes, a date picker, radio button
' pairs and a long run of check boxes, and also sets the shared fields lode_st1, now_user, ser,
' strSQL, data_adapter and data_set. Most flag columns are read through Val, so 1 ticks a box, 0
' clears it and any other number leaves the box as it was. An exception stops the copy where it
' happens and is shown in a message box.
Imports System.Data.SqlClient
Imports System.Management

Partial Public Class Form212
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fills the form from the user_gaid row whose uname equals t1. Controls are written one after
    ''' another in the order below, so a failure on one column leaves every earlier control updated
    ''' and every later one unchanged. The error is only shown in a message box: the caller gets no
    ''' return value or exception that says whether the load worked. When no row matches, the only
    ''' changes are to lode_st1, strSQL, data_adapter, data_set and the selected tab.
    ''' </summary>
    Public Sub lode_az(t1 As String)
        ' Everything up to and including the tab switch runs inside this Try. An exception
        ' anywhere, whether from a missing column, a value that cannot be converted or a database
        ' error, jumps straight to the message box, and the tab switch is then skipped.
        Try
            ' lode_st1 is set before any database work, so after this call it holds 5 whether the
            ' query succeeds, finds nothing or throws.
            lode_st1 = 5
            ' The name goes in as the @uname parameter instead of being joined into the SQL text,
            ' so quotes or other characters in t1 are only part of the value being compared.
            ' select * returns every column of the table, and each g.Item lookup below needs its
            ' column to exist in that result, or the lookup throws and the load stops there.
            strSQL = "select * from user_gaid where uname = @uname"
            ' The adapter is kept in the shared data_adapter field and built from CSUD, so each
            ' call replaces whatever adapter an earlier call left there.
            data_adapter = New SqlClient.SqlDataAdapter(strSQL, CSUD)
            ' If(t1, "") turns a Nothing argument into an empty string, so the parameter always
            ' carries a string value. A Nothing name then searches for an empty uname instead of
            ' sending a parameter with no value.
            data_adapter.SelectCommand.Parameters.AddWithValue("@uname", If(t1, ""))
            ' A fresh DataSet on each call means Tables(0) holds only this query's rows and none
            ' left over from an earlier fill into the shared data_set field.
            data_set = New DataSet
            ' Fill opens the connection if it is closed and closes it again after reading. The
            ' rows land in Tables(0), which is the table read just below.
            data_adapter.Fill(data_set)
            ' cnt is the index of the last row, not a count. Zero rows give -1, one row gives 0
            ' and three rows give 2.
            Dim cnt As Integer = data_set.Tables(0).Rows.Count - 1
            ' The string "0" is converted to a number for this comparison, so the test works as
            ' cnt >= 0. A value of -1 skips the whole load, and 0 or more loads the row at index
            ' cnt. When several rows match, only the last one is used, and because the query has
            ' no ORDER BY, the server decides which row comes last.
            If cnt >= "0" Then
                ' g is the DataRow that feeds every control below. It is read by column name, so
                ' the physical order of columns in the table does not matter, but every name used
                ' here must be present.
                Dim g = data_set.Tables(0).Rows(cnt)
                ' The picker gets the shared new_date value, not a column from the row. A value
                ' outside the picker's MinDate to MaxDate range throws, and the load ends here
                ' before any text box is filled.
                DateTimePicker1.Value = new_date
                ' Assigning a column value, typed as Object, to a String property converts it. A
                ' DBNull in uname, or in any column copied straight into a Text property below,
                ' throws InvalidCastException and stops the load at that line.
                TextBox1.Text = g.Item("uname")
                ' now_user takes the name as stored in the row, not t1. The two can differ in
                ' letter case when the database compares names without regard to case.
                now_user = g.Item("uname")
                ' ser is a shared field that is set only when a row is found. After a call that
                ' matches nothing, it still holds the serial from whichever user was loaded
                ' before.
                ser = g.Item("serial")
                ' TextBox2 and TextBox3 both receive the same stored upass, so the two boxes start
                ' out equal to each other.
                TextBox2.Text = g.Item("upass")
                TextBox3.Text = g.Item("upass")
                ' udate is shown as text in a label using VB's usual conversion of the column
                ' value to String. It is not parsed, and it has no effect on the date picker set
                ' above.
                Label5.Text = g.Item("udate")
                ' urank is written to the DomainUpDown as plain text.
                DomainUpDown1.Text = g.Item("urank")
                ' Declaring cl As String converts the column value at this point, so a DBNull in
                ' uc47 throws before ComboBox1 is touched.
                Dim cl As String = g.Item("uc47")
                ' A stored 1 is shown as an empty combo box. Any other value, for example 5,
                ' appears as it is.
                If cl = "1" Then
                    cl = ""
                End If
                ComboBox1.Text = cl
                ' uc49 follows the same rule for ComboBox2: a stored 1 becomes empty text, and any
                ' other value such as 3 is shown unchanged.
                Dim cl1 As String = g.Item("uc49")
                If cl1 = "1" Then
                    cl1 = ""
                End If
                ComboBox2.Text = cl1
                ' uc190 picks one of the first three ComboBox4 items by position. A value of 1 or
                ' empty text chooses item 0, 2 chooses item 1, and 3 or anything else chooses item
                ' 2. The list must therefore hold at least three items, or Items(2) throws. Both
                ' sides of Or are always evaluated, and the comparisons use the raw column value,
                ' not Val, so " 2" with a space does not count as 2.
                If g.Item("uc190") = "1" Or g.Item("uc190") = "" Then
                    ComboBox4.Text = ComboBox4.Items(0)
                Else
                    ' This branch is reached only when uc190 is neither 1 nor empty.
                    If g.Item("uc190") = "2" Then
                        ComboBox4.Text = ComboBox4.Items(1)
                    ElseIf g.Item("uc190") = "3" Then
                        ComboBox4.Text = ComboBox4.Items(2)
                    Else
                        ' Unknown values such as 7 fall through to here and show the same item as
                        ' 3.
                        ComboBox4.Text = ComboBox4.Items(2)
                    End If
                End If
                ' Val reads the leading number from the column text and returns a Double, which is
                ' then compared with "1" converted to a number. "1", " 1" and "1.0" tick the box,
                ' and "0" or empty text clears it. Any other number, such as 2 or -1, matches
                ' neither branch and leaves CheckBox157 as it was. Every later Val block follows
                ' this same three-way rule unless its comment says otherwise.
                If Val(g.Item("ucda")) = "1" Then
                    CheckBox157.Checked = True
                ElseIf Val(g.Item("ucda")) = "0" Then
                    CheckBox157.Checked = False
                End If
                ' uc59 is compared with the number 2, not with 1 or 0. A value of 2 selects
                ' RadioButton4, and every other value, including 0, 1, empty text and text with no
                ' leading number, selects RadioButton3, so one of the pair is always set.
                If Val(g.Item("uc59")) = 2 Then
                    RadioButton4.Checked = True
                Else
                    RadioButton3.Checked = True
                End If
                ' The next five columns, uacounts, uacounta, uacountu, uacountd and uacountp, go
                ' in that order to CheckBox3 through CheckBox7. For example, a row with uacounts 1
                ' and uacountd 0 ticks CheckBox3 and clears CheckBox6.
                If Val(g.Item("uacounts")) = "1" Then
                    CheckBox3.Checked = True
                ElseIf Val(g.Item("uacounts")) = "0" Then
                    CheckBox3.Checked = False
                End If
                ' Val stops at the first character that cannot be part of a number. "1x" gives 1
                ' and ticks CheckBox4, while "x1" gives 0 and clears it.
                If Val(g.Item("uacounta")) = "1" Then
                    CheckBox4.Checked = True
                ElseIf Val(g.Item("uacounta")) = "0" Then
                    CheckBox4.Checked = False
                End If
                ' Val skips spaces anywhere in the text, so "1 0" reads as 10, which is neither 1
                ' nor 0, and CheckBox5 keeps its current state.
                If Val(g.Item("uacountu")) = "1" Then
                    CheckBox5.Checked = True
                ElseIf Val(g.Item("uacountu")) = "0" Then
                    CheckBox5.Checked = False
                End If
                ' Val also understands &H and &O prefixes, so "&H1" gives 1 and ticks CheckBox6.
                ' "0x1" gives 0, because Val stops at the x, and clears it.
                If Val(g.Item("uacountd")) = "1" Then
                    CheckBox6.Checked = True
                ElseIf Val(g.Item("uacountd")) = "0" Then
                    CheckBox6.Checked = False
                End If
                ' A negative flag such as "-1" gives -1, which matches neither branch, so
                ' CheckBox7 keeps whatever state it already had.
                If Val(g.Item("uacountp")) = "1" Then
                    CheckBox7.Checked = True
                ElseIf Val(g.Item("uacountp")) = "0" Then
                    CheckBox7.Checked = False
                End If
                ' The umat columns ending s, a, u, d and p go to CheckBox8 through CheckBox12 in
                ' ascending order, the same layout as the uacount group above.
                If Val(g.Item("umats")) = "1" Then
                    CheckBox8.Checked = True
                ElseIf Val(g.Item("umats")) = "0" Then
                    CheckBox8.Checked = False
                End If
                ' Setting Checked to the value it already has raises no CheckedChanged event. Only
                ' an actual change from ticked to clear, or the other way, raises one.
                If Val(g.Item("umata")) = "1" Then
                    CheckBox9.Checked = True
                ElseIf Val(g.Item("umata")) = "0" Then
                    CheckBox9.Checked = False
                End If
                ' With no final Else, a box that an unusual value leaves unchanged can still show
                ' the state from a previously loaded user when this method runs again for another
                ' name.
                If Val(g.Item("umatu")) = "1" Then
                    CheckBox10.Checked = True
                ElseIf Val(g.Item("umatu")) = "0" Then
                    CheckBox10.Checked = False
                End If
                ' Val("0.9") is 0.9, which equals neither 1 nor 0, so fractional flags also leave
                ' CheckBox11 as it was.
                If Val(g.Item("umatd")) = "1" Then
                    CheckBox11.Checked = True
                ElseIf Val(g.Item("umatd")) = "0" Then
                    CheckBox11.Checked = False
                End If
                If Val(g.Item("umatp")) = "1" Then
                    CheckBox12.Checked = True
                ElseIf Val(g.Item("umatp")) = "0" Then
                    CheckBox12.Checked = False
                End If
                ' The uemp group runs the opposite way: the columns ending s, a, u, d and p go to
                ' CheckBox17 down to CheckBox13. uemps therefore drives CheckBox17 and uempp
                ' drives CheckBox13.
                If Val(g.Item("uemps")) = "1" Then
                    CheckBox17.Checked = True
                ElseIf Val(g.Item("uemps")) = "0" Then
                    CheckBox17.Checked = False
                End If
                If Val(g.Item("uempa")) = "1" Then
                    CheckBox16.Checked = True
                ElseIf Val(g.Item("uempa")) = "0" Then
                    CheckBox16.Checked = False
                End If
                If Val(g.Item("uempu")) = "1" Then
                    CheckBox15.Checked = True
                ElseIf Val(g.Item("uempu")) = "0" Then
                    CheckBox15.Checked = False
                End If
                If Val(g.Item("uempd")) = "1" Then
                    CheckBox14.Checked = True
                ElseIf Val(g.Item("uempd")) = "0" Then
                    CheckBox14.Checked = False
                End If
                If Val(g.Item("uempp")) = "1" Then
                    CheckBox13.Checked = True
                ElseIf Val(g.Item("uempp")) = "0" Then
                    CheckBox13.Checked = False
                End If
                ' The uaddr group also runs downward, from CheckBox22 for uaddrs to CheckBox18 for
                ' uaddrp. For example, uaddru = "1" ticks CheckBox20.
                If Val(g.Item("uaddrs")) = "1" Then
                    CheckBox22.Checked = True
                ElseIf Val(g.Item("uaddrs")) = "0" Then
                    CheckBox22.Checked = False
                End If
                If Val(g.Item("uaddra")) = "1" Then
                    CheckBox21.Checked = True
                ElseIf Val(g.Item("uaddra")) = "0" Then
                    CheckBox21.Checked = False
                End If
                If Val(g.Item("uaddru")) = "1" Then
                    CheckBox20.Checked = True
                ElseIf Val(g.Item("uaddru")) = "0" Then
                    CheckBox20.Checked = False
                End If
                If Val(g.Item("uaddrd")) = "1" Then
                    CheckBox19.Checked = True
                ElseIf Val(g.Item("uaddrd")) = "0" Then
                    CheckBox19.Checked = False
                End If
                If Val(g.Item("uaddrp")) = "1" Then
                    CheckBox18.Checked = True
                ElseIf Val(g.Item("uaddrp")) = "0" Then
                    CheckBox18.Checked = False
                End If
                ' uc50 through uc52 go to CheckBox134 through CheckBox136, but uc53 goes to
                ' CheckBox138 and uc54 to CheckBox137. Here the box numbers do not follow the
                ' column numbers.
                If Val(g.Item("uc50")) = "1" Then
                    CheckBox134.Checked = True
                ElseIf Val(g.Item("uc50")) = "0" Then
                    CheckBox134.Checked = False
                End If
                If Val(g.Item("uc51")) = "1" Then
                    CheckBox135.Checked = True
                ElseIf Val(g.Item("uc51")) = "0" Then
                    CheckBox135.Checked = False
                End If
                If Val(g.Item("uc52")) = "1" Then
                    CheckBox136.Checked = True
                ElseIf Val(g.Item("uc52")) = "0" Then
                    CheckBox136.Checked = False
                End If
                If Val(g.Item("uc53")) = "1" Then
                    CheckBox138.Checked = True
                ElseIf Val(g.Item("uc53")) = "0" Then
                    CheckBox138.Checked = False
                End If
                If Val(g.Item("uc54")) = "1" Then
                    CheckBox137.Checked = True
                ElseIf Val(g.Item("uc54")) = "0" Then
                    CheckBox137.Checked = False
                End If
                ' ucbos and ucbop are read between uc54 and uc55 and go to CheckBox165 and
                ' CheckBox171, which are far from the neighbouring box numbers.
                If Val(g.Item("ucbos")) = "1" Then
                    CheckBox165.Checked = True
                ElseIf Val(g.Item("ucbos")) = "0" Then
                    CheckBox165.Checked = False
                End If
                If Val(g.Item("ucbop")) = "1" Then
                    CheckBox171.Checked = True
                ElseIf Val(g.Item("ucbop")) = "0" Then
                    CheckBox171.Checked = False
                End If
                ' uc55 through uc58 go in order to CheckBox139 through CheckBox142.
                If Val(g.Item("uc55")) = "1" Then
                    CheckBox139.Checked = True
                ElseIf Val(g.Item("uc55")) = "0" Then
                    CheckBox139.Checked = False
                End If
                If Val(g.Item("uc56")) = "1" Then
                    CheckBox140.Checked = True
                ElseIf Val(g.Item("uc56")) = "0" Then
                    CheckBox140.Checked = False
                End If
                If Val(g.Item("uc57")) = "1" Then
                    CheckBox141.Checked = True
                ElseIf Val(g.Item("uc57")) = "0" Then
                    CheckBox141.Checked = False
                End If
                If Val(g.Item("uc58")) = "1" Then
                    CheckBox142.Checked = True
                ElseIf Val(g.Item("uc58")) = "0" Then
                    CheckBox142.Checked = False
                End If
                ' uc102 selects RadioButton5 when its value is 2 and RadioButton6 for every other
                ' value, empty text included.
                If Val(g.Item("uc102")) = 2 Then
                    RadioButton5.Checked = True
                Else
                    RadioButton6.Checked = True
                End If
                ' This stretch is not sorted by column number: uc60 goes to CheckBox147, uc43 to
                ' 148, uc40 to 146, uc41 to 145, uc42 to 144 and uc61 to 143.
                If Val(g.Item("uc60")) = "1" Then
                    CheckBox147.Checked = True
                ElseIf Val(g.Item("uc60")) = "0" Then
                    CheckBox147.Checked = False
                End If

                If Val(g.Item("uc43")) = "1" Then
                    CheckBox148.Checked = True
                ElseIf Val(g.Item("uc43")) = "0" Then
                    CheckBox148.Checked = False
                End If
                If Val(g.Item("uc40")) = "1" Then
                    CheckBox146.Checked = True
                ElseIf Val(g.Item("uc40")) = "0" Then
                    CheckBox146.Checked = False
                End If
                If Val(g.Item("uc41")) = "1" Then
                    CheckBox145.Checked = True
                ElseIf Val(g.Item("uc41")) = "0" Then
                    CheckBox145.Checked = False
                End If
                If Val(g.Item("uc42")) = "1" Then
                    CheckBox144.Checked = True
                ElseIf Val(g.Item("uc42")) = "0" Then
                    CheckBox144.Checked = False
                End If
                If Val(g.Item("uc61")) = "1" Then
                    CheckBox143.Checked = True
                ElseIf Val(g.Item("uc61")) = "0" Then
                    CheckBox143.Checked = False
                End If
                ' ucbs splits the usell group. usells goes to CheckBox42, ucbs to CheckBox162, and
                ' then usella, usellu, uselld and usellp go to CheckBox41 down to CheckBox38.
                If Val(g.Item("usells")) = "1" Then
                    CheckBox42.Checked = True
                ElseIf Val(g.Item("usells")) = "0" Then
                    CheckBox42.Checked = False
                End If
                If Val(g.Item("ucbs")) = "1" Then
                    CheckBox162.Checked = True
                ElseIf Val(g.Item("ucbs")) = "0" Then
                    CheckBox162.Checked = False
                End If
                If Val(g.Item("usella")) = "1" Then
                    CheckBox41.Checked = True
                ElseIf Val(g.Item("usella")) = "0" Then
                    CheckBox41.Checked = False
                End If
                If Val(g.Item("usellu")) = "1" Then
                    CheckBox40.Checked = True
                ElseIf Val(g.Item("usellu")) = "0" Then
                    CheckBox40.Checked = False
                End If
                If Val(g.Item("uselld")) = "1" Then
                    CheckBox39.Checked = True
                ElseIf Val(g.Item("uselld")) = "0" Then
                    CheckBox39.Checked = False
                End If
                If Val(g.Item("usellp")) = "1" Then
                    CheckBox38.Checked = True
                ElseIf Val(g.Item("usellp")) = "0" Then
                    CheckBox38.Checked = False
                End If
                ' uc39 is inverted compared with the other flags: 0 ticks CheckBox211 and 1 clears
                ' it. Any other number still leaves the box unchanged, and empty text, which Val
                ' reads as 0, ticks it.
                If Val(g.Item("uc39")) = "0" Then
                    CheckBox211.Checked = True
                ElseIf Val(g.Item("uc39")) = "1" Then
                    CheckBox211.Checked = False
                End If
                ' uc1 through uc5 go to CheckBox175 through CheckBox179 in ascending order.
                If Val(g.Item("uc1")) = "1" Then
                    CheckBox175.Checked = True
                ElseIf Val(g.Item("uc1")) = "0" Then
                    CheckBox175.Checked = False
                End If
                If Val(g.Item("uc2")) = "1" Then
                    CheckBox176.Checked = True
                ElseIf Val(g.Item("uc2")) = "0" Then
                    CheckBox176.Checked = False
                End If
                If Val(g.Item("uc3")) = "1" Then
                    CheckBox177.Checked = True
                ElseIf Val(g.Item("uc3")) = "0" Then
                    CheckBox177.Checked = False
                End If
                If Val(g.Item("uc4")) = "1" Then
                    CheckBox178.Checked = True
                ElseIf Val(g.Item("uc4")) = "0" Then
                    CheckBox178.Checked = False
                End If
                If Val(g.Item("uc5")) = "1" Then
                    CheckBox179.Checked = True
                ElseIf Val(g.Item("uc5")) = "0" Then
                    CheckBox179.Checked = False
                End If
                ' uc62 through uc66 go to CheckBox149 through CheckBox153, one box per column in
                ' order.
                If Val(g.Item("uc62")) = "1" Then
                    CheckBox149.Checked = True
                ElseIf Val(g.Item("uc62")) = "0" Then
                    CheckBox149.Checked = False
                End If
                If Val(g.Item("uc63")) = "1" Then
                    CheckBox150.Checked = True
                ElseIf Val(g.Item("uc63")) = "0" Then
                    CheckBox150.Checked = False
                End If
                If Val(g.Item("uc64")) = "1" Then
                    CheckBox151.Checked = True
                ElseIf Val(g.Item("uc64")) = "0" Then
                    CheckBox151.Checked = False
                End If
                If Val(g.Item("uc65")) = "1" Then
                    CheckBox152.Checked = True
                ElseIf Val(g.Item("uc65")) = "0" Then
                    CheckBox152.Checked = False
                End If
                If Val(g.Item("uc66")) = "1" Then
                    CheckBox153.Checked = True
                ElseIf Val(g.Item("uc66")) = "0" Then
                    CheckBox153.Checked = False
                End If
                ' ucbu splits the uresell group in the same way as the usell group. uresells goes
                ' to CheckBox32, ucbu to CheckBox163, and then uresella, uresellu, ureselld and
                ' uresellp go to CheckBox31 down to CheckBox28.
                If Val(g.Item("uresells")) = "1" Then
                    CheckBox32.Checked = True
                ElseIf Val(g.Item("uresells")) = "0" Then
                    CheckBox32.Checked = False
                End If
                If Val(g.Item("ucbu")) = "1" Then
                    CheckBox163.Checked = True
                ElseIf Val(g.Item("ucbu")) = "0" Then
                    CheckBox163.Checked = False
                End If
                If Val(g.Item("uresella")) = "1" Then
                    CheckBox31.Checked = True
                ElseIf Val(g.Item("uresella")) = "0" Then
                    CheckBox31.Checked = False
                End If
                If Val(g.Item("uresellu")) = "1" Then
                    CheckBox30.Checked = True
                ElseIf Val(g.Item("uresellu")) = "0" Then
                    CheckBox30.Checked = False
                End If
                If Val(g.Item("ureselld")) = "1" Then
                    CheckBox29.Checked = True
                ElseIf Val(g.Item("ureselld")) = "0" Then
                    CheckBox29.Checked = False
                End If
                If Val(g.Item("uresellp")) = "1" Then
                    CheckBox28.Checked = True
                ElseIf Val(g.Item("uresellp")) = "0" Then
                    CheckBox28.Checked = False
                End If
                ' uc7 goes to CheckBox193 and uc8 to CheckBox192. uc6 comes after them and goes to
                ' CheckBox191, and uc9 and uc10 then continue down to CheckBox190 and CheckBox189.
                If Val(g.Item("uc7")) = "1" Then
                    CheckBox193.Checked = True
                ElseIf Val(g.Item("uc7")) = "0" Then
                    CheckBox193.Checked = False
                End If
                If Val(g.Item("uc8")) = "1" Then
                    CheckBox192.Checked = True
                ElseIf Val(g.Item("uc8")) = "0" Then
                    CheckBox192.Checked = False
                End If
                If Val(g.Item("uc6")) = "1" Then
                    CheckBox191.Checked = True
                ElseIf Val(g.Item("uc6")) = "0" Then
                    CheckBox191.Checked = False
                End If

                If Val(g.Item("uc9")) = "1" Then
                    CheckBox190.Checked = True
                ElseIf Val(g.Item("uc9")) = "0" Then
                    CheckBox190.Checked = False
                End If
                If Val(g.Item("uc10")) = "1" Then
                    CheckBox189.Checked = True
                ElseIf Val(g.Item("uc10")) = "0" Then
                    CheckBox189.Checked = False
                End If
                ' uc67 fills CheckBox155 on its own, between the numbered run above and the ubuy
                ' group below.
                If Val(g.Item("uc67")) = "1" Then
                    CheckBox155.Checked = True
                ElseIf Val(g.Item("uc67")) = "0" Then
                    CheckBox155.Checked = False
                End If
                ' ucba splits the ubuy group. ubuys goes to CheckBox37, ucba to CheckBox164, and
                ' then ubuya through ubuyp go to CheckBox36 down to CheckBox33.
                If Val(g.Item("ubuys")) = "1" Then
                    CheckBox37.Checked = True
                ElseIf Val(g.Item("ubuys")) = "0" Then
                    CheckBox37.Checked = False
                End If
                If Val(g.Item("ucba")) = "1" Then
                    CheckBox164.Checked = True
                ElseIf Val(g.Item("ucba")) = "0" Then
                    CheckBox164.Checked = False
                End If
                If Val(g.Item("ubuya")) = "1" Then
                    CheckBox36.Checked = True
                ElseIf Val(g.Item("ubuya")) = "0" Then
                    CheckBox36.Checked = False
                End If
                If Val(g.Item("ubuyu")) = "1" Then
                    CheckBox35.Checked = True
                ElseIf Val(g.Item("ubuyu")) = "0" Then
                    CheckBox35.Checked = False
                End If
                If Val(g.Item("ubuyd")) = "1" Then
                    CheckBox34.Checked = True
                ElseIf Val(g.Item("ubuyd")) = "0" Then
                    CheckBox34.Checked = False
                End If
                If Val(g.Item("ubuyp")) = "1" Then
                    CheckBox33.Checked = True
                ElseIf Val(g.Item("ubuyp")) = "0" Then
                    CheckBox33.Checked = False
                End If
                ' ucbd splits the urebuy group in the same way. urebuys goes to CheckBox27, ucbd
                ' to CheckBox161, and then urebuya through urebuyp go to CheckBox26 down to
                ' CheckBox23.
                If Val(g.Item("urebuys")) = "1" Then
                    CheckBox27.Checked = True
                ElseIf Val(g.Item("urebuys")) = "0" Then
                    CheckBox27.Checked = False
                End If
                If Val(g.Item("ucbd")) = "1" Then
                    CheckBox161.Checked = True
                ElseIf Val(g.Item("ucbd")) = "0" Then
                    CheckBox161.Checked = False
                End If
                If Val(g.Item("urebuya")) = "1" Then
                    CheckBox26.Checked = True
                ElseIf Val(g.Item("urebuya")) = "0" Then
                    CheckBox26.Checked = False
                End If
                If Val(g.Item("urebuyu")) = "1" Then
                    CheckBox25.Checked = True
                ElseIf Val(g.Item("urebuyu")) = "0" Then
                    CheckBox25.Checked = False
                End If

                If Val(g.Item("urebuyd")) = "1" Then
                    CheckBox24.Checked = True
                ElseIf Val(g.Item("urebuyd")) = "0" Then
                    CheckBox24.Checked = False
                End If
                If Val(g.Item("urebuyp")) = "1" Then
                    CheckBox23.Checked = True
                ElseIf Val(g.Item("urebuyp")) = "0" Then
                    CheckBox23.Checked = False
                End If
                ' The ucs columns do not go to boxes in order: ucss goes to CheckBox166, ucsa to
                ' 168, ucsu to 170, ucsd to 169 and ucsp to 167.
                If Val(g.Item("ucss")) = "1" Then
                    CheckBox166.Checked = True
                ElseIf Val(g.Item("ucss")) = "0" Then
                    CheckBox166.Checked = False
                End If
                If Val(g.Item("ucsa")) = "1" Then
                    CheckBox168.Checked = True
                ElseIf Val(g.Item("ucsa")) = "0" Then
                    CheckBox168.Checked = False
                End If
                If Val(g.Item("ucsu")) = "1" Then
                    CheckBox170.Checked = True
                ElseIf Val(g.Item("ucsu")) = "0" Then
                    CheckBox170.Checked = False
                End If
                If Val(g.Item("ucsd")) = "1" Then
                    CheckBox169.Checked = True
                ElseIf Val(g.Item("ucsd")) = "0" Then
                    CheckBox169.Checked = False
                End If
                If Val(g.Item("ucsp")) = "1" Then
                    CheckBox167.Checked = True
                ElseIf Val(g.Item("ucsp")) = "0" Then
                    CheckBox167.Checked = False
                End If
                ' ucbp splits the ufirst group. ufirsts goes to CheckBox47, ucbp to CheckBox160,
                ' and then ufirsta through ufirstp go to CheckBox46 down to CheckBox43.
                If Val(g.Item("ufirsts")) = "1" Then
                    CheckBox47.Checked = True
                ElseIf Val(g.Item("ufirsts")) = "0" Then
                    CheckBox47.Checked = False
                End If
                If Val(g.Item("ucbp")) = "1" Then
                    CheckBox160.Checked = True
                ElseIf Val(g.Item("ucbp")) = "0" Then
                    CheckBox160.Checked = False
                End If
                If Val(g.Item("ufirsta")) = "1" Then
                    CheckBox46.Checked = True
                ElseIf Val(g.Item("ufirsta")) = "0" Then
                    CheckBox46.Checked = False
                End If
                If Val(g.Item("ufirstu")) = "1" Then
                    CheckBox45.Checked = True
                ElseIf Val(g.Item("ufirstu")) = "0" Then
                    CheckBox45.Checked = False
                End If
                If Val(g.Item("ufirstd")) = "1" Then
                    CheckBox44.Checked = True
                ElseIf Val(g.Item("ufirstd")) = "0" Then
                    CheckBox44.Checked = False
                End If
                If Val(g.Item("ufirstp")) = "1" Then
                    CheckBox43.Checked = True
                ElseIf Val(g.Item("ufirstp")) = "0" Then
                    CheckBox43.Checked = False
                End If
                ' uc68 to uc72 go to CheckBox212, 213, 215, 217 and 218, skipping 214 and 216.
                ' Those two are filled later, from uc37 and uc112.
                If Val(g.Item("uc68")) = "1" Then
                    CheckBox212.Checked = True
                ElseIf Val(g.Item("uc68")) = "0" Then
                    CheckBox212.Checked = False
                End If
                If Val(g.Item("uc69")) = "1" Then
                    CheckBox213.Checked = True
                ElseIf Val(g.Item("uc69")) = "0" Then
                    CheckBox213.Checked = False
                End If
                If Val(g.Item("uc70")) = "1" Then
                    CheckBox215.Checked = True
                ElseIf Val(g.Item("uc70")) = "0" Then
                    CheckBox215.Checked = False
                End If
                If Val(g.Item("uc71")) = "1" Then
                    CheckBox217.Checked = True
                ElseIf Val(g.Item("uc71")) = "0" Then
                    CheckBox217.Checked = False
                End If
                If Val(g.Item("uc72")) = "1" Then
                    CheckBox218.Checked = True
                ElseIf Val(g.Item("uc72")) = "0" Then
                    CheckBox218.Checked = False
                End If
                ' uc73 through uc77 run downward from CheckBox223 to CheckBox219, so uc73 = "1"
                ' ticks CheckBox223.
                If Val(g.Item("uc73")) = "1" Then
                    CheckBox223.Checked = True
                ElseIf Val(g.Item("uc73")) = "0" Then
                    CheckBox223.Checked = False
                End If
                If Val(g.Item("uc74")) = "1" Then
                    CheckBox222.Checked = True
                ElseIf Val(g.Item("uc74")) = "0" Then
                    CheckBox222.Checked = False
                End If
                If Val(g.Item("uc75")) = "1" Then
                    CheckBox221.Checked = True
                ElseIf Val(g.Item("uc75")) = "0" Then
                    CheckBox221.Checked = False
                End If
                If Val(g.Item("uc76")) = "1" Then
                    CheckBox220.Checked = True
                ElseIf Val(g.Item("uc76")) = "0" Then
                    CheckBox220.Checked = False
                End If

                If Val(g.Item("uc77")) = "1" Then
                    CheckBox219.Checked = True
                ElseIf Val(g.Item("uc77")) = "0" Then
                    CheckBox219.Checked = False
                End If


                ' uc16 through uc19 go to CheckBox188 down to CheckBox185, but uc20 jumps to
                ' CheckBox174.
                If Val(g.Item("uc16")) = "1" Then
                    CheckBox188.Checked = True
                ElseIf Val(g.Item("uc16")) = "0" Then
                    CheckBox188.Checked = False
                End If
                If Val(g.Item("uc17")) = "1" Then
                    CheckBox187.Checked = True
                ElseIf Val(g.Item("uc17")) = "0" Then
                    CheckBox187.Checked = False
                End If
                If Val(g.Item("uc18")) = "1" Then
                    CheckBox186.Checked = True
                ElseIf Val(g.Item("uc18")) = "0" Then
                    CheckBox186.Checked = False
                End If
                If Val(g.Item("uc19")) = "1" Then
                    CheckBox185.Checked = True
                ElseIf Val(g.Item("uc19")) = "0" Then
                    CheckBox185.Checked = False
                End If
                If Val(g.Item("uc20")) = "1" Then
                    CheckBox174.Checked = True
                ElseIf Val(g.Item("uc20")) = "0" Then
                    CheckBox174.Checked = False
                End If


                ' uc78 goes to CheckBox228, then uc44, uc45 and uc46 go to CheckBox227 down to
                ' 225, and uc79 goes to CheckBox224.
                If Val(g.Item("uc78")) = "1" Then
                    CheckBox228.Checked = True
                ElseIf Val(g.Item("uc78")) = "0" Then
                    CheckBox228.Checked = False
                End If
                If Val(g.Item("uc44")) = "1" Then
                    CheckBox227.Checked = True
                ElseIf Val(g.Item("uc44")) = "0" Then
                    CheckBox227.Checked = False
                End If
                If Val(g.Item("uc45")) = "1" Then
                    CheckBox226.Checked = True
                ElseIf Val(g.Item("uc45")) = "0" Then
                    CheckBox226.Checked = False
                End If
                If Val(g.Item("uc46")) = "1" Then
                    CheckBox225.Checked = True
                ElseIf Val(g.Item("uc46")) = "0" Then
                    CheckBox225.Checked = False
                End If
                If Val(g.Item("uc79")) = "1" Then
                    CheckBox224.Checked = True
                ElseIf Val(g.Item("uc79")) = "0" Then
                    CheckBox224.Checked = False
                End If
                ' uc80 through uc84 run from CheckBox233 down to CheckBox229.
                If Val(g.Item("uc80")) = "1" Then
                    CheckBox233.Checked = True
                ElseIf Val(g.Item("uc80")) = "0" Then
                    CheckBox233.Checked = False
                End If
                If Val(g.Item("uc81")) = "1" Then
                    CheckBox232.Checked = True
                ElseIf Val(g.Item("uc81")) = "0" Then
                    CheckBox232.Checked = False
                End If
                If Val(g.Item("uc82")) = "1" Then
                    CheckBox231.Checked = True
                ElseIf Val(g.Item("uc82")) = "0" Then
                    CheckBox231.Checked = False
                End If
                If Val(g.Item("uc83")) = "1" Then
                    CheckBox230.Checked = True
                ElseIf Val(g.Item("uc83")) = "0" Then
                    CheckBox230.Checked = False
                End If
                If Val(g.Item("uc84")) = "1" Then
                    CheckBox229.Checked = True
                ElseIf Val(g.Item("uc84")) = "0" Then
                    CheckBox229.Checked = False
                End If

                ' uc103 picks RadioButton7 for 2 and RadioButton8 otherwise. Empty text, or text
                ' with no leading number, gives Val 0 and so picks RadioButton8.
                If Val(g.Item("uc103")) = 2 Then
                    RadioButton7.Checked = True
                Else
                    RadioButton8.Checked = True
                End If

                ' The ubond columns ending s, a, u, d and p go to CheckBox72 down to CheckBox68.
                ' The ufbond columns that follow use CheckBox77 down to CheckBox73.
                If Val(g.Item("ubonds")) = "1" Then
                    CheckBox72.Checked = True
                ElseIf Val(g.Item("ubonds")) = "0" Then
                    CheckBox72.Checked = False
                End If
                If Val(g.Item("ubonda")) = "1" Then
                    CheckBox71.Checked = True
                ElseIf Val(g.Item("ubonda")) = "0" Then
                    CheckBox71.Checked = False
                End If
                If Val(g.Item("ubondu")) = "1" Then
                    CheckBox70.Checked = True
                ElseIf Val(g.Item("ubondu")) = "0" Then
                    CheckBox70.Checked = False
                End If
                If Val(g.Item("ubondd")) = "1" Then
                    CheckBox69.Checked = True
                ElseIf Val(g.Item("ubondd")) = "0" Then
                    CheckBox69.Checked = False
                End If
                If Val(g.Item("ubondp")) = "1" Then
                    CheckBox68.Checked = True
                ElseIf Val(g.Item("ubondp")) = "0" Then
                    CheckBox68.Checked = False
                End If
                If Val(g.Item("ufbonds")) = "1" Then
                    CheckBox77.Checked = True
                ElseIf Val(g.Item("ufbonds")) = "0" Then
                    CheckBox77.Checked = False
                End If
                If Val(g.Item("ufbonda")) = "1" Then
                    CheckBox76.Checked = True
                ElseIf Val(g.Item("ufbonda")) = "0" Then
                    CheckBox76.Checked = False
                End If
                If Val(g.Item("ufbondu")) = "1" Then
                    CheckBox75.Checked = True
                ElseIf Val(g.Item("ufbondu")) = "0" Then
                    CheckBox75.Checked = False
                End If
                If Val(g.Item("ufbondd")) = "1" Then
                    CheckBox74.Checked = True
                ElseIf Val(g.Item("ufbondd")) = "0" Then
                    CheckBox74.Checked = False
                End If
                If Val(g.Item("ufbondp")) = "1" Then
                    CheckBox73.Checked = True
                ElseIf Val(g.Item("ufbondp")) = "0" Then
                    CheckBox73.Checked = False
                End If
                ' ugets through ugetp go to CheckBox67 down to CheckBox63, and the upay group
                ' after them goes to CheckBox62 down to CheckBox58.
                If Val(g.Item("ugets")) = "1" Then
                    CheckBox67.Checked = True
                ElseIf Val(g.Item("ugets")) = "0" Then
                    CheckBox67.Checked = False
                End If
                If Val(g.Item("ugeta")) = "1" Then
                    CheckBox66.Checked = True
                ElseIf Val(g.Item("ugeta")) = "0" Then
                    CheckBox66.Checked = False
                End If
                If Val(g.Item("ugetu")) = "1" Then
                    CheckBox65.Checked = True
                ElseIf Val(g.Item("ugetu")) = "0" Then
                    CheckBox65.Checked = False
                End If
                If Val(g.Item("ugetd")) = "1" Then
                    CheckBox64.Checked = True
                ElseIf Val(g.Item("ugetd")) = "0" Then
                    CheckBox64.Checked = False
                End If
                If Val(g.Item("ugetp")) = "1" Then
                    CheckBox63.Checked = True
                ElseIf Val(g.Item("ugetp")) = "0" Then
                    CheckBox63.Checked = False
                End If
                If Val(g.Item("upays")) = "1" Then
                    CheckBox62.Checked = True
                ElseIf Val(g.Item("upays")) = "0" Then
                    CheckBox62.Checked = False
                End If
                If Val(g.Item("upaya")) = "1" Then
                    CheckBox61.Checked = True
                ElseIf Val(g.Item("upaya")) = "0" Then
                    CheckBox61.Checked = False
                End If
                If Val(g.Item("upayu")) = "1" Then
                    CheckBox60.Checked = True
                ElseIf Val(g.Item("upayu")) = "0" Then
                    CheckBox60.Checked = False
                End If

                If Val(g.Item("upayd")) = "1" Then
                    CheckBox59.Checked = True
                ElseIf Val(g.Item("upayd")) = "0" Then
                    CheckBox59.Checked = False
                End If
                If Val(g.Item("upayp")) = "1" Then
                    CheckBox58.Checked = True
                ElseIf Val(g.Item("upayp")) = "0" Then
                    CheckBox58.Checked = False
                End If
                ' udaily goes to CheckBox52 down to CheckBox48 and ubal to CheckBox57 down to
                ' CheckBox53, so the later of the two groups uses the higher box numbers.
                If Val(g.Item("udailys")) = "1" Then
                    CheckBox52.Checked = True
                ElseIf Val(g.Item("udailys")) = "0" Then
                    CheckBox52.Checked = False
                End If
                If Val(g.Item("udailya")) = "1" Then
                    CheckBox51.Checked = True
                ElseIf Val(g.Item("udailya")) = "0" Then
                    CheckBox51.Checked = False
                End If
                If Val(g.Item("udailyu")) = "1" Then
                    CheckBox50.Checked = True
                ElseIf Val(g.Item("udailyu")) = "0" Then
                    CheckBox50.Checked = False
                End If
                If Val(g.Item("udailyd")) = "1" Then
                    CheckBox49.Checked = True
                ElseIf Val(g.Item("udailyd")) = "0" Then
                    CheckBox49.Checked = False
                End If
                If Val(g.Item("udailyp")) = "1" Then
                    CheckBox48.Checked = True
                ElseIf Val(g.Item("udailyp")) = "0" Then
                    CheckBox48.Checked = False
                End If
                If Val(g.Item("ubals")) = "1" Then
                    CheckBox57.Checked = True
                ElseIf Val(g.Item("ubals")) = "0" Then
                    CheckBox57.Checked = False
                End If
                If Val(g.Item("ubala")) = "1" Then
                    CheckBox56.Checked = True
                ElseIf Val(g.Item("ubala")) = "0" Then
                    CheckBox56.Checked = False
                End If
                If Val(g.Item("ubalu")) = "1" Then
                    CheckBox55.Checked = True
                ElseIf Val(g.Item("ubalu")) = "0" Then
                    CheckBox55.Checked = False
                End If
                If Val(g.Item("ubald")) = "1" Then
                    CheckBox54.Checked = True
                ElseIf Val(g.Item("ubald")) = "0" Then
                    CheckBox54.Checked = False
                End If

                If Val(g.Item("ubalp")) = "1" Then
                    CheckBox53.Checked = True
                ElseIf Val(g.Item("ubalp")) = "0" Then
                    CheckBox53.Checked = False
                End If

                ' uc85 through uc100 go in ascending order to CheckBox234 through CheckBox249, one
                ' box per column. uc101 breaks the run and goes to CheckBox253.
                If Val(g.Item("uc85")) = "1" Then
                    CheckBox234.Checked = True
                ElseIf Val(g.Item("uc85")) = "0" Then
                    CheckBox234.Checked = False
                End If
                If Val(g.Item("uc86")) = "1" Then
                    CheckBox235.Checked = True
                ElseIf Val(g.Item("uc86")) = "0" Then
                    CheckBox235.Checked = False
                End If
                If Val(g.Item("uc87")) = "1" Then
                    CheckBox236.Checked = True
                ElseIf Val(g.Item("uc87")) = "0" Then
                    CheckBox236.Checked = False
                End If
                If Val(g.Item("uc88")) = "1" Then
                    CheckBox237.Checked = True
                ElseIf Val(g.Item("uc88")) = "0" Then
                    CheckBox237.Checked = False
                End If
                If Val(g.Item("uc89")) = "1" Then
                    CheckBox238.Checked = True
                ElseIf Val(g.Item("uc89")) = "0" Then
                    CheckBox238.Checked = False
                End If
                If Val(g.Item("uc90")) = "1" Then
                    CheckBox239.Checked = True
                ElseIf Val(g.Item("uc90")) = "0" Then
                    CheckBox239.Checked = False
                End If
                If Val(g.Item("uc91")) = "1" Then
                    CheckBox240.Checked = True
                ElseIf Val(g.Item("uc91")) = "0" Then
                    CheckBox240.Checked = False
                End If
                If Val(g.Item("uc92")) = "1" Then
                    CheckBox241.Checked = True
                ElseIf Val(g.Item("uc92")) = "0" Then
                    CheckBox241.Checked = False
                End If
                If Val(g.Item("uc93")) = "1" Then
                    CheckBox242.Checked = True
                ElseIf Val(g.Item("uc93")) = "0" Then
                    CheckBox242.Checked = False
                End If
                If Val(g.Item("uc94")) = "1" Then
                    CheckBox243.Checked = True
                ElseIf Val(g.Item("uc94")) = "0" Then
                    CheckBox243.Checked = False
                End If
                If Val(g.Item("uc95")) = "1" Then
                    CheckBox244.Checked = True
                ElseIf Val(g.Item("uc95")) = "0" Then
                    CheckBox244.Checked = False
                End If
                If Val(g.Item("uc96")) = "1" Then
                    CheckBox245.Checked = True
                ElseIf Val(g.Item("uc96")) = "0" Then
                    CheckBox245.Checked = False
                End If
                If Val(g.Item("uc97")) = "1" Then
                    CheckBox246.Checked = True
                ElseIf Val(g.Item("uc97")) = "0" Then
                    CheckBox246.Checked = False
                End If
                If Val(g.Item("uc98")) = "1" Then
                    CheckBox247.Checked = True
                ElseIf Val(g.Item("uc98")) = "0" Then
                    CheckBox247.Checked = False
                End If
                If Val(g.Item("uc99")) = "1" Then
                    CheckBox248.Checked = True
                ElseIf Val(g.Item("uc99")) = "0" Then
                    CheckBox248.Checked = False
                End If
                If Val(g.Item("uc100")) = "1" Then
                    CheckBox249.Checked = True
                ElseIf Val(g.Item("uc100")) = "0" Then
                    CheckBox249.Checked = False
                End If
                If Val(g.Item("uc101")) = "1" Then
                    CheckBox253.Checked = True
                ElseIf Val(g.Item("uc101")) = "0" Then
                    CheckBox253.Checked = False
                End If

                ' uc104 selects RadioButton9 for 2 and RadioButton10 for any other value.
                If Val(g.Item("uc104")) = 2 Then
                    RadioButton9.Checked = True
                Else
                    RadioButton10.Checked = True
                End If
                ' uc105 to uc107 go to CheckBox256 down to 254, and then uc108 and uc109 go to
                ' CheckBox252 and 251. CheckBox253 is left to uc101 above.
                If Val(g.Item("uc105")) = "1" Then
                    CheckBox256.Checked = True
                ElseIf Val(g.Item("uc105")) = "0" Then
                    CheckBox256.Checked = False
                End If
                If Val(g.Item("uc106")) = "1" Then
                    CheckBox255.Checked = True
                ElseIf Val(g.Item("uc106")) = "0" Then
                    CheckBox255.Checked = False
                End If
                If Val(g.Item("uc107")) = "1" Then
                    CheckBox254.Checked = True
                ElseIf Val(g.Item("uc107")) = "0" Then
                    CheckBox254.Checked = False
                End If
                If Val(g.Item("uc108")) = "1" Then
                    CheckBox252.Checked = True
                ElseIf Val(g.Item("uc108")) = "0" Then
                    CheckBox252.Checked = False
                End If
                If Val(g.Item("uc109")) = "1" Then
                    CheckBox251.Checked = True
                ElseIf Val(g.Item("uc109")) = "0" Then
                    CheckBox251.Checked = False
                End If
                ' uc191 through uc195 run from CheckBox329 down to CheckBox325. uc190 is not a
                ' check box column; it drives ComboBox4 near the top.
                If Val(g.Item("uc191")) = "1" Then
                    CheckBox329.Checked = True
                ElseIf Val(g.Item("uc191")) = "0" Then
                    CheckBox329.Checked = False
                End If
                If Val(g.Item("uc192")) = "1" Then
                    CheckBox328.Checked = True
                ElseIf Val(g.Item("uc192")) = "0" Then
                    CheckBox328.Checked = False
                End If
                If Val(g.Item("uc193")) = "1" Then
                    CheckBox327.Checked = True
                ElseIf Val(g.Item("uc193")) = "0" Then
                    CheckBox327.Checked = False
                End If
                If Val(g.Item("uc194")) = "1" Then
                    CheckBox326.Checked = True
                ElseIf Val(g.Item("uc194")) = "0" Then
                    CheckBox326.Checked = False
                End If
                If Val(g.Item("uc195")) = "1" Then
                    CheckBox325.Checked = True
                ElseIf Val(g.Item("uc195")) = "0" Then
                    CheckBox325.Checked = False
                End If
                ' uc11 through uc15 go to CheckBox184 down to CheckBox180.
                If Val(g.Item("uc11")) = "1" Then
                    CheckBox184.Checked = True
                ElseIf Val(g.Item("uc11")) = "0" Then
                    CheckBox184.Checked = False
                End If
                If Val(g.Item("uc12")) = "1" Then
                    CheckBox183.Checked = True
                ElseIf Val(g.Item("uc12")) = "0" Then
                    CheckBox183.Checked = False
                End If
                If Val(g.Item("uc13")) = "1" Then
                    CheckBox182.Checked = True
                ElseIf Val(g.Item("uc13")) = "0" Then
                    CheckBox182.Checked = False
                End If
                If Val(g.Item("uc14")) = "1" Then
                    CheckBox181.Checked = True
                ElseIf Val(g.Item("uc14")) = "0" Then
                    CheckBox181.Checked = False
                End If
                If Val(g.Item("uc15")) = "1" Then
                    CheckBox180.Checked = True
                ElseIf Val(g.Item("uc15")) = "0" Then
                    CheckBox180.Checked = False
                End If
                ' uc110 goes to CheckBox305 and uc111 to CheckBox301.
                If Val(g.Item("uc110")) = "1" Then
                    CheckBox305.Checked = True
                ElseIf Val(g.Item("uc110")) = "0" Then
                    CheckBox305.Checked = False
                End If
                If Val(g.Item("uc111")) = "1" Then
                    CheckBox301.Checked = True
                ElseIf Val(g.Item("uc111")) = "0" Then
                    CheckBox301.Checked = False
                End If
                ' uc32 through uc35 run from CheckBox209 down to CheckBox206.
                If Val(g.Item("uc32")) = "1" Then
                    CheckBox209.Checked = True
                ElseIf Val(g.Item("uc32")) = "0" Then
                    CheckBox209.Checked = False
                End If
                If Val(g.Item("uc33")) = "1" Then
                    CheckBox208.Checked = True
                ElseIf Val(g.Item("uc33")) = "0" Then
                    CheckBox208.Checked = False
                End If
                If Val(g.Item("uc34")) = "1" Then
                    CheckBox207.Checked = True
                ElseIf Val(g.Item("uc34")) = "0" Then
                    CheckBox207.Checked = False
                End If
                If Val(g.Item("uc35")) = "1" Then
                    CheckBox206.Checked = True
                ElseIf Val(g.Item("uc35")) = "0" Then
                    CheckBox206.Checked = False
                End If
                ' uc21 through uc25 go to CheckBox198 down to CheckBox194, and uc26 continues with
                ' CheckBox204.
                If Val(g.Item("uc21")) = "1" Then
                    CheckBox198.Checked = True
                ElseIf Val(g.Item("uc21")) = "0" Then
                    CheckBox198.Checked = False
                End If
                If Val(g.Item("uc22")) = "1" Then
                    CheckBox197.Checked = True
                ElseIf Val(g.Item("uc22")) = "0" Then
                    CheckBox197.Checked = False
                End If
                If Val(g.Item("uc23")) = "1" Then
                    CheckBox196.Checked = True
                ElseIf Val(g.Item("uc23")) = "0" Then
                    CheckBox196.Checked = False
                End If
                If Val(g.Item("uc24")) = "1" Then
                    CheckBox195.Checked = True
                ElseIf Val(g.Item("uc24")) = "0" Then
                    CheckBox195.Checked = False
                End If

                If Val(g.Item("uc25")) = "1" Then
                    CheckBox194.Checked = True
                ElseIf Val(g.Item("uc25")) = "0" Then
                    CheckBox194.Checked = False
                End If
                If Val(g.Item("uc26")) = "1" Then
                    CheckBox204.Checked = True
                ElseIf Val(g.Item("uc26")) = "0" Then
                    CheckBox204.Checked = False
                End If
                ' uc112 fills CheckBox216 and uc38 fills CheckBox210, between the uc26 and uc27
                ' blocks.
                If Val(g.Item("uc112")) = "1" Then
                    CheckBox216.Checked = True
                ElseIf Val(g.Item("uc112")) = "0" Then
                    CheckBox216.Checked = False
                End If
                If Val(g.Item("uc38")) = "1" Then
                    CheckBox210.Checked = True
                ElseIf Val(g.Item("uc38")) = "0" Then
                    CheckBox210.Checked = False
                End If
                ' uc27 through uc31 go to CheckBox203 down to CheckBox199, and then uc36 and uc37
                ' fill CheckBox205 and CheckBox214.
                If Val(g.Item("uc27")) = "1" Then
                    CheckBox203.Checked = True
                ElseIf Val(g.Item("uc27")) = "0" Then
                    CheckBox203.Checked = False
                End If
                If Val(g.Item("uc28")) = "1" Then
                    CheckBox202.Checked = True
                ElseIf Val(g.Item("uc28")) = "0" Then
                    CheckBox202.Checked = False
                End If
                If Val(g.Item("uc29")) = "1" Then
                    CheckBox201.Checked = True
                ElseIf Val(g.Item("uc29")) = "0" Then
                    CheckBox201.Checked = False
                End If
                If Val(g.Item("uc30")) = "1" Then
                    CheckBox200.Checked = True
                ElseIf Val(g.Item("uc30")) = "0" Then
                    CheckBox200.Checked = False
                End If
                If Val(g.Item("uc31")) = "1" Then
                    CheckBox199.Checked = True
                ElseIf Val(g.Item("uc31")) = "0" Then
                    CheckBox199.Checked = False
                End If
                If Val(g.Item("uc36")) = "1" Then
                    CheckBox205.Checked = True
                ElseIf Val(g.Item("uc36")) = "0" Then
                    CheckBox205.Checked = False
                End If
                If Val(g.Item("uc37")) = "1" Then
                    CheckBox214.Checked = True
                ElseIf Val(g.Item("uc37")) = "0" Then
                    CheckBox214.Checked = False
                End If
                ' uc113 picks RadioButton11 for 2 and RadioButton12 otherwise.
                If Val(g.Item("uc113")) = 2 Then
                    RadioButton11.Checked = True
                Else
                    RadioButton12.Checked = True
                End If
                ' ucdu and ucdd go to CheckBox159 and CheckBox158.
                If Val(g.Item("ucdu")) = "1" Then
                    CheckBox159.Checked = True
                ElseIf Val(g.Item("ucdu")) = "0" Then
                    CheckBox159.Checked = False
                End If
                If Val(g.Item("ucdd")) = "1" Then
                    CheckBox158.Checked = True
                ElseIf Val(g.Item("ucdd")) = "0" Then
                    CheckBox158.Checked = False
                End If
                ' ucdp is read as trimmed text, not through Val. DBNull.ToString gives an empty
                ' string, so a null, empty or blank value and a 0 all select RadioButton1 and
                ' clear TextBox4. Any other value, for example " 25 ", selects RadioButton2 and
                ' shows 25. Because the match is on text, "0.0" or "00" is not equal to "0" and
                ' also goes to RadioButton2.
                If g.Item("ucdp").ToString.Trim = "" Then
                    RadioButton1.Checked = True
                    TextBox4.Text = ""
                ElseIf g.Item("ucdp").ToString.Trim = "0" Then
                    RadioButton1.Checked = True
                    TextBox4.Text = ""
                ElseIf g.Item("ucdp").ToString.Trim <> "" Then
                    RadioButton2.Checked = True
                    TextBox4.Text = g.Item("ucdp").ToString.Trim

                End If
                ' utbs and utbp go to CheckBox101 and CheckBox100, and the uashow pair after them
                ' uses CheckBox107 and CheckBox106.
                If Val(g.Item("utbs")) = "1" Then
                    CheckBox101.Checked = True
                ElseIf Val(g.Item("utbs")) = "0" Then
                    CheckBox101.Checked = False
                End If
                If Val(g.Item("utbp")) = "1" Then
                    CheckBox100.Checked = True
                ElseIf Val(g.Item("utbp")) = "0" Then
                    CheckBox100.Checked = False
                End If
                If Val(g.Item("uashows")) = "1" Then
                    CheckBox107.Checked = True
                ElseIf Val(g.Item("uashows")) = "0" Then
                    CheckBox107.Checked = False
                End If
                If Val(g.Item("uashowp")) = "1" Then
                    CheckBox106.Checked = True
                ElseIf Val(g.Item("uashowp")) = "0" Then
                    CheckBox106.Checked = False
                End If
                ' uc114 to uc119 go to boxes in pairs whose numbers are swapped: 258 and 257, 260
                ' and 259, then 262 and 261.
                If Val(g.Item("uc114")) = "1" Then
                    CheckBox258.Checked = True
                ElseIf Val(g.Item("uc114")) = "0" Then
                    CheckBox258.Checked = False
                End If
                If Val(g.Item("uc115")) = "1" Then
                    CheckBox257.Checked = True
                ElseIf Val(g.Item("uc115")) = "0" Then
                    CheckBox257.Checked = False
                End If
                If Val(g.Item("uc116")) = "1" Then
                    CheckBox260.Checked = True
                ElseIf Val(g.Item("uc116")) = "0" Then
                    CheckBox260.Checked = False
                End If
                If Val(g.Item("uc117")) = "1" Then
                    CheckBox259.Checked = True
                ElseIf Val(g.Item("uc117")) = "0" Then
                    CheckBox259.Checked = False
                End If
                If Val(g.Item("uc118")) = "1" Then
                    CheckBox262.Checked = True
                ElseIf Val(g.Item("uc118")) = "0" Then
                    CheckBox262.Checked = False
                End If
                If Val(g.Item("uc119")) = "1" Then
                    CheckBox261.Checked = True
                ElseIf Val(g.Item("uc119")) = "0" Then
                    CheckBox261.Checked = False
                End If
                ' In the pairs that follow, the s column takes the higher box: udbook goes to 119
                ' and 118, ubshow to 109 and 108, and uscal to 105 and 104.
                If Val(g.Item("udbooks")) = "1" Then
                    CheckBox119.Checked = True
                ElseIf Val(g.Item("udbooks")) = "0" Then
                    CheckBox119.Checked = False
                End If
                If Val(g.Item("udbookp")) = "1" Then
                    CheckBox118.Checked = True
                ElseIf Val(g.Item("udbookp")) = "0" Then
                    CheckBox118.Checked = False
                End If
                If Val(g.Item("ubshows")) = "1" Then
                    CheckBox109.Checked = True
                ElseIf Val(g.Item("ubshows")) = "0" Then
                    CheckBox109.Checked = False
                End If
                If Val(g.Item("ubshowp")) = "1" Then
                    CheckBox108.Checked = True
                ElseIf Val(g.Item("ubshowp")) = "0" Then
                    CheckBox108.Checked = False
                End If
                If Val(g.Item("uscals")) = "1" Then
                    CheckBox105.Checked = True
                ElseIf Val(g.Item("uscals")) = "0" Then
                    CheckBox105.Checked = False
                End If
                If Val(g.Item("uscalp")) = "1" Then
                    CheckBox104.Checked = True
                ElseIf Val(g.Item("uscalp")) = "0" Then
                    CheckBox104.Checked = False
                End If
                ' uc120 to uc123 repeat the swapped pair pattern: 264 and 263, then 266 and 265.
                If Val(g.Item("uc120")) = "1" Then
                    CheckBox264.Checked = True
                ElseIf Val(g.Item("uc120")) = "0" Then
                    CheckBox264.Checked = False
                End If
                If Val(g.Item("uc121")) = "1" Then
                    CheckBox263.Checked = True
                ElseIf Val(g.Item("uc121")) = "0" Then
                    CheckBox263.Checked = False
                End If
                If Val(g.Item("uc122")) = "1" Then
                    CheckBox266.Checked = True
                ElseIf Val(g.Item("uc122")) = "0" Then
                    CheckBox266.Checked = False
                End If
                If Val(g.Item("uc123")) = "1" Then
                    CheckBox265.Checked = True
                ElseIf Val(g.Item("uc123")) = "0" Then
                    CheckBox265.Checked = False
                End If
                ' The umpro, ummov and uage pairs go to CheckBox95 and 94, 97 and 96, and 103 and
                ' 102.
                If Val(g.Item("umpros")) = "1" Then
                    CheckBox95.Checked = True
                ElseIf Val(g.Item("umpros")) = "0" Then
                    CheckBox95.Checked = False
                End If
                If Val(g.Item("umprop")) = "1" Then
                    CheckBox94.Checked = True
                ElseIf Val(g.Item("umprop")) = "0" Then
                    CheckBox94.Checked = False
                End If
                If Val(g.Item("ummovs")) = "1" Then
                    CheckBox97.Checked = True
                ElseIf Val(g.Item("ummovs")) = "0" Then
                    CheckBox97.Checked = False
                End If
                If Val(g.Item("ummovp")) = "1" Then
                    CheckBox96.Checked = True
                ElseIf Val(g.Item("ummovp")) = "0" Then
                    CheckBox96.Checked = False
                End If
                If Val(g.Item("uages")) = "1" Then
                    CheckBox103.Checked = True
                ElseIf Val(g.Item("uages")) = "0" Then
                    CheckBox103.Checked = False
                End If
                If Val(g.Item("uagep")) = "1" Then
                    CheckBox102.Checked = True
                ElseIf Val(g.Item("uagep")) = "0" Then
                    CheckBox102.Checked = False
                End If
                ' uballs goes to CheckBox111 but uballp goes to CheckBox98, so the boxes for this
                ' pair are not next to each other in number.
                If Val(g.Item("uballs")) = "1" Then
                    CheckBox111.Checked = True
                ElseIf Val(g.Item("uballs")) = "0" Then
                    CheckBox111.Checked = False
                End If
                If Val(g.Item("uballp")) = "1" Then
                    CheckBox98.Checked = True
                ElseIf Val(g.Item("uballp")) = "0" Then
                    CheckBox98.Checked = False
                End If
                ' uovers and uoverp go to CheckBox267 and CheckBox268. Unlike the pairs above, the
                ' s column takes the lower number.
                If Val(g.Item("uovers")) = "1" Then
                    CheckBox267.Checked = True
                ElseIf Val(g.Item("uovers")) = "0" Then
                    CheckBox267.Checked = False
                End If
                If Val(g.Item("uoverp")) = "1" Then
                    CheckBox268.Checked = True
                ElseIf Val(g.Item("uoverp")) = "0" Then
                    CheckBox268.Checked = False
                End If
                ' uc124 to uc133 go in pairs to CheckBox287 and 288, 283 and 284, 271 and 272, 275
                ' and 276, and 279 and 280, with each pair ascending.
                If Val(g.Item("uc124")) = "1" Then
                    CheckBox287.Checked = True
                ElseIf Val(g.Item("uc124")) = "0" Then
                    CheckBox287.Checked = False
                End If
                If Val(g.Item("uc125")) = "1" Then
                    CheckBox288.Checked = True
                ElseIf Val(g.Item("uc125")) = "0" Then
                    CheckBox288.Checked = False
                End If
                If Val(g.Item("uc126")) = "1" Then
                    CheckBox283.Checked = True
                ElseIf Val(g.Item("uc126")) = "0" Then
                    CheckBox283.Checked = False
                End If
                If Val(g.Item("uc127")) = "1" Then
                    CheckBox284.Checked = True
                ElseIf Val(g.Item("uc127")) = "0" Then
                    CheckBox284.Checked = False
                End If
                If Val(g.Item("uc128")) = "1" Then
                    CheckBox271.Checked = True
                ElseIf Val(g.Item("uc128")) = "0" Then
                    CheckBox271.Checked = False
                End If
                If Val(g.Item("uc129")) = "1" Then
                    CheckBox272.Checked = True
                ElseIf Val(g.Item("uc129")) = "0" Then
                    CheckBox272.Checked = False
                End If
                If Val(g.Item("uc130")) = "1" Then
                    CheckBox275.Checked = True
                ElseIf Val(g.Item("uc130")) = "0" Then
                    CheckBox275.Checked = False
                End If
                If Val(g.Item("uc131")) = "1" Then
                    CheckBox276.Checked = True
                ElseIf Val(g.Item("uc131")) = "0" Then
                    CheckBox276.Checked = False
                End If
                If Val(g.Item("uc132")) = "1" Then
                    CheckBox279.Checked = True
                ElseIf Val(g.Item("uc132")) = "0" Then
                    CheckBox279.Checked = False
                End If
                If Val(g.Item("uc133")) = "1" Then
                    CheckBox280.Checked = True
                ElseIf Val(g.Item("uc133")) = "0" Then
                    CheckBox280.Checked = False
                End If
                ' uc178 goes to CheckBox313. uc174 to uc177 are read further down.
                If Val(g.Item("uc178")) = "1" Then
                    CheckBox313.Checked = True
                ElseIf Val(g.Item("uc178")) = "0" Then
                    CheckBox313.Checked = False
                End If

                ' Both combo boxes take the raw column values as text. There is no Val step and no
                ' mapping of 1 to empty as for uc47, and a DBNull in either column throws and ends
                ' the load.
                ComboBox5.Text = g.Item("uc172")
                ComboBox3.Text = g.Item("uc135")
                ' uc173 chooses RadioButton27 for 1 and RadioButton28 for 2. Every other value,
                ' including 0 and empty text, also chooses RadioButton27, so the first button of
                ' the pair is the default.
                If Val(g.Item("uc173")) = "1" Then
                    RadioButton27.Checked = True
                ElseIf Val(g.Item("uc173")) = "2" Then
                    RadioButton28.Checked = True
                Else
                    RadioButton27.Checked = True
                End If
                ' uc134 picks RadioButton13 for 2 and RadioButton14 otherwise.
                If Val(g.Item("uc134")) = 2 Then
                    RadioButton13.Checked = True
                Else
                    RadioButton14.Checked = True
                End If
                ' uc159 fills CheckBox306. uminvs and uminvp then go to CheckBox79 and 78, and
                ' uc136 goes to CheckBox154.
                If Val(g.Item("uc159")) = "1" Then
                    CheckBox306.Checked = True
                ElseIf Val(g.Item("uc159")) = "0" Then
                    CheckBox306.Checked = False
                End If
                If Val(g.Item("uminvs")) = "1" Then
                    CheckBox79.Checked = True
                ElseIf Val(g.Item("uminvs")) = "0" Then
                    CheckBox79.Checked = False
                End If
                If Val(g.Item("uminvp")) = "1" Then
                    CheckBox78.Checked = True
                ElseIf Val(g.Item("uminvp")) = "0" Then
                    CheckBox78.Checked = False
                End If
                If Val(g.Item("uc136")) = "1" Then
                    CheckBox154.Checked = True
                ElseIf Val(g.Item("uc136")) = "0" Then
                    CheckBox154.Checked = False
                End If
                ' umatmovs and umatmovp go to CheckBox83 and 82.
                If Val(g.Item("umatmovs")) = "1" Then
                    CheckBox83.Checked = True
                ElseIf Val(g.Item("umatmovs")) = "0" Then
                    CheckBox83.Checked = False
                End If
                If Val(g.Item("umatmovp")) = "1" Then
                    CheckBox82.Checked = True
                ElseIf Val(g.Item("umatmovp")) = "0" Then
                    CheckBox82.Checked = False
                End If
                ' uc176 and uc177 go to CheckBox312 and 311, while uc175 goes to 309 and uc174 to
                ' 310, so the last two are swapped against the column order.
                If Val(g.Item("uc176")) = "1" Then
                    CheckBox312.Checked = True
                ElseIf Val(g.Item("uc176")) = "0" Then
                    CheckBox312.Checked = False
                End If
                If Val(g.Item("uc177")) = "1" Then
                    CheckBox311.Checked = True
                ElseIf Val(g.Item("uc177")) = "0" Then
                    CheckBox311.Checked = False
                End If
                If Val(g.Item("uc175")) = "1" Then
                    CheckBox309.Checked = True
                ElseIf Val(g.Item("uc175")) = "0" Then
                    CheckBox309.Checked = False
                End If
                If Val(g.Item("uc174")) = "1" Then
                    CheckBox310.Checked = True
                ElseIf Val(g.Item("uc174")) = "0" Then
                    CheckBox310.Checked = False
                End If
                ' uc137 goes to CheckBox286, separate from the uc124 to uc133 run.
                If Val(g.Item("uc137")) = "1" Then
                    CheckBox286.Checked = True
                ElseIf Val(g.Item("uc137")) = "0" Then
                    CheckBox286.Checked = False
                End If
                ' From uplist to ucdraw, each s column takes the higher box and its p column the
                ' box just below: 127 and 126, 93 and 92, 81 and 80, 85 and 84, 91 and 90, 89 and
                ' 88, and 87 and 86.
                If Val(g.Item("uplists")) = "1" Then
                    CheckBox127.Checked = True
                ElseIf Val(g.Item("uplists")) = "0" Then
                    CheckBox127.Checked = False
                End If
                If Val(g.Item("uplistp")) = "1" Then
                    CheckBox126.Checked = True
                ElseIf Val(g.Item("uplistp")) = "0" Then
                    CheckBox126.Checked = False
                End If
                If Val(g.Item("umstills")) = "1" Then
                    CheckBox93.Checked = True
                ElseIf Val(g.Item("umstills")) = "0" Then
                    CheckBox93.Checked = False
                End If
                If Val(g.Item("umstillp")) = "1" Then
                    CheckBox92.Checked = True
                ElseIf Val(g.Item("umstillp")) = "0" Then
                    CheckBox92.Checked = False
                End If
                If Val(g.Item("umovers")) = "1" Then
                    CheckBox81.Checked = True
                ElseIf Val(g.Item("umovers")) = "0" Then
                    CheckBox81.Checked = False
                End If
                If Val(g.Item("umoverp")) = "1" Then
                    CheckBox80.Checked = True
                ElseIf Val(g.Item("umoverp")) = "0" Then
                    CheckBox80.Checked = False
                End If
                If Val(g.Item("umshorts")) = "1" Then
                    CheckBox85.Checked = True
                ElseIf Val(g.Item("umshorts")) = "0" Then
                    CheckBox85.Checked = False
                End If
                If Val(g.Item("umshortp")) = "1" Then
                    CheckBox84.Checked = True
                ElseIf Val(g.Item("umshortp")) = "0" Then
                    CheckBox84.Checked = False
                End If
                If Val(g.Item("ummprofs")) = "1" Then
                    CheckBox91.Checked = True
                ElseIf Val(g.Item("ummprofs")) = "0" Then
                    CheckBox91.Checked = False
                End If
                If Val(g.Item("ummprofp")) = "1" Then
                    CheckBox90.Checked = True
                ElseIf Val(g.Item("ummprofp")) = "0" Then
                    CheckBox90.Checked = False
                End If
                If Val(g.Item("ummmovs")) = "1" Then
                    CheckBox89.Checked = True
                ElseIf Val(g.Item("ummmovs")) = "0" Then
                    CheckBox89.Checked = False
                End If
                If Val(g.Item("ummmovp")) = "1" Then
                    CheckBox88.Checked = True
                ElseIf Val(g.Item("ummmovp")) = "0" Then
                    CheckBox88.Checked = False
                End If
                If Val(g.Item("ucdraws")) = "1" Then
                    CheckBox87.Checked = True
                ElseIf Val(g.Item("ucdraws")) = "0" Then
                    CheckBox87.Checked = False
                End If
                If Val(g.Item("ucdrawp")) = "1" Then
                    CheckBox86.Checked = True
                ElseIf Val(g.Item("ucdrawp")) = "0" Then
                    CheckBox86.Checked = False
                End If
                ' uc138 to uc143 go to CheckBox291 through CheckBox296 in ascending order.
                If Val(g.Item("uc138")) = "1" Then
                    CheckBox291.Checked = True
                ElseIf Val(g.Item("uc138")) = "0" Then
                    CheckBox291.Checked = False
                End If
                If Val(g.Item("uc139")) = "1" Then
                    CheckBox292.Checked = True
                ElseIf Val(g.Item("uc139")) = "0" Then
                    CheckBox292.Checked = False
                End If
                If Val(g.Item("uc140")) = "1" Then
                    CheckBox293.Checked = True
                ElseIf Val(g.Item("uc140")) = "0" Then
                    CheckBox293.Checked = False
                End If
                If Val(g.Item("uc141")) = "1" Then
                    CheckBox294.Checked = True
                ElseIf Val(g.Item("uc141")) = "0" Then
                    CheckBox294.Checked = False
                End If
                If Val(g.Item("uc142")) = "1" Then
                    CheckBox295.Checked = True
                ElseIf Val(g.Item("uc142")) = "0" Then
                    CheckBox295.Checked = False
                End If
                If Val(g.Item("uc143")) = "1" Then
                    CheckBox296.Checked = True
                ElseIf Val(g.Item("uc143")) = "0" Then
                    CheckBox296.Checked = False
                End If
                ' The ubprof and umprof pairs use CheckBox123 and 122, then 121 and 120.
                If Val(g.Item("ubprofs")) = "1" Then
                    CheckBox123.Checked = True
                ElseIf Val(g.Item("ubprofs")) = "0" Then
                    CheckBox123.Checked = False
                End If
                If Val(g.Item("ubprofp")) = "1" Then
                    CheckBox122.Checked = True
                ElseIf Val(g.Item("ubprofp")) = "0" Then
                    CheckBox122.Checked = False
                End If
                If Val(g.Item("umprofs")) = "1" Then
                    CheckBox121.Checked = True
                ElseIf Val(g.Item("umprofs")) = "0" Then
                    CheckBox121.Checked = False
                End If
                If Val(g.Item("umprofp")) = "1" Then
                    CheckBox120.Checked = True
                ElseIf Val(g.Item("umprofp")) = "0" Then
                    CheckBox120.Checked = False
                End If
                ' The ucpr columns are not in box order: ucprp goes to CheckBox173, ucpr1s to 172,
                ' ucpr1p to 125 and ucprs to 124.
                If Val(g.Item("ucprp")) = "1" Then
                    CheckBox173.Checked = True
                ElseIf Val(g.Item("ucprp")) = "0" Then
                    CheckBox173.Checked = False
                End If
                If Val(g.Item("ucpr1s")) = "1" Then
                    CheckBox172.Checked = True
                ElseIf Val(g.Item("ucpr1s")) = "0" Then
                    CheckBox172.Checked = False
                End If
                If Val(g.Item("ucpr1p")) = "1" Then
                    CheckBox125.Checked = True
                ElseIf Val(g.Item("ucpr1p")) = "0" Then
                    CheckBox125.Checked = False
                End If
                If Val(g.Item("ucprs")) = "1" Then
                    CheckBox124.Checked = True
                ElseIf Val(g.Item("ucprs")) = "0" Then
                    CheckBox124.Checked = False
                End If
                ' uc146 and uc147 go to CheckBox298 and 297, uc160 and uc161 to 308 and 307, uc157
                ' to 304, and uc158 to 285.
                If Val(g.Item("uc146")) = "1" Then
                    CheckBox298.Checked = True
                ElseIf Val(g.Item("uc146")) = "0" Then
                    CheckBox298.Checked = False
                End If
                If Val(g.Item("uc147")) = "1" Then
                    CheckBox297.Checked = True
                ElseIf Val(g.Item("uc147")) = "0" Then
                    CheckBox297.Checked = False
                End If
                If Val(g.Item("uc160")) = "1" Then
                    CheckBox308.Checked = True
                ElseIf Val(g.Item("uc160")) = "0" Then
                    CheckBox308.Checked = False
                End If
                If Val(g.Item("uc161")) = "1" Then
                    CheckBox307.Checked = True
                ElseIf Val(g.Item("uc161")) = "0" Then
                    CheckBox307.Checked = False
                End If
                If Val(g.Item("uc157")) = "1" Then
                    CheckBox304.Checked = True
                ElseIf Val(g.Item("uc157")) = "0" Then
                    CheckBox304.Checked = False
                End If
                If Val(g.Item("uc158")) = "1" Then
                    CheckBox285.Checked = True
                ElseIf Val(g.Item("uc158")) = "0" Then
                    CheckBox285.Checked = False
                End If
                ' Each of the five radio pairs driven by uc148 to uc152 chooses its first button
                ' only on 2. Those first buttons are RadioButton21, 19, 23, 25 and 15, and the
                ' others are 22, 20, 24, 26 and 16.
                If Val(g.Item("uc148")) = 2 Then
                    RadioButton21.Checked = True
                Else
                    RadioButton22.Checked = True
                End If
                If Val(g.Item("uc149")) = 2 Then
                    RadioButton19.Checked = True
                Else
                    RadioButton20.Checked = True
                End If
                If Val(g.Item("uc150")) = 2 Then
                    RadioButton23.Checked = True
                Else
                    RadioButton24.Checked = True
                End If
                If Val(g.Item("uc151")) = 2 Then
                    RadioButton25.Checked = True
                Else
                    RadioButton26.Checked = True
                End If
                If Val(g.Item("uc152")) = 2 Then
                    RadioButton15.Checked = True
                Else
                    RadioButton16.Checked = True
                End If
                ' The ubalance, uprof and ubay pairs go to CheckBox117 and 116, 115 and 114, and
                ' 113 and 112.
                If Val(g.Item("ubalances")) = "1" Then
                    CheckBox117.Checked = True
                ElseIf Val(g.Item("ubalances")) = "0" Then
                    CheckBox117.Checked = False
                End If
                If Val(g.Item("ubalancep")) = "1" Then
                    CheckBox116.Checked = True
                ElseIf Val(g.Item("ubalancep")) = "0" Then
                    CheckBox116.Checked = False
                End If
                If Val(g.Item("uprofs")) = "1" Then
                    CheckBox115.Checked = True
                ElseIf Val(g.Item("uprofs")) = "0" Then
                    CheckBox115.Checked = False
                End If
                If Val(g.Item("uprofp")) = "1" Then
                    CheckBox114.Checked = True
                ElseIf Val(g.Item("uprofp")) = "0" Then
                    CheckBox114.Checked = False
                End If
                If Val(g.Item("ubays")) = "1" Then
                    CheckBox113.Checked = True
                ElseIf Val(g.Item("ubays")) = "0" Then
                    CheckBox113.Checked = False
                End If
                If Val(g.Item("ubayp")) = "1" Then
                    CheckBox112.Checked = True
                ElseIf Val(g.Item("ubayp")) = "0" Then
                    CheckBox112.Checked = False
                End If
                ' uc153 chooses RadioButton17 on 2 and RadioButton18 otherwise.
                If Val(g.Item("uc153")) = 2 Then
                    RadioButton17.Checked = True
                Else
                    RadioButton18.Checked = True
                End If
                ' uc154 fills CheckBox299, and then upchang fills CheckBox1.
                If Val(g.Item("uc154")) = "1" Then
                    CheckBox299.Checked = True
                ElseIf Val(g.Item("uc154")) = "0" Then
                    CheckBox299.Checked = False
                End If
                If Val(g.Item("upchang")) = "1" Then
                    CheckBox1.Checked = True
                ElseIf Val(g.Item("upchang")) = "0" Then
                    CheckBox1.Checked = False
                End If
                ' utrads and utradp go to CheckBox300 and CheckBox303, which are not next to each
                ' other in number.
                If Val(g.Item("utrads")) = "1" Then
                    CheckBox300.Checked = True
                ElseIf Val(g.Item("utrads")) = "0" Then
                    CheckBox300.Checked = False
                End If
                If Val(g.Item("utradp")) = "1" Then
                    CheckBox303.Checked = True
                ElseIf Val(g.Item("utradp")) = "0" Then
                    CheckBox303.Checked = False
                End If
                ' ucds fills CheckBox156, ugs CheckBox2, uc155 CheckBox99 and uc156 CheckBox110.
                If Val(g.Item("ucds")) = "1" Then
                    CheckBox156.Checked = True
                ElseIf Val(g.Item("ucds")) = "0" Then
                    CheckBox156.Checked = False
                End If
                If Val(g.Item("ugs")) = "1" Then
                    CheckBox2.Checked = True
                ElseIf Val(g.Item("ugs")) = "0" Then
                    CheckBox2.Checked = False
                End If
                If Val(g.Item("uc155")) = "1" Then
                    CheckBox99.Checked = True
                ElseIf Val(g.Item("uc155")) = "0" Then
                    CheckBox99.Checked = False
                End If
                If Val(g.Item("uc156")) = "1" Then
                    CheckBox110.Checked = True
                ElseIf Val(g.Item("uc156")) = "0" Then
                    CheckBox110.Checked = False
                End If
                ' uc179 picks RadioButton29 on 2 and RadioButton30 otherwise.
                If Val(g.Item("uc179")) = 2 Then
                    RadioButton29.Checked = True
                Else
                    RadioButton30.Checked = True
                End If
                ' uc180 to uc184 run from CheckBox319 down to 315, and uc185 to uc189 run from
                ' CheckBox324 down to 320, which ends the copy from the row.
                If Val(g.Item("uc180")) = "1" Then
                    CheckBox319.Checked = True
                ElseIf Val(g.Item("uc180")) = "0" Then
                    CheckBox319.Checked = False
                End If
                If Val(g.Item("uc181")) = "1" Then
                    CheckBox318.Checked = True
                ElseIf Val(g.Item("uc181")) = "0" Then
                    CheckBox318.Checked = False
                End If
                If Val(g.Item("uc182")) = "1" Then
                    CheckBox317.Checked = True
                ElseIf Val(g.Item("uc182")) = "0" Then
                    CheckBox317.Checked = False
                End If
                If Val(g.Item("uc183")) = "1" Then
                    CheckBox316.Checked = True
                ElseIf Val(g.Item("uc183")) = "0" Then
                    CheckBox316.Checked = False
                End If
                If Val(g.Item("uc184")) = "1" Then
                    CheckBox315.Checked = True
                ElseIf Val(g.Item("uc184")) = "0" Then
                    CheckBox315.Checked = False
                End If
                If Val(g.Item("uc185")) = "1" Then
                    CheckBox324.Checked = True
                ElseIf Val(g.Item("uc185")) = "0" Then
                    CheckBox324.Checked = False
                End If
                If Val(g.Item("uc186")) = "1" Then
                    CheckBox323.Checked = True
                ElseIf Val(g.Item("uc186")) = "0" Then
                    CheckBox323.Checked = False
                End If
                If Val(g.Item("uc187")) = "1" Then
                    CheckBox322.Checked = True
                ElseIf Val(g.Item("uc187")) = "0" Then
                    CheckBox322.Checked = False
                End If
                If Val(g.Item("uc188")) = "1" Then
                    CheckBox321.Checked = True
                ElseIf Val(g.Item("uc188")) = "0" Then
                    CheckBox321.Checked = False
                End If
                If Val(g.Item("uc189")) = "1" Then
                    CheckBox320.Checked = True
                ElseIf Val(g.Item("uc189")) = "0" Then
                    CheckBox320.Checked = False
                End If
            End If
            ' The tab switch sits after the If, so it happens whether a row was loaded or none
            ' matched. It does not happen after an exception, which jumps past it to the Catch.
            SuperTabControl1.SelectedTab = SuperTabItem1
        Catch x As Exception
            ' The exception's message is shown with an exclamation icon and a fixed caption, and
            ' the exception is not rethrown, so the caller carries on as if the load had finished.
            ' Controls set before the failing line keep their new values, and the rest keep their
            ' old ones.
            MsgBox(x.Message, MsgBoxStyle.Exclamation, "DorroRio - A2460")
        End Try


    End Sub


End Class
