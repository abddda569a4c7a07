' Prints a sales invoice from the form's line grid. The handler logs the print, then, when
' use_kind is "0", builds the invoice header, totals, amount in words and payment text once and
' writes one caltevik row per grid line carrying those values plus that line's cells. It then
' prepares QR and image data, chooses an .rdlc file name into the shared lode_rep field by
' matching which grid columns are visible together with several setting flags, and opens Form76 as
' the preview. The rows and lode_rep must be in place before Form76 is shown, and lode_rep is
' cleared straight after.
Imports System.Data.SqlClient
Imports System.Drawing.Drawing2D
Imports DevComponents.DotNetBar.SuperGrid
Imports System.Drawing.Printing
Imports System.Data.OleDb
Imports System.Math
Imports System.Data
Imports System.Drawing.Image
Imports System.Drawing.Imaging
Imports System.Convert
Imports System.Net.Mail
Imports System.Runtime.InteropServices
Imports System.Runtime.Serialization.Formatters.Binary
Imports System.Net.Sockets
Imports System.Security
Imports System.Security.Cryptography
Imports System.Windows.Forms.ToolStripItem
Imports System.Windows

Partial Public Class Form103
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs when the print toolbar button is clicked. Every step sits inside one Try block, so a
    ''' failure at any point, such as a database error or a missing grid row, stops all later steps,
    ''' including opening the preview, and the user sees only the message box from the Catch.
    ''' </summary>
    Private Sub ToolStripButton14_Click(sender As Object, e As EventArgs) Handles ToolStripButton14.Click
        Try
            ' Print_b and PRLOG are both set to 1 at the start, and this method never reads either
            ' of them back.
            Print_b = 1
            ' phon is a TextBox that is never added to the form and serves only to hold the
            ' per-line colour text; its Text starts empty. dateNa is never displayed either, so
            ' its Value stays at the moment it was created, which gives the current date and time
            ' used for dateh and at.
            Dim phon As New TextBox
            Dim dateNa As New DateTimePicker

            ' Reading CurrentCell and CurrentRow first means that a grid with no current cell
            ' throws a NullReferenceException here. The Catch turns that into a message before
            ' anything has been logged, deleted or written.
            Dim po As Integer = DataGridView1.CurrentCell.ColumnIndex
            Dim foo As Integer = DataGridView1.CurrentRow.Index
            Dim p As Integer = foo.ToString
            ' Lap_datagridveiw1 runs before any grid value is read, so whatever it changes in
            ' DataGridView1 is what the total and the line rows below see.
            Lap_datagridveiw1()

            PRLOG = 1


            Dim sd As String
            ' sd holds the invoice date with dashes; the time part comes from a second picker, so
            ' the date and time shown on the invoice can be set separately.
            sd = Format(DateTimePicker1.Value, "yyyy-MM-dd")

            Dim pp As String
            pp = Format(DateTimePicker2.Value, "HH:mm:ss")
            Dim sd2 As String
            ' sd2 joins the two parts with one space, giving a "yyyy-MM-dd HH:mm:ss" string such
            ' as a date followed by "14:05:09". It is passed unchanged into every line row.
            sd2 = sd + " " + pp

            ' nba is the same invoice date as sd but formatted with the "yyyy/MM/dd" pattern. It
            ' goes into each line row as a separate field.
            Dim nba As String = Format(DateTimePicker1.Value, "yyyy/MM/dd")
            ' This calls the invoice-number box's Leave handler directly, so the work that handler
            ' does when focus leaves the box also happens before the number is read for the log
            ' and for h1.
            ToolStripTextBox1_Leave(sender, e)


            ' This runs before the loop below writes rows to the same "caltevik" table name under
            ' tarkhname. Whatever it removes therefore cannot include rows from this print.
            delet_caltevik_n("caltevik", "hamza40", tarkhname)


            ' Writes one audit record of this print into libraa21: the action and screen captions
            ' in Arabic and English, today's date, the time in 12-hour form with AM/PM and again
            ' in 24-hour form, the user, the machine name and IP address, and tarkhname. The
            ' invoice number goes in as Val of the box text, so text that does not start with
            ' digits is logged as 0. The trailing empty strings fill the remaining parameters.
            Insert_record_user("libraa21", 1, Format(Now, "yyyy/MM/dd"), Format(Now, "hh:mm tt"), Format(Now, "HH:mm"), user_name, "طباعة", "Print", "فواتير المبيعات", "Sales invoices", reselw, rsbar, Val(ToolStripTextBox1.Text.Trim), Drarador_PC_Name, Drarador_IP_Address, tarkhname, "", "", "", "", "", "", "", "", "", "")


            ' spo is the Arabic document-type caption. It is used both as the key for the header
            ' lookup below and as the argument to the three picture calls near the end.
            Dim spo As String = "فاتورة مبيعات"

            ' Fetches the header settings saved for this document type by the current user. Both
            ' values are sent as parameters, so quotes or other SQL characters in the caption or
            ' user name do not change the query text.
            query3 = "select * from hamzatt where hamza1 = @hamza1 and hamza15 = @hamza15"
            data_adapter3 = New SqlDataAdapter(query3, CSUD)
            data_adapter3.SelectCommand.Parameters.AddWithValue("@hamza1", spo)
            ' If(user_name, "") sends an empty string when user_name is Nothing, so the @hamza15
            ' parameter always has a value. In that case the query matches rows stored with an
            ' empty user.
            data_adapter3.SelectCommand.Parameters.AddWithValue("@hamza15", If(user_name, ""))
            data_set3 = New DataSet
            data_adapter3.Fill(data_set3)
            ' kk3 is the row count minus one. It is 0 exactly when one header row matched, -1 when
            ' none did, and 1 or more when several did. Only the 0 case fills the header fields of
            ' the line rows below.
            kk3 = data_set3.Tables(0).Rows.Count - 1



            ' Line rows are written only when use_kind is "0". For any other value no caltevik
            ' rows are written by this method, but the QR, picture and report-selection steps
            ' below still run and the preview still opens.
            If use_kind = "0" Then


                ' dateh is today's date taken from the never-shown picker. Inse_d receives it and
                ' the preview uses it, so the recorded date is the print date, not the invoice
                ' date from DateTimePicker1.
                dateh = Format(dateNa.Value, "yyyy/MM/dd")



                ' These are Decimal, and assigning string literals such as "0" to them relies on
                ' implicit conversion, which VB performs here. k3 and totalpr are declared but not
                ' assigned before they are used in this method.
                Dim totalpr, k3, k4, k5, k2, k6, toatl_al As Decimal


                k4 = "0"
                k2 = "0"
                toatl_al = "0"

                ' toatl_al sums Val of Column3 over rows 0 through cr11 inclusive. Val reads the
                ' leading number from the cell's text and gives 0 for an empty or non-numeric
                ' cell. If cr11 is negative the loop body never runs and the total stays 0.
                For n1 As Integer = "0" To cr11
                    toatl_al = toatl_al + Val(DataGridView1.Rows(n1).Cells("Column3").Value)
                Next

                ' at is the current time in 12-hour form with an AM/PM designator. It is passed
                ' twice to Inse_d.
                Dim at = dateNa.Value.ToString("hh:mm tt")
                Dim ins3 As String
                Dim ins10 As String
                ' ins10 holds a fixed Arabic caption when bas63 is empty or "0", and an empty
                ' string for any other bas63 value. The empty and "0" cases are tested separately
                ' but give the same result.
                If bas63 = "" Then
                    ins10 = "برنامج ليبرا للمحاسبة"

                ElseIf bas63 = "0" Then
                    ins10 = "برنامج ليبرا للمحاسبة"
                Else
                    ins10 = ""
                End If


                ' k6 is Val of TextBox40 and travels unchanged into every line row.
                k6 = Val(TextBox40.Text)
                k5 = Val(Label29.Text.Trim)

                ' k5 is the figure from Label29 plus the amount in TextBox17. For example, 100 and
                ' 15 give 115. This sum, not either part, is what Inse_d receives.
                k5 = Val(Label29.Text.Trim) + Val(TextBox17.Text.Trim)

                Dim h As String
                Dim P1, p1em, p11 As String
                Dim phon5 As String


                ' h keeps the trimmed amount text so it can be split at the decimal point. The
                ' integer part and the fraction part are spelled out separately, and the currency
                ' text is placed between them.
                h = TextBox17.Text.Trim
                If h.Contains(".") Then

                    ' The While loop walks h one character at a time until it reaches the first
                    ' "." character. Because Contains has just confirmed that a point exists, it
                    ' is found before k reaches the end of the string, so Substring never runs
                    ' past the end, and GoTo leaves the loop at once.
                    Dim loh As Integer = h.Length
                    Dim k = 0

                    While k <= 10000000
                        Dim bar1 As String = h.Substring(k, 1)
                        If bar1 = "." Then

                            ' bar2 is everything before the point, for example "12" from "12.5".
                            ' Val(bar2) reads it as 12; an empty integer part, as in ".5", reads
                            ' as 0.
                            Dim bar2 As String = h.Substring(0, k)

                            ' P1 is everything after the point. The length check that follows
                            ' makes the fraction count as hundredths: "5" becomes "50", so "12.5"
                            ' is spelled as twelve and fifty, while "05" becomes "5" through Val,
                            ' so "12.05" is spelled as twelve and five.
                            P1 = h.Substring(k + 1, loh - (k + 1))
                            ' A two-digit fraction passes through Val, which drops a leading zero,
                            ' for example from "07" to 7. P1 is a String, so the number is stored
                            ' back as text, here "7".
                            If P1.Length = 2 Then
                                P1 = Val(P1)
                            ElseIf P1.Length = 1 Then
                                P1 = P1 & "0"


                            End If


                            ' Get_String_A turns each numeric part into words. p1em covers the
                            ' integer part and p11 the fraction, and p11 uses the hundredths value
                            ' adjusted above.
                            p1em = Get_String_A(Val(bar2))
                            p11 = Get_String_A(Val(P1))
                            ' phon5 reads as follows: the integer part in words, the currency text
                            ' from ComboBox3, the Arabic word for "and", the fraction in words,
                            ' and then bas511. For "12.5" it gives words for 12, the currency,
                            ' "and", words for 50, then bas511.
                            phon5 = p1em & " " & ComboBox3.Text & " و " & p11 & " " & bas511


                            GoTo raa1
                        End If
                        k = k + 1
                    End While


                Else

                    ' When there is no decimal point, the whole trimmed amount is spelled out in
                    ' one go and followed only by the currency text, with no fraction clause and
                    ' no bas511.
                    phon5 = Get_String_A(Val(TextBox17.Text.Trim))
                    phon5 = phon5 & " " & ComboBox3.Text

                End If

' Both the split and the plain path continue here with phon5 set, so nothing below depends on
' which path was taken.
raa1:

                ' Inse_d is called once per print, before any line rows are written, with the
                ' invoice label, the value from ToolStripComboBox3, today's date, the current time
                ' in two arguments, and the combined amount k5.
                Inse_d(ToolStripLabel3.Text.Trim, ToolStripComboBox3.Text, dateh, at, k5, at)

                ' h1 wraps the invoice number in parentheses with spaces, so "125" becomes "( 125
                ' )".
                Dim h1 As String = "( " & ToolStripTextBox1.Text & " )"

                Dim lab111, lab125, lab150 As String

                ' depk decides how the three balance fields are filled. When depk is "1", lab125
                ' carries the Arabic "unpaid" caption and lab150 carries the difference. When depk
                ' is 2, the difference moves to lab125 and lab150 becomes "0". For any other depk
                ' all three stay Nothing.
                If depk = "1" Then

                    lab111 = Label41.Text
                    lab125 = "غير مسددة"

                    ' The difference is Label99 minus Label41, converted to text. For example, 500
                    ' and 200 give lab150 = "300", while lab111 keeps Label41's own text.
                    lab150 = Val(Label99.Text) - Val(Label41.Text)

                ElseIf depk = 2 Then

                    lab111 = Label41.Text
                    ' With depk 2 the same difference, for example 500 - 200 = 300, is placed in
                    ' lab125 instead, so the report shows it in the other field.
                    lab125 = Val(Label99.Text) - Val(Label41.Text)
                    lab150 = "0"

                End If

                nline = Environment.NewLine
                Dim n4 As Integer
                ' n4 has not been assigned yet, so it is 0 and v5 is the Column29 value of the
                ' first grid row. The For loop below reuses n4 as its counter.
                Dim v5 As Decimal = Val(DataGridView1.Rows(n4).Cells("Column29").Value)

                Dim pval As String
                ' pval is built once from the first row's rate. For example, v5 = 15 gives the
                ' Arabic VAT caption followed by "15 ". Every line row receives this same caption,
                ' while each row's own Column29 value is passed separately with a "%" appended.
                pval = "%ضريبة القيمة المضافة " & CType(v5, String) & " "
                Dim ddpay As String
                ' Three of the sale categories in ComboBox21 share bas769, and the
                ' taxed-sale-to-individual category uses bas773. Any other text in the combo,
                ' including an empty one, leaves ddpay as Nothing.
                If ComboBox21.Text = "مبيعات للمواطنين" Then
                    ddpay = bas769
                ElseIf ComboBox21.Text = "الصادرات" Then
                    ddpay = bas769
                ElseIf ComboBox21.Text = "مبيعات ضريبية الى منشأة" Then
                    ddpay = bas769
                ElseIf ComboBox21.Text = "مبيعات ضريبية الى فرد" Then
                    ddpay = bas773
                End If

                nline = Environment.NewLine

                Dim cash_0 As String

                ' cash_0 depends on bas765. An empty value or "1" uses TextBox44, "2" uses
                ' Label111, and "3" puts TextBox44 and Label111 on two lines. Any other value
                ' leaves cash_0 as Nothing.
                If bas765 = "" Or bas765 = "1" Then
                    cash_0 = TextBox44.Text.Trim
                ElseIf bas765 = "2" Then
                    cash_0 = Label111.Text
                ElseIf bas765 = "3" Then
                    cash_0 = TextBox44.Text.Trim & nline & Label111.Text
                End If

                ' One caltevik row is written per grid row, from 0 through cr11. The invoice-level
                ' values built above are repeated on every row, so the report can show them
                ' alongside any line.
                For n4 = "0" To cr11
                    ' ss2 is the difference between the row's Column7 and Column9 cells. It is
                    ' later formatted with countn and converted back to Double for the report.
                    Dim ss2 As Decimal = DataGridView1.Rows(n4).Cells("Column7").Value - DataGridView1.Rows(n4).Cells("Column9").Value
                    Dim ss1, k8 As String

                    ' bas136 chooses the item text and unit text. "3" stacks the Column2 and
                    ' Column15 texts, and the Column4 and Column19 texts, on two lines each. "2"
                    ' uses only Column15 and Column19. Any other value uses Column2 and Column4.
                    If bas136 = "3" Then
                        ss1 = DataGridView1.Rows(n4).Cells("Column2").Value & nline & DataGridView1.Rows(n4).Cells("Column15").Value
                        k8 = DataGridView1.Rows(n4).Cells("Column4").Value & nline & DataGridView1.Rows(n4).Cells("Column19").Value
                    ElseIf bas136 = "2" Then
                        ss1 = DataGridView1.Rows(n4).Cells("Column15").Value
                        k8 = DataGridView1.Rows(n4).Cells("Column19").Value
                    Else
                        ss1 = DataGridView1.Rows(n4).Cells("Column2").Value
                        k8 = DataGridView1.Rows(n4).Cells("Column4").Value
                    End If

                    Dim bas34 As String
                    ' When bas142 is "1", two lines are appended to the item text. The first shows
                    ' width and height from Column22 and Column23, and the second shows thickness
                    ' and count from Column61 and Column57, for example width 120 \ height 80,
                    ' then thickness 4 \ count 2.
                    If bas142 = "1" Then
                        bas34 = "الابعاد = العرض : " & DataGridView1.Rows(n4).Cells("Column22").Value & " \ " & "الارتفاع" & " : " & DataGridView1.Rows(n4).Cells("Column23").Value _
                            & nline & "السماكة" & " : " & DataGridView1.Rows(n4).Cells("Column61").Value & " \ " & "العدد" & " : " & DataGridView1.Rows(n4).Cells("Column57").Value
                        ss1 = ss1 & nline & bas34
                    End If


                    ' This visibility test does not change during the loop, so either every row
                    ' gets a colour description or none does. When it fails, phon.Text keeps its
                    ' last value, which is empty unless it was set by an earlier pass.
                    If Column1.Visible = True And Column2.Visible = True And Column15.Visible = False And Column25.Visible = False And Column12.Visible = False And Column13.Visible = False And Column21.Visible = True And Column56.Visible = True And
                       Column22.Visible = False And Column23.Visible = False Then

                        ' The description is the Column2 text, then a line with the Arabic
                        ' "colour" label and Column21, then a line with the bas180 label and
                        ' Column56.
                        phon.Text = DataGridView1.Rows(n4).Cells("Column2").Value & nline & " " & "اللون : " & DataGridView1.Rows(n4).Cells("Column21").Value & nline & " " & bas180 & " : " & DataGridView1.Rows(n4).Cells("Column56").Value
                    End If
                    ' hjh is read after the test, so a row receives the description built for it
                    ' only when the visibility test matched.
                    Dim hjh As String = phon.Text

                    ' The header columns are copied only when exactly one settings row matched
                    ' (kk3 = 0). With no match or several matches, the Else branch writes the same
                    ' row with those thirteen fields blank.
                    If kk3 = "0" Then
                        ' data_row is a shared field. Here it is row 0, the only match, and its
                        ' hamza1 to hamza13 columns fill the first thirteen report fields.
                        data_row = data_set3.Tables(0).Rows(kk3)
                        ' The argument order must match the column order Insert_record_caltevik
                        ' writes, since the report reads fields by position. The line value is
                        ' formatted with countn and read back as Double, so it carries that
                        ' format's rounding.
                        Insert_record_caltevik("caltevik", data_row("hamza1"), data_row("hamza2"), data_row("hamza3"), data_row("hamza4"), data_row("hamza5"), data_row("hamza6"), data_row("hamza7"), data_row("hamza8"), data_row("hamza9"), data_row("hamza10"), data_row("hamza11"), data_row("hamza12"), data_row("hamza13"), TextBox30.Text.Trim, Label98.Text, TextBox37.Text.Trim, Label100.Text, TextBox38.Text.Trim, Label95.Text, TextBox39.Text.Trim, Label96.Text, TextBox35.Text.Trim, Label88.Text, TextBox36.Text.Trim, Label89.Text, TextBox34.Text.Trim, Label87.Text, TextBox33.Text.Trim, Label86.Text, TextBox32.Text.Trim, TextBox19.Text.Trim, TextBox31.Text.Trim, cash_0, TextBox43.Text.Trim, Label26.Text, bas180, bas143, bas47, DataGridView1.Rows(n4).Cells("Column6").Value, tarkhname, bas677, DataGridView1.Rows(n4).Cells("Column21").Value, DataGridView1.Rows(n4).Cells("Column28").Value, fiushow, DataGridView1.Rows(n4).Cells("Column60").Value, DataGridView1.Rows(n4).Cells("Column56").Value, TextBox28.Text.Trim, TextBox15.Text.Trim, Label25.Text, DataGridView1.Rows(n4).Cells("Column43").Value, hjh, DataGridView1.Rows(n4).Cells("Column26").Value, ToolStripComboBox2.Text.Trim, DataGridView1.Rows(n4).Cells("Column23").Value, DataGridView1.Rows(n4).Cells("Column22").Value, DataGridView1.Rows(n4).Cells("Column25").Value, lab150, lab125, lab111, CType(ss2.ToString(countn), Double), bas60, bas59, ins3, ins10, k6, toatl_al, Label22.Text, Label48.Text, Label2.Text, TextBox17.Text.Trim, nba, ComboBox1.Text, TextBox3.Text.Trim, h1, sbname, TextBox2.Text.Trim, phon5, mtt9, mtt8, mtt10, mtt6, mtt5, mtt4, mtt3, mtt2, mtt1, DataGridView1.Rows(n4).Cells("Column11").Value, DataGridView1.Rows(n4).Cells("Column10").Value, DataGridView1.Rows(n4).Cells("Column9").Value, DataGridView1.Rows(n4).Cells("Column8").Value, DataGridView1.Rows(n4).Cells("Column7").Value, DataGridView1.Rows(n4).Cells("Column5").Value, DataGridView1.Rows(n4).Cells("Column19").Value, k8, DataGridView1.Rows(n4).Cells("Column14").Value, DataGridView1.Rows(n4).Cells("Column3").Value, DataGridView1.Rows(n4).Cells("Column13").Value, DataGridView1.Rows(n4).Cells("Column12").Value, ss1, DataGridView1.Rows(n4).Cells("Column1").Value, pval, Val(TextBox41.Text.Trim), Val(TextBox6.Text.Trim), bas45, Label61.Text, Label34.Text, ddpay, TextBox50.Text.Trim, sd2, DataGridView1.Rows(n4).Cells("Column29").Value & "%", DataGridView1.Rows(n4).Cells("Column49").Value, "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "")

                    Else


                        ' This call is identical to the one above apart from the thirteen empty
                        ' header strings, so the line data, totals and amount in words still reach
                        ' the report without the saved header settings.
                        Insert_record_caltevik("caltevik", "", "", "", "", "", "", "", "", "", "", "", "", "", TextBox30.Text.Trim, Label98.Text, TextBox37.Text.Trim, Label100.Text, TextBox38.Text.Trim, Label95.Text, TextBox39.Text.Trim, Label96.Text, TextBox35.Text.Trim, Label88.Text, TextBox36.Text.Trim, Label89.Text, TextBox34.Text.Trim, Label87.Text, TextBox33.Text.Trim, Label86.Text, TextBox32.Text.Trim, TextBox19.Text.Trim, TextBox31.Text.Trim, cash_0, TextBox43.Text.Trim, Label26.Text, bas180, bas143, bas47, DataGridView1.Rows(n4).Cells("Column6").Value, tarkhname, bas677, DataGridView1.Rows(n4).Cells("Column21").Value, DataGridView1.Rows(n4).Cells("Column28").Value, fiushow, DataGridView1.Rows(n4).Cells("Column60").Value, DataGridView1.Rows(n4).Cells("Column56").Value, TextBox28.Text.Trim, TextBox15.Text.Trim, Label25.Text, DataGridView1.Rows(n4).Cells("Column43").Value, hjh, DataGridView1.Rows(n4).Cells("Column26").Value, ToolStripComboBox2.Text.Trim, DataGridView1.Rows(n4).Cells("Column23").Value, DataGridView1.Rows(n4).Cells("Column22").Value, DataGridView1.Rows(n4).Cells("Column25").Value, lab150, lab125, lab111, CType(ss2.ToString(countn), Double), bas60, bas59, ins3, ins10, k6, toatl_al, Label22.Text, Label48.Text, Label2.Text, TextBox17.Text.Trim, nba, ComboBox1.Text, TextBox3.Text.Trim, h1, sbname, TextBox2.Text.Trim, phon5, mtt9, mtt8, mtt10, mtt6, mtt5, mtt4, mtt3, mtt2, mtt1, DataGridView1.Rows(n4).Cells("Column11").Value, DataGridView1.Rows(n4).Cells("Column10").Value, DataGridView1.Rows(n4).Cells("Column9").Value, DataGridView1.Rows(n4).Cells("Column8").Value, DataGridView1.Rows(n4).Cells("Column7").Value, DataGridView1.Rows(n4).Cells("Column5").Value, DataGridView1.Rows(n4).Cells("Column19").Value, k8, DataGridView1.Rows(n4).Cells("Column14").Value, DataGridView1.Rows(n4).Cells("Column3").Value, DataGridView1.Rows(n4).Cells("Column13").Value, DataGridView1.Rows(n4).Cells("Column12").Value, ss1, DataGridView1.Rows(n4).Cells("Column1").Value, pval, Val(TextBox41.Text.Trim), Val(TextBox6.Text.Trim), bas45, Label61.Text, Label34.Text, ddpay, TextBox50.Text.Trim, sd2, DataGridView1.Rows(n4).Cells("Column29").Value & "%", DataGridView1.Rows(n4).Cells("Column49").Value, "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "")
                    End If

                Next

            End If


            ' bas764 chooses how the QR data is prepared: "0" runs qr02 and any other value runs
            ' qr01. This happens after the rows are written and before the report is chosen.
            If bas764 = "0" Then
                qr02()
            Else
                qr01()
            End If

            ' The three picture routines receive the same document-type caption used for the
            ' header lookup, so they work on the same kind of document as the rows just written.
            R_print_photo(spo)

            R_print_photo1(spo)
            R_print_photoQR(spo)


            ' When bas26 is 7, only this nested block chooses the report and none of the later
            ' visibility patterns is tested. Inside it, every layout except the first pattern
            ' below ends at Report321.
            If bas26 = 7 Then
                If Column1.Visible = True And Column2.Visible = True And Column15.Visible = False And Column12.Visible = False And Column13.Visible = False And Column3.Visible = True And Column14.Visible = False And Column4.Visible = True And Column5.Visible = False And Column6.Visible = False And Column7.Visible = True And Column8.Visible = False And
                   Column9.Visible = False And Column10.Visible = True And Column11.Visible = False Then

                    ' This first pattern has Column8, Column9 and Column11 hidden. With bas653
                    ' "1", Column56 visibility picks Report267 or Report271; otherwise Report322
                    ' is used.
                    If bas653 = "1" Then
                        If Column56.Visible = True Then
                            lode_rep = "Report267.rdlc"
                        Else
                            lode_rep = "Report271.rdlc"
                        End If
                    Else
                        lode_rep = "Report322.rdlc"
                    End If

                ElseIf Column1.Visible = True And Column2.Visible = True And Column15.Visible = False And Column12.Visible = False And Column13.Visible = False And Column3.Visible = True And Column14.Visible = False And Column4.Visible = True And Column5.Visible = False And Column6.Visible = False And Column7.Visible = True And Column8.Visible = True And
                   Column9.Visible = True And Column10.Visible = True And Column11.Visible = False Then

                    ' Both outcomes of bas653 here, and both in the fallback below, give
                    ' Report321, so under bas26 = 7 the flag has no effect outside the first
                    ' pattern.
                    If bas653 = "1" Then
                        lode_rep = "Report321.rdlc"

                    Else
                        lode_rep = "Report321.rdlc"
                    End If
                Else
                    If bas653 = "1" Then
                        lode_rep = "Report321.rdlc"

                    Else
                        lode_rep = "Report321.rdlc"
                    End If

                End If
            ElseIf Column1.Visible = False And Column2.Visible = True And Column15.Visible = False And Column25.Visible = True And Column12.Visible = True And Column13.Visible = True And Column21.Visible = False And Column22.Visible = True And Column23.Visible = True And Column3.Visible = True And Column14.Visible = False And Column4.Visible = True And Column19.Visible = False And Column7.Visible = True And Column8.Visible = True And
                 Column9.Visible = True And Column10.Visible = True And Column17.Visible = False And Column11.Visible = False And Column18.Visible = False And Column5.Visible = False And Column6.Visible = False And Column20.Visible = False And
                 Column24.Visible = False And Column26.Visible = False Then
                ' The ElseIf chain is tested top to bottom and the first matching visibility
                ' pattern wins, so a general pattern placed before a more specific one would
                ' capture its layouts. This first one has Column1 hidden and Column25, Column12,
                ' Column13, Column22 and Column23 visible, and it maps straight to Report190.
                lode_rep = "Report190.rdlc"

            ElseIf Column1.Visible = True And Column2.Visible = True And Column15.Visible = False And Column12.Visible = False And Column13.Visible = False And Column3.Visible = True And Column14.Visible = False And Column4.Visible = True And Column5.Visible = False And Column6.Visible = False And Column7.Visible = True And Column8.Visible = True And
                Column9.Visible = True And Column10.Visible = True And Column11.Visible = True Then
                ' Item number, Column8, Column9 and Column11 all shown, with Column12, Column13
                ' and Column14 hidden, selects Report39 regardless of any setting flag.
                lode_rep = "Report39.rdlc"

            ElseIf Column1.Visible = True And Column2.Visible = True And Column15.Visible = False And Column12.Visible = False And Column13.Visible = False And Column21.Visible = True And Column56.Visible = True And Column3.Visible = True And Column14.Visible = False And Column4.Visible = True And Column19.Visible = False And Column7.Visible = True And Column8.Visible = False And
                Column9.Visible = False And Column10.Visible = True And Column55.Visible = False And Column17.Visible = False And Column11.Visible = False And Column18.Visible = False And Column5.Visible = False And Column6.Visible = False And Column20.Visible = False And
                Column24.Visible = False And Column26.Visible = False And Column27.Visible = False And Column28.Visible = False Then

                ' Column21 and Column56 both shown, with Column8 and Column9 hidden and a long
                ' list of other columns hidden, selects Report257 when bas653 is "1" and Report258
                ' otherwise.
                If bas653 = "1" Then
                    lode_rep = "Report257.rdlc"
                Else
                    lode_rep = "Report258.rdlc"
                End If
            ElseIf Column1.Visible = True And Column2.Visible = True And Column15.Visible = False And Column12.Visible = False And Column13.Visible = False And Column56.Visible = False And Column3.Visible = True And Column14.Visible = False And Column4.Visible = True And Column5.Visible = False And Column6.Visible = False And Column7.Visible = True And Column8.Visible = True And
                Column9.Visible = True And Column10.Visible = True And Column11.Visible = False And Column28.Visible = False Then

                ' Column56 and Column28 hidden, Column4 shown, Column5 and Column6 hidden, Column8
                ' and Column9 shown. When bas733 is "2", only bas653 matters: Report232 for "1",
                ' Report40 otherwise.
                If bas733 = "2" Then
                    If bas653 = "1" Then

                        lode_rep = "Report232.rdlc"
                    Else
                        lode_rep = "Report40.rdlc"

                    End If

                ElseIf bas653 = "1" Then

                    ' With bas653 "1" and bas733 not "2", snshow "1" takes priority and gives
                    ' Report294. Otherwise a non-zero TextBox6 amount gives Report316, and zero
                    ' falls to the last branch.
                    If snshow = "1" Then
                        lode_rep = "Report294.rdlc"
                    ElseIf Val(TextBox6.Text.Trim) <> 0 Then
                        lode_rep = "Report316.rdlc"

                    Else
                        lode_rep = "Report232.rdlc"

                        lode_rep = "Report324.rdlc"
                    End If


                Else
                    ' When bas653 is not "1", snshow "1" gives Report288 and any other value gives
                    ' Report40.
                    If snshow = "1" Then
                        lode_rep = "Report288.rdlc"
                    Else
                        lode_rep = "Report40.rdlc"
                    End If

                End If

            ElseIf Column1.Visible = True And Column2.Visible = True And Column15.Visible = False And Column12.Visible = False And Column13.Visible = False And Column56.Visible = False And Column3.Visible = True And Column14.Visible = False And Column4.Visible = False And Column5.Visible = False And Column6.Visible = False And Column7.Visible = True And Column8.Visible = True And
                Column9.Visible = True And Column10.Visible = True And Column11.Visible = False And Column28.Visible = False Then

                ' This pattern is the same as the previous one except that Column4 is hidden. The
                ' results are the same except that a non-zero TextBox6 amount gives Report334
                ' instead of Report316.
                If bas733 = "2" Then
                    If bas653 = "1" Then

                        lode_rep = "Report232.rdlc"
                    Else
                        lode_rep = "Report40.rdlc"

                    End If

                ElseIf bas653 = "1" Then

                    If snshow = "1" Then
                        lode_rep = "Report294.rdlc"
                    ElseIf Val(TextBox6.Text.Trim) <> 0 Then
                        lode_rep = "Report334.rdlc"

                    Else
                        lode_rep = "Report232.rdlc"

                        lode_rep = "Report324.rdlc"
                    End If


                Else
                    If snshow = "1" Then
                        lode_rep = "Report288.rdlc"
                    Else
                        lode_rep = "Report40.rdlc"
                    End If

                End If
            ElseIf Column1.Visible = True And Column2.Visible = True And Column15.Visible = False And Column12.Visible = False And Column13.Visible = False And Column56.Visible = False And Column3.Visible = True And Column14.Visible = False And Column4.Visible = True And Column5.Visible = True And Column6.Visible = True And Column7.Visible = True And Column8.Visible = True And
                Column9.Visible = True And Column10.Visible = True And Column11.Visible = False And Column28.Visible = False Then

                ' Column5 and Column6 shown together with Column8 and Column9, and Column28
                ' hidden, gives Report333 whatever the flags are.
                lode_rep = "Report333.rdlc"

            ElseIf Column1.Visible = True And Column2.Visible = True And Column15.Visible = False And Column12.Visible = False And Column13.Visible = False And Column56.Visible = False And Column3.Visible = True And Column14.Visible = False And Column4.Visible = True And Column5.Visible = True And Column6.Visible = True And Column7.Visible = True And Column8.Visible = True And
                Column9.Visible = True And Column10.Visible = True And Column11.Visible = False And Column28.Visible = True Then

                ' The same layout with Column28 shown gives Report336. Column28 is the only
                ' visibility that separates these two branches.
                lode_rep = "Report336.rdlc"

            ElseIf Column1.Visible = True And Column2.Visible = True And Column15.Visible = False And Column12.Visible = False And Column13.Visible = False And Column56.Visible = False And Column3.Visible = True And Column14.Visible = False And Column4.Visible = True And Column5.Visible = False And Column6.Visible = False And Column7.Visible = True And Column8.Visible = True And
                Column9.Visible = True And Column10.Visible = True And Column11.Visible = False And Column28.Visible = True Then

                ' Column28 shown with Column5 and Column6 hidden gives Report293 when bas653 is
                ' "1". Otherwise snshow chooses Report288 or Report40.
                If bas653 = "1" Then
                    lode_rep = "Report293.rdlc"
                Else
                    If snshow = "1" Then
                        lode_rep = "Report288.rdlc"
                    Else
                        lode_rep = "Report40.rdlc"
                    End If

                End If
            ElseIf Column1.Visible = True And Column2.Visible = True And Column15.Visible = False And Column12.Visible = False And Column13.Visible = False And Column56.Visible = True And Column3.Visible = True And Column14.Visible = False And Column4.Visible = True And Column5.Visible = False And Column6.Visible = False And Column7.Visible = True And Column8.Visible = True And
                Column9.Visible = True And Column10.Visible = True And Column11.Visible = False Then

                ' Column56 shown along with Column8 and Column9 gives Report268 when bas653 is "1"
                ' and Report269 otherwise.
                If bas653 = "1" Then
                    lode_rep = "Report268.rdlc"
                Else
                    lode_rep = "Report269.rdlc"
                End If
            ElseIf Column1.Visible = True And Column2.Visible = True And Column15.Visible = False And Column12.Visible = True And Column13.Visible = False And Column3.Visible = True And Column14.Visible = False And Column4.Visible = False And Column5.Visible = False And Column6.Visible = False And Column7.Visible = True And Column8.Visible = True And
                Column9.Visible = True And Column10.Visible = True And Column11.Visible = False Then

                ' Column12 shown, Column4 hidden, and Column8 and Column9 shown gives Report264 or
                ' Report265 according to bas653.
                If bas653 = "1" Then
                    lode_rep = "Report264.rdlc"
                Else
                    lode_rep = "Report265.rdlc"
                End If
            ElseIf Column1.Visible = True And Column2.Visible = True And Column15.Visible = False And Column12.Visible = False And Column13.Visible = False And Column21.Visible = False And Column22.Visible = False And Column23.Visible = False And Column3.Visible = True And Column14.Visible = False And Column4.Visible = True And Column19.Visible = False And Column7.Visible = True And
                Column8.Visible = False And Column9.Visible = False And Column10.Visible = True And Column17.Visible = False And Column11.Visible = True And Column18.Visible = False And Column5.Visible = False And Column6.Visible = False And Column20.Visible = False And Column24.Visible = False And Column26.Visible = False Then
                ' Column8 and Column9 hidden, Column11 shown, Column26 hidden. With bas653 "1",
                ' bas750 "1" gives Report332 and any other value Report331; without it, Report41.
                If bas653 = "1" Then
                    If bas750 = "1" Then
                        lode_rep = "Report332.rdlc"
                    Else
                        lode_rep = "Report331.rdlc"
                    End If

                Else
                    lode_rep = "Report41.rdlc"
                End If
            ElseIf Column1.Visible = True And Column2.Visible = True And Column15.Visible = False And Column12.Visible = False And Column13.Visible = False And Column21.Visible = False And Column22.Visible = False And Column23.Visible = False And Column3.Visible = True And Column14.Visible = False And Column4.Visible = False And Column19.Visible = False And Column7.Visible = True And
                Column8.Visible = False And Column9.Visible = False And Column10.Visible = True And Column17.Visible = False And Column11.Visible = True And Column18.Visible = False And Column5.Visible = False And Column6.Visible = False And Column20.Visible = False And Column24.Visible = False And Column26.Visible = False Then
                ' The same as the previous pattern but with Column4 hidden: Report262 when bas653
                ' is "1", Report220 otherwise.
                If bas653 = "1" Then
                    lode_rep = "Report262.rdlc"
                Else
                    lode_rep = "Report220.rdlc"
                End If
            ElseIf Column1.Visible = True And Column2.Visible = True And Column15.Visible = False And Column12.Visible = False And Column13.Visible = False And Column21.Visible = False And Column22.Visible = False And Column23.Visible = False And Column3.Visible = True And Column14.Visible = False And Column4.Visible = True And Column19.Visible = False And Column7.Visible = True And
                Column8.Visible = False And Column9.Visible = False And Column10.Visible = True And Column17.Visible = False And Column11.Visible = True And Column18.Visible = False And Column5.Visible = False And Column6.Visible = False And Column20.Visible = False And Column24.Visible = False And Column26.Visible = True Then
                ' The same column set with Column26 shown maps straight to Report193 with no flag
                ' checks.
                lode_rep = "Report193.rdlc"

            ElseIf Column1.Visible = True And Column2.Visible = True And Column15.Visible = False And Column12.Visible = False And Column13.Visible = False And Column3.Visible = True And Column14.Visible = False And Column4.Visible = True And Column5.Visible = False And Column6.Visible = False And Column7.Visible = True And Column8.Visible = False And
                Column9.Visible = False And Column10.Visible = True And Column11.Visible = False Then

                ' A short pattern with Column8, Column9 and Column11 hidden. Layouts with Column21
                ' and Column56 both shown that also match the longer pattern above were already
                ' taken there, so within this branch Column56 is tested again when bas653 is "1".
                ' Without bas653 "1", Report42 is used.
                If bas653 = "1" Then
                    If Column56.Visible = True Then
                        lode_rep = "Report267.rdlc"
                    Else
                        lode_rep = "Report233.rdlc"
                        lode_rep = "Report327.rdlc"
                    End If
                Else
                    lode_rep = "Report42.rdlc"
                End If
            ElseIf Column1.Visible = True And Column2.Visible = True And Column15.Visible = False And Column12.Visible = False And Column13.Visible = False And Column21.Visible = False And Column56.Visible = False And Column22.Visible = False And Column23.Visible = False And Column57.Visible = False And Column3.Visible = True And Column14.Visible = False And Column4.Visible = True And
                Column19.Visible = False And Column8.Visible = False And Column9.Visible = False And Column17.Visible = False And Column11.Visible = False And Column18.Visible = False And Column5.Visible = True And Column6.Visible = True And Column20.Visible = False And Column24.Visible = False And Column26.Visible = False And Column28.Visible = False And Column60.Visible = False Then
                ' Column5 and Column6 shown with Column8 and Column9 hidden. With bas653 "1",
                ' snshow "1" gives Report294, a non-zero TextBox6 gives Report317 and zero gives
                ' Report318. Otherwise snshow gives Report288 or Report40.
                If bas653 = "1" Then
                    If snshow = "1" Then
                        lode_rep = "Report294.rdlc"
                    ElseIf Val(TextBox6.Text.Trim) <> 0 Then
                        lode_rep = "Report317.rdlc"
                    Else
                        lode_rep = "Report318.rdlc"
                    End If
                Else
                    If snshow = "1" Then
                        lode_rep = "Report288.rdlc"
                    Else
                        lode_rep = "Report40.rdlc"
                    End If

                End If
            ElseIf Column1.Visible = True And Column2.Visible = True And Column15.Visible = False And Column25.Visible = False And Column12.Visible = False And Column13.Visible = False And Column21.Visible = True And Column56.Visible = True And Column22.Visible = False And Column23.Visible = False And Column57.Visible = False And Column3.Visible = True And
                Column14.Visible = False And Column8.Visible = False And Column17.Visible = False And Column11.Visible = False And Column5.Visible = False And Column24.Visible = False And Column26.Visible = False And Column28.Visible = False Then
                ' Column21 and Column56 shown with Column8 hidden; this pattern does not test
                ' Column4, Column7, Column9 or Column10. The result is Report306 or Report307 by
                ' bas653.
                If bas653 = "1" Then
                    lode_rep = "Report306.rdlc"
                Else
                    lode_rep = "Report307.rdlc"
                End If
            ElseIf Column1.Visible = True And Column2.Visible = True And Column15.Visible = False And Column25.Visible = False And Column12.Visible = True And Column13.Visible = True And Column21.Visible = False And Column56.Visible = False And Column22.Visible = False And Column23.Visible = False And Column57.Visible = False And Column3.Visible = True And
                Column14.Visible = False And Column8.Visible = False And Column17.Visible = False And Column11.Visible = False And Column5.Visible = False And Column24.Visible = False And Column26.Visible = False And Column28.Visible = False Then
                ' Column12 and Column13 shown with Column21 and Column56 hidden gives Report308 or
                ' Report309 by bas653.
                If bas653 = "1" Then
                    lode_rep = "Report308.rdlc"
                Else
                    lode_rep = "Report309.rdlc"
                End If
            ElseIf Column1.Visible = True And Column2.Visible = True And Column15.Visible = False And Column12.Visible = False And Column13.Visible = False And Column56.Visible = True And Column3.Visible = True And Column14.Visible = False And Column4.Visible = False And Column5.Visible = False And Column6.Visible = False And Column7.Visible = True And Column8.Visible = False And
                Column9.Visible = False And Column10.Visible = True And Column11.Visible = False Then
                ' Column56 shown, Column4 hidden. This branch sits before the next one, which has
                ' the same tests without Column56, so layouts showing Column56 stop here. With
                ' bas653 "1" both TextBox6 outcomes give Report297; otherwise Report42.
                If bas653 = "1" Then
                    If Val(TextBox6.Text.Trim) <> 0 Then
                        lode_rep = "Report297.rdlc"
                    Else
                        lode_rep = "Report297.rdlc"
                    End If
                Else
                    lode_rep = "Report42.rdlc"
                End If
            ElseIf Column1.Visible = True And Column2.Visible = True And Column15.Visible = False And Column12.Visible = False And Column13.Visible = False And Column3.Visible = True And Column14.Visible = False And Column4.Visible = False And Column5.Visible = False And Column6.Visible = False And Column7.Visible = True And Column8.Visible = False And
                Column9.Visible = False And Column10.Visible = True And Column11.Visible = False Then
                ' The same layout without the Column56 test. With bas653 "1", a non-zero TextBox6
                ' gives Report263 and zero gives Report323; otherwise Report42.
                If bas653 = "1" Then
                    If Val(TextBox6.Text.Trim) <> 0 Then
                        lode_rep = "Report263.rdlc"
                    Else
                        lode_rep = "Report323.rdlc"
                    End If
                Else
                    lode_rep = "Report42.rdlc"
                End If
            ElseIf Column1.Visible = True And Column2.Visible = True And Column15.Visible = False And Column12.Visible = True And Column13.Visible = False And Column3.Visible = True And Column14.Visible = False And Column4.Visible = False And Column19.Visible = False And Column5.Visible = False And Column6.Visible = False And Column7.Visible = True And Column8.Visible = True And
                Column9.Visible = True And Column10.Visible = True And Column11.Visible = False Then
                If bas653 = "1" Then
                    lode_rep = "Report301.rdlc"
                Else
                    lode_rep = "Report43.rdlc"
                End If
            ElseIf Column1.Visible = True And Column2.Visible = False And Column15.Visible = True And Column12.Visible = True And Column13.Visible = False And Column3.Visible = True And Column14.Visible = False And Column4.Visible = False And Column19.Visible = True And Column5.Visible = False And Column6.Visible = False And Column7.Visible = True And Column8.Visible = True And
                Column9.Visible = True And Column10.Visible = True And Column11.Visible = False Then
                ' Column2 hidden and Column15 shown, with Column12 and Column19 shown, gives
                ' Report301 when bas653 is "1" and Report43 otherwise.
                If bas653 = "1" Then
                    lode_rep = "Report301.rdlc"
                Else
                    lode_rep = "Report43.rdlc"
                End If
            ElseIf Column1.Visible = True And Column2.Visible = True And Column15.Visible = False And Column12.Visible = True And Column13.Visible = False And Column3.Visible = True And Column14.Visible = False And Column4.Visible = True And Column5.Visible = False And Column6.Visible = False And Column7.Visible = True And Column8.Visible = True And
                Column9.Visible = True And Column10.Visible = True And Column11.Visible = True Then
                ' Column12 shown with Column8, Column9 and Column11 shown gives Report44. The next
                ' branch, with Column8 and Column9 hidden, gives Report45.
                lode_rep = "Report44.rdlc"
            ElseIf Column1.Visible = True And Column2.Visible = True And Column15.Visible = False And Column12.Visible = True And Column13.Visible = False And Column3.Visible = True And Column14.Visible = False And Column4.Visible = True And Column5.Visible = False And Column6.Visible = False And Column7.Visible = True And Column8.Visible = False And
                Column9.Visible = False And Column10.Visible = True And Column11.Visible = True Then
                lode_rep = "Report45.rdlc"
            ElseIf Column1.Visible = True And Column2.Visible = True And Column15.Visible = False And Column12.Visible = True And Column13.Visible = False And Column3.Visible = True And Column14.Visible = False And Column4.Visible = True And Column5.Visible = False And Column6.Visible = False And Column7.Visible = True And Column8.Visible = False And
                Column9.Visible = False And Column10.Visible = True And Column11.Visible = False And Column21.Visible = False Then
                ' Column12 shown, Column8, Column9 and Column11 hidden, Column21 hidden. With
                ' bas653 "1", TextBox6 and Label2 are tested as a pair: TextBox6 non-zero gives
                ' Report234 whatever Label2 holds, only Label2 non-zero gives Report330, and both
                ' zero gives Report319. Otherwise Report46.
                If bas653 = "1" Then
                    If Val(TextBox6.Text.Trim) <> 0 And Val(Label2.Text) <> 0 Then
                        lode_rep = "Report234.rdlc"
                    ElseIf Val(TextBox6.Text.Trim) = 0 And Val(Label2.Text) <> 0 Then
                        lode_rep = "Report330.rdlc"
                    ElseIf Val(TextBox6.Text.Trim) <> 0 And Val(Label2.Text) = 0 Then
                        lode_rep = "Report234.rdlc"
                    Else
                        lode_rep = "Report319.rdlc"
                    End If
                Else
                    lode_rep = "Report46.rdlc"
                End If
            ElseIf Column1.Visible = True And Column2.Visible = True And Column15.Visible = False And Column12.Visible = True And Column13.Visible = False And Column3.Visible = True And Column14.Visible = False And Column4.Visible = True And Column5.Visible = False And Column6.Visible = False And Column7.Visible = True And Column8.Visible = False And
                Column9.Visible = False And Column10.Visible = True And Column11.Visible = False And Column21.Visible = True Then
                ' The same as the previous branch but with Column21 shown; only the both-zero case
                ' differs, giving Report360 instead of Report319.
                If bas653 = "1" Then
                    If Val(TextBox6.Text.Trim) <> 0 And Val(Label2.Text) <> 0 Then
                        lode_rep = "Report234.rdlc"
                    ElseIf Val(TextBox6.Text.Trim) = 0 And Val(Label2.Text) <> 0 Then
                        lode_rep = "Report330.rdlc"
                    ElseIf Val(TextBox6.Text.Trim) <> 0 And Val(Label2.Text) = 0 Then
                        lode_rep = "Report234.rdlc"
                    Else
                        lode_rep = "Report360.rdlc"
                    End If
                Else
                    lode_rep = "Report46.rdlc"
                End If
            ElseIf Column1.Visible = True And Column2.Visible = True And Column15.Visible = False And Column12.Visible = True And Column13.Visible = False And Column3.Visible = True And Column14.Visible = False And Column4.Visible = False And Column5.Visible = False And Column6.Visible = False And Column7.Visible = True And Column8.Visible = False And
                Column9.Visible = False And Column10.Visible = True And Column11.Visible = False Then
                ' Column12 shown with Column4 hidden and Column8 and Column9 hidden gives
                ' Report242 when bas653 is "1" and Report46 otherwise.
                If bas653 = "1" Then
                    lode_rep = "Report242.rdlc"
                Else
                    lode_rep = "Report46.rdlc"
                End If
            ElseIf Column1.Visible = True And Column2.Visible = True And Column15.Visible = False And Column12.Visible = False And Column13.Visible = True And Column3.Visible = True And Column14.Visible = False And Column4.Visible = True And Column5.Visible = False And Column6.Visible = False And Column7.Visible = True And Column8.Visible = True And
                Column9.Visible = True And Column10.Visible = True And Column11.Visible = False Then
                ' The Column13 layouts map straight to fixed files by their Column8/Column9 and
                ' Column11 visibility: Report47, Report48, Report49 and Report50 in turn.
                lode_rep = "Report47.rdlc"
            ElseIf Column1.Visible = True And Column2.Visible = True And Column15.Visible = False And Column12.Visible = False And Column13.Visible = True And Column3.Visible = True And Column14.Visible = False And Column4.Visible = True And Column5.Visible = False And Column6.Visible = False And Column7.Visible = True And Column8.Visible = True And
                Column9.Visible = True And Column10.Visible = True And Column11.Visible = True Then
                lode_rep = "Report48.rdlc"
            ElseIf Column1.Visible = True And Column2.Visible = True And Column15.Visible = False And Column12.Visible = False And Column13.Visible = True And Column3.Visible = True And Column14.Visible = False And Column4.Visible = True And Column5.Visible = False And Column6.Visible = False And Column7.Visible = True And Column8.Visible = False And
                Column9.Visible = False And Column10.Visible = True And Column11.Visible = True Then
                lode_rep = "Report49.rdlc"
            ElseIf Column1.Visible = True And Column2.Visible = True And Column15.Visible = False And Column12.Visible = False And Column13.Visible = True And Column3.Visible = True And Column14.Visible = False And Column4.Visible = True And Column5.Visible = False And Column6.Visible = False And Column7.Visible = True And Column8.Visible = False And
                Column9.Visible = False And Column10.Visible = True And Column11.Visible = False Then
                lode_rep = "Report50.rdlc"
            ElseIf Column1.Visible = True And Column2.Visible = True And Column15.Visible = False And Column12.Visible = True And Column13.Visible = True And Column3.Visible = True And Column14.Visible = False And Column4.Visible = True And Column5.Visible = False And Column6.Visible = False And Column7.Visible = True And Column8.Visible = True And
                Column9.Visible = True And Column10.Visible = True And Column11.Visible = False Then
                ' With both Column12 and Column13 shown and Column11 hidden, depk chooses the
                ' file: "0" gives Report51, and "1" or 2 gives Report186. Any other depk leaves
                ' lode_rep as it was.
                If depk = "0" Then
                    lode_rep = "Report51.rdlc"
                ElseIf depk = "1" Or depk = 2 Then
                    lode_rep = "Report186.rdlc"
                End If
            ElseIf Column1.Visible = True And Column2.Visible = True And Column15.Visible = False And Column12.Visible = True And Column13.Visible = True And Column3.Visible = True And Column14.Visible = False And Column4.Visible = True And Column5.Visible = False And Column6.Visible = False And Column7.Visible = True And Column8.Visible = True And
                Column9.Visible = True And Column10.Visible = True And Column11.Visible = True Then
                ' The remaining Column12-and-Column13 layouts map straight to Report52, Report53
                ' and Report54 by Column8/Column9 and Column11 visibility.
                lode_rep = "Report52.rdlc"
            ElseIf Column1.Visible = True And Column2.Visible = True And Column15.Visible = False And Column12.Visible = True And Column13.Visible = True And Column3.Visible = True And Column14.Visible = False And Column4.Visible = True And Column5.Visible = False And Column6.Visible = False And Column7.Visible = True And Column8.Visible = False And
                Column9.Visible = False And Column10.Visible = True And Column11.Visible = True Then
                lode_rep = "Report53.rdlc"
            ElseIf Column1.Visible = True And Column2.Visible = True And Column15.Visible = False And Column12.Visible = True And Column13.Visible = True And Column3.Visible = True And Column14.Visible = False And Column4.Visible = True And Column5.Visible = False And Column6.Visible = False And Column7.Visible = True And Column8.Visible = False And
                Column9.Visible = False And Column10.Visible = True And Column11.Visible = False Then
                lode_rep = "Report54.rdlc"
            ElseIf Column1.Visible = True And Column2.Visible = True And Column15.Visible = False And Column12.Visible = False And Column13.Visible = False And Column3.Visible = True And Column14.Visible = True And Column4.Visible = True And Column5.Visible = False And Column6.Visible = False And Column7.Visible = True And Column8.Visible = True And
                Column9.Visible = True And Column10.Visible = True And Column11.Visible = False Then
                ' From here Column14 is shown. Each combination of Column12, Column13,
                ' Column8/Column9 and Column11 maps to one fixed file with no flag checks.
                lode_rep = "Report56.rdlc"
            ElseIf Column1.Visible = True And Column2.Visible = True And Column15.Visible = False And Column12.Visible = False And Column13.Visible = False And Column3.Visible = True And Column14.Visible = True And Column4.Visible = True And Column5.Visible = False And Column6.Visible = False And Column7.Visible = True And Column8.Visible = True And
                Column9.Visible = True And Column10.Visible = True And Column11.Visible = True Then
                lode_rep = "Report57.rdlc"
            ElseIf Column1.Visible = True And Column2.Visible = True And Column15.Visible = False And Column12.Visible = False And Column13.Visible = False And Column3.Visible = True And Column14.Visible = True And Column4.Visible = True And Column5.Visible = False And Column6.Visible = False And Column7.Visible = True And Column8.Visible = False And
                Column9.Visible = False And Column10.Visible = True And Column11.Visible = True Then
                lode_rep = "Report59.rdlc"
            ElseIf Column1.Visible = True And Column2.Visible = True And Column15.Visible = False And Column12.Visible = False And Column13.Visible = False And Column3.Visible = True And Column14.Visible = True And Column4.Visible = True And Column5.Visible = False And Column6.Visible = False And Column7.Visible = True And Column8.Visible = False And
                Column9.Visible = False And Column10.Visible = True And Column11.Visible = False Then
                lode_rep = "Report60.rdlc"
            ElseIf Column1.Visible = True And Column2.Visible = True And Column15.Visible = False And Column12.Visible = True And Column13.Visible = False And Column3.Visible = True And Column14.Visible = True And Column4.Visible = True And Column5.Visible = False And Column6.Visible = False And Column7.Visible = True And Column8.Visible = True And
                Column9.Visible = True And Column10.Visible = True And Column11.Visible = False Then
                ' Column14 and Column12 shown: the four Column8/Column9 and Column11 combinations
                ' give Report61 to Report64.
                lode_rep = "Report61.rdlc"
            ElseIf Column1.Visible = True And Column2.Visible = True And Column15.Visible = False And Column12.Visible = True And Column13.Visible = False And Column3.Visible = True And Column14.Visible = True And Column4.Visible = True And Column5.Visible = False And Column6.Visible = False And Column7.Visible = True And Column8.Visible = True And
                Column9.Visible = True And Column10.Visible = True And Column11.Visible = True Then
                lode_rep = "Report62.rdlc"
            ElseIf Column1.Visible = True And Column2.Visible = True And Column15.Visible = False And Column12.Visible = True And Column13.Visible = False And Column3.Visible = True And Column14.Visible = True And Column4.Visible = True And Column5.Visible = False And Column6.Visible = False And Column7.Visible = True And Column8.Visible = False And
                Column9.Visible = False And Column10.Visible = True And Column11.Visible = True Then
                lode_rep = "Report63.rdlc"
            ElseIf Column1.Visible = True And Column2.Visible = True And Column15.Visible = False And Column12.Visible = True And Column13.Visible = False And Column3.Visible = True And Column14.Visible = True And Column4.Visible = True And Column5.Visible = False And Column6.Visible = False And Column7.Visible = True And Column8.Visible = False And
                Column9.Visible = False And Column10.Visible = True And Column11.Visible = False Then
                lode_rep = "Report64.rdlc"
            ElseIf Column1.Visible = True And Column2.Visible = True And Column15.Visible = False And Column12.Visible = False And Column13.Visible = True And Column3.Visible = True And Column14.Visible = True And Column4.Visible = True And Column5.Visible = False And Column6.Visible = False And Column7.Visible = True And Column8.Visible = True And
                Column9.Visible = True And Column10.Visible = True And Column11.Visible = False Then
                ' Column14 and Column13 shown: the same four combinations give Report65 to
                ' Report68.
                lode_rep = "Report65.rdlc"
            ElseIf Column1.Visible = True And Column2.Visible = True And Column15.Visible = False And Column12.Visible = False And Column13.Visible = True And Column3.Visible = True And Column14.Visible = True And Column4.Visible = True And Column5.Visible = False And Column6.Visible = False And Column7.Visible = True And Column8.Visible = True And
                Column9.Visible = True And Column10.Visible = True And Column11.Visible = True Then
                lode_rep = "Report66.rdlc"
            ElseIf Column1.Visible = True And Column2.Visible = True And Column15.Visible = False And Column12.Visible = False And Column13.Visible = True And Column3.Visible = True And Column14.Visible = True And Column4.Visible = True And Column5.Visible = False And Column6.Visible = False And Column7.Visible = True And Column8.Visible = False And
                Column9.Visible = False And Column10.Visible = True And Column11.Visible = True Then
                lode_rep = "Report67.rdlc"
            ElseIf Column1.Visible = True And Column2.Visible = True And Column15.Visible = False And Column12.Visible = False And Column13.Visible = True And Column3.Visible = True And Column14.Visible = True And Column4.Visible = True And Column5.Visible = False And Column6.Visible = False And Column7.Visible = True And Column8.Visible = False And
                Column9.Visible = False And Column10.Visible = True And Column11.Visible = False Then
                lode_rep = "Report68.rdlc"
            ElseIf Column1.Visible = True And Column2.Visible = True And Column15.Visible = False And Column12.Visible = True And Column13.Visible = True And Column3.Visible = True And Column14.Visible = True And Column4.Visible = True And Column5.Visible = False And Column6.Visible = False And Column7.Visible = True And Column8.Visible = True And
                Column9.Visible = True And Column10.Visible = True And Column11.Visible = True Then
                ' Column14, Column12 and Column13 all shown: the four combinations give Report69
                ' to Report72.
                lode_rep = "Report69.rdlc"
            ElseIf Column1.Visible = True And Column2.Visible = True And Column15.Visible = False And Column12.Visible = True And Column13.Visible = True And Column3.Visible = True And Column14.Visible = True And Column4.Visible = True And Column5.Visible = False And Column6.Visible = False And Column7.Visible = True And Column8.Visible = True And
                Column9.Visible = True And Column10.Visible = True And Column11.Visible = False Then
                lode_rep = "Report70.rdlc"
            ElseIf Column1.Visible = True And Column2.Visible = True And Column15.Visible = False And Column12.Visible = True And Column13.Visible = True And Column3.Visible = True And Column14.Visible = True And Column4.Visible = True And Column5.Visible = False And Column6.Visible = False And Column7.Visible = True And Column8.Visible = False And
                Column9.Visible = False And Column10.Visible = True And Column11.Visible = True Then
                lode_rep = "Report71.rdlc"
            ElseIf Column1.Visible = True And Column2.Visible = True And Column15.Visible = False And Column12.Visible = True And Column13.Visible = True And Column3.Visible = True And Column14.Visible = True And Column4.Visible = True And Column5.Visible = False And Column6.Visible = False And Column7.Visible = True And Column8.Visible = False And
                Column9.Visible = False And Column10.Visible = True And Column11.Visible = False Then
                lode_rep = "Report72.rdlc"
            ElseIf Column1.Visible = False And Column2.Visible = True And Column15.Visible = False And Column12.Visible = False And Column13.Visible = False And Column3.Visible = True And Column14.Visible = False And Column4.Visible = True And Column5.Visible = False And Column6.Visible = False And Column7.Visible = True And Column8.Visible = True And
                Column9.Visible = True And Column10.Visible = True And Column11.Visible = True Then
                ' From here most patterns have Column1 hidden. This one, with Column8, Column9 and
                ' Column11 shown, gives Report77.
                lode_rep = "Report77.rdlc"

            ElseIf Column1.Visible = False And Column2.Visible = True And Column15.Visible = False And Column12.Visible = False And Column13.Visible = False And Column3.Visible = True And Column14.Visible = False And Column4.Visible = True And Column5.Visible = False And Column6.Visible = False And Column7.Visible = True And Column8.Visible = True And
                Column9.Visible = True And Column10.Visible = True And Column11.Visible = False Then

                ' Column1 hidden, Column8 and Column9 shown, Column11 hidden. Nearly every path
                ' gives Report78. Only bas653 "1", with bas733 not "2" and snshow not "1",
                ' differs: a non-zero TextBox6 gives Report329 and zero gives Report326.
                If bas733 = "2" Then
                    If bas653 = "1" Then

                        lode_rep = "Report78.rdlc"
                    Else
                        lode_rep = "Report78.rdlc"

                    End If

                ElseIf bas653 = "1" Then

                    If snshow = "1" Then
                        lode_rep = "Report78.rdlc"
                    ElseIf Val(TextBox6.Text.Trim) <> 0 Then
                        lode_rep = "Report329.rdlc"

                    Else
                        lode_rep = "Report326.rdlc"

                    End If


                Else

                    If snshow = "1" Then
                        lode_rep = "Report78.rdlc"
                    Else
                        lode_rep = "Report78.rdlc"
                    End If

                End If
            ElseIf Column1.Visible = False And Column2.Visible = True And Column15.Visible = False And Column25.Visible = False And Column12.Visible = False And Column13.Visible = False And Column21.Visible = True And Column56.Visible = False And Column22.Visible = False And Column23.Visible = False And Column57.Visible = False And Column3.Visible = True And Column14.Visible = False And Column4.Visible = True And Column19.Visible = False And Column7.Visible = True And
                Column8.Visible = False And Column9.Visible = False And Column29.Visible = False And Column43.Visible = False And Column10.Visible = True And Column44.Visible = False And Column49.Visible = False And Column55.Visible = False And Column17.Visible = False And Column11.Visible = False And Column18.Visible = False And Column5.Visible = True And Column6.Visible = True And
                Column20.Visible = False And Column24.Visible = False And Column26.Visible = False And Column27.Visible = False And Column28.Visible = True Then
                ' Column1 hidden, Column21, Column5, Column6 and Column28 shown, with a long list
                ' hidden, gives Report232 when bas653 is "1" and Report295 otherwise.
                If bas653 = "1" Then

                    lode_rep = "Report232.rdlc"
                Else
                    lode_rep = "Report295.rdlc"
                End If


            ElseIf Column1.Visible = False And Column2.Visible = True And Column15.Visible = False And Column12.Visible = False And Column13.Visible = False And Column3.Visible = True And Column14.Visible = False And Column4.Visible = True And Column5.Visible = False And Column6.Visible = False And Column7.Visible = True And Column8.Visible = False And
               Column9.Visible = False And Column10.Visible = True And Column11.Visible = True Then
                ' Column1 and Column8/Column9 hidden with Column11 shown: Report79 when Column4 is
                ' shown, and in the next branch Report93 when Column4 is hidden.
                lode_rep = "Report79.rdlc"


            ElseIf Column1.Visible = False And Column2.Visible = True And Column15.Visible = False And Column12.Visible = False And Column13.Visible = False And Column3.Visible = True And Column14.Visible = False And Column4.Visible = False And Column5.Visible = False And Column6.Visible = False And Column7.Visible = True And Column8.Visible = False And
               Column9.Visible = False And Column10.Visible = True And Column11.Visible = True Then

                lode_rep = "Report93.rdlc"

            ElseIf Column1.Visible = False And Column2.Visible = True And Column15.Visible = False And Column12.Visible = False And Column13.Visible = False And Column3.Visible = True And Column14.Visible = False And Column4.Visible = True And Column5.Visible = False And Column6.Visible = False And Column7.Visible = True And Column8.Visible = False And
               Column9.Visible = False And Column10.Visible = True And Column11.Visible = False Then

                ' Column1, Column8, Column9 and Column11 hidden with Column4 shown. With bas653
                ' "1", a non-zero Label2 gives Report236, and the zero case takes the other
                ' branch. Without bas653 "1", both Label2 outcomes give Report80.
                If bas653 = "1" Then
                    If Val(Label2.Text.Trim) <> 0 Then
                        lode_rep = "Report236.rdlc"
                    ElseIf Val(Label2.Text.Trim) = 0 Then
                        lode_rep = "Report237.rdlc"
                        lode_rep = "Report328.rdlc"
                    End If
                Else
                    If Val(Label2.Text.Trim) <> 0 Then
                        lode_rep = "Report80.rdlc"
                    ElseIf Val(Label2.Text.Trim) = 0 Then
                        lode_rep = "Report80.rdlc"
                    End If
                End If

            ElseIf Column1.Visible = False And Column2.Visible = True And Column15.Visible = False And Column12.Visible = False And Column13.Visible = False And Column3.Visible = True And Column14.Visible = False And Column4.Visible = False And Column5.Visible = False And Column6.Visible = False And Column7.Visible = True And Column8.Visible = False And
               Column9.Visible = False And Column10.Visible = True And Column11.Visible = False Then

                ' The same layout with Column4 hidden gives Report250 with no flag checks.
                lode_rep = "Report250.rdlc"

            ElseIf Column1.Visible = False And Column2.Visible = True And Column15.Visible = False And Column12.Visible = True And Column13.Visible = False And Column3.Visible = True And Column14.Visible = False And Column4.Visible = False And Column5.Visible = False And Column6.Visible = False And Column7.Visible = True And Column8.Visible = False And
               Column9.Visible = False And Column10.Visible = True And Column11.Visible = False Then
                ' Column1 hidden, Column12 shown, Column4 and Column8/Column9 hidden. When bas733
                ' is "2", bas653 chooses Report302 or Report251.
                If bas733 = "2" Then
                    If bas653 = "1" Then

                        lode_rep = "Report302.rdlc"
                    Else
                        lode_rep = "Report251.rdlc"

                    End If

                ElseIf bas653 = "1" Then

                    ' Otherwise bas747 chooses the file: empty or "0" gives Report252 or
                    ' Report251, and "1" gives Report315 or Report313, for bas653 "1" and not "1"
                    ' respectively. Any other bas747 leaves lode_rep unchanged.
                    If bas747 = "0" Or bas747 = "" Then
                        lode_rep = "Report252.rdlc"

                    ElseIf bas747 = "1" Then
                        lode_rep = "Report315.rdlc"
                    End If

                Else
                    If bas747 = "0" Or bas747 = "" Then
                        lode_rep = "Report251.rdlc"

                    ElseIf bas747 = "1" Then
                        lode_rep = "Report313.rdlc"
                    End If

                End If

            ElseIf Column1.Visible = False And Column2.Visible = True And Column15.Visible = False And Column12.Visible = True And Column13.Visible = False And Column3.Visible = True And Column14.Visible = False And Column4.Visible = True And Column19.Visible = False And Column5.Visible = False And Column6.Visible = False And Column7.Visible = True And Column8.Visible = True And
               Column9.Visible = True And Column10.Visible = True And Column11.Visible = False Then
                ' Column1 hidden, Column12 shown, Column4 shown, Column19 hidden, and
                ' Column8/Column9 shown gives Report259 or Report81 by bas653.
                If bas653 = "1" Then
                    lode_rep = "Report259.rdlc"
                Else
                    lode_rep = "Report81.rdlc"
                End If

            ElseIf Column1.Visible = False And Column2.Visible = False And Column15.Visible = True And Column12.Visible = True And Column13.Visible = False And Column3.Visible = True And Column14.Visible = False And Column4.Visible = False And Column19.Visible = True And Column5.Visible = False And Column6.Visible = False And Column7.Visible = True And Column8.Visible = True And
                Column9.Visible = True And Column10.Visible = True And Column11.Visible = False Then
                ' The variant with Column2 hidden and Column15 and Column19 shown maps to the same
                ' pair, Report259 or Report81.
                If bas653 = "1" Then
                    lode_rep = "Report259.rdlc"
                Else
                    lode_rep = "Report81.rdlc"
                End If

            ElseIf Column1.Visible = False And Column2.Visible = True And Column15.Visible = False And Column12.Visible = True And Column13.Visible = False And Column3.Visible = True And Column14.Visible = False And Column4.Visible = False And Column5.Visible = False And Column6.Visible = False And Column7.Visible = True And Column8.Visible = True And
                Column9.Visible = True And Column10.Visible = True And Column11.Visible = False Then
                ' The variant with Column4 hidden gives Report260 when bas653 is "1" and Report261
                ' otherwise.
                If bas653 = "1" Then
                    lode_rep = "Report260.rdlc"
                Else
                    lode_rep = "Report261.rdlc"
                End If
            ElseIf Column1.Visible = False And Column2.Visible = True And Column15.Visible = False And Column12.Visible = True And Column13.Visible = False And Column3.Visible = True And Column14.Visible = False And Column4.Visible = True And Column5.Visible = False And Column6.Visible = False And Column7.Visible = True And Column8.Visible = True And
                  Column9.Visible = True And Column10.Visible = True And Column11.Visible = True Then

                ' Column1 hidden, Column12 shown, Column11 shown: Report82 with Column8/Column9
                ' shown, and in the next branch Report83 with them hidden.
                lode_rep = "Report82.rdlc"

            ElseIf Column1.Visible = False And Column2.Visible = True And Column15.Visible = False And Column12.Visible = True And Column13.Visible = False And Column3.Visible = True And Column14.Visible = False And Column4.Visible = True And Column5.Visible = False And Column6.Visible = False And Column7.Visible = True And Column8.Visible = False And
                 Column9.Visible = False And Column10.Visible = True And Column11.Visible = True Then

                lode_rep = "Report83.rdlc"

            ElseIf Column1.Visible = False And Column2.Visible = True And Column15.Visible = False And Column12.Visible = True And Column13.Visible = False And Column3.Visible = True And Column14.Visible = False And Column4.Visible = True And Column5.Visible = False And Column6.Visible = False And Column7.Visible = True And Column8.Visible = False And
                  Column9.Visible = False And Column10.Visible = True And Column11.Visible = False Then
                ' Column12 shown with Column8, Column9 and Column11 hidden gives Report235 when
                ' bas653 is "1" and Report84 otherwise.
                If bas653 = "1" Then
                    lode_rep = "Report235.rdlc"
                Else
                    lode_rep = "Report84.rdlc"
                End If
            ElseIf Column1.Visible = False And Column2.Visible = True And Column15.Visible = False And Column12.Visible = False And Column13.Visible = True And Column3.Visible = True And Column14.Visible = False And Column4.Visible = True And Column5.Visible = False And Column6.Visible = False And Column7.Visible = True And Column8.Visible = True And
                   Column9.Visible = True And Column10.Visible = True And Column11.Visible = False Then
                ' Column1 hidden with Column13 shown: the four Column8/Column9 and Column11
                ' combinations give Report85 to Report88 with no flag checks.
                lode_rep = "Report85.rdlc"
            ElseIf Column1.Visible = False And Column2.Visible = True And Column15.Visible = False And Column12.Visible = False And Column13.Visible = True And Column3.Visible = True And Column14.Visible = False And Column4.Visible = True And Column5.Visible = False And Column6.Visible = False And Column7.Visible = True And Column8.Visible = True And
                  Column9.Visible = True And Column10.Visible = True And Column11.Visible = True Then
                lode_rep = "Report86.rdlc"
            ElseIf Column1.Visible = False And Column2.Visible = True And Column15.Visible = False And Column12.Visible = False And Column13.Visible = True And Column3.Visible = True And Column14.Visible = False And Column4.Visible = True And Column5.Visible = False And Column6.Visible = False And Column7.Visible = True And Column8.Visible = False And
                  Column9.Visible = False And Column10.Visible = True And Column11.Visible = True Then
                lode_rep = "Report87.rdlc"
            ElseIf Column1.Visible = False And Column2.Visible = True And Column15.Visible = False And Column12.Visible = False And Column13.Visible = True And Column3.Visible = True And Column14.Visible = False And Column4.Visible = True And Column5.Visible = False And Column6.Visible = False And Column7.Visible = True And Column8.Visible = False And
                  Column9.Visible = False And Column10.Visible = True And Column11.Visible = False Then
                lode_rep = "Report88.rdlc"

            ElseIf Column1.Visible = False And Column2.Visible = True And Column15.Visible = False And Column25.Visible = False And Column12.Visible = True And Column13.Visible = True And Column21.Visible = True And Column56.Visible = True And Column3.Visible = True And Column14.Visible = False And Column4.Visible = False And Column19.Visible = False And Column7.Visible = True And
                Column8.Visible = False And Column9.Visible = False And Column10.Visible = True And Column5.Visible = False And Column6.Visible = False And Column11.Visible = False Then

                ' Column12, Column13, Column21 and Column56 shown with Column4 hidden gives
                ' Report349 whatever bas653 is.
                If bas653 = "1" Then
                    lode_rep = "Report349.rdlc"
                Else
                    lode_rep = "Report349.rdlc"
                End If

            ElseIf Column1.Visible = False And Column2.Visible = True And Column15.Visible = False And Column12.Visible = True And Column13.Visible = True And Column3.Visible = True And Column14.Visible = False And Column4.Visible = True And Column5.Visible = False And Column6.Visible = False And Column7.Visible = True And Column8.Visible = True And
                Column9.Visible = True And Column10.Visible = True And Column11.Visible = False Then
                ' When Custom10 equals one specific Arabic text, Report112 is used; any other
                ' value, including empty, gives Report89.
                If Custom10 = "حربه" Then
                    lode_rep = "Report112.rdlc"
                Else
                    lode_rep = "Report89.rdlc"
                End If
            ElseIf Column1.Visible = True And Column2.Visible = True And Column15.Visible = False And Column25.Visible = False And Column12.Visible = True And Column13.Visible = True And Column21.Visible = True And Column56.Visible = False And Column22.Visible = False And Column23.Visible = False And Column57.Visible = False And Column3.Visible = True And Column14.Visible = False And Column4.Visible = False And
                Column19.Visible = False And Column7.Visible = True And Column8.Visible = False And Column9.Visible = False And Column5.Visible = False And Column6.Visible = False And Column10.Visible = True And Column11.Visible = False Then


                ' Column1 shown, Column12, Column13 and Column21 shown, Column56 and Column4
                ' hidden gives Report325 when bas653 is "1" and Report40 otherwise.
                If bas653 = "1" Then
                    lode_rep = "Report325.rdlc"
                Else
                    lode_rep = "Report40.rdlc"
                End If
            ElseIf Column1.Visible = False And Column2.Visible = True And Column15.Visible = False And Column25.Visible = False And Column12.Visible = True And Column13.Visible = True And Column21.Visible = True And Column56.Visible = False And Column22.Visible = False And Column23.Visible = False And Column57.Visible = False And Column3.Visible = True And Column14.Visible = False And Column4.Visible = False And
                Column19.Visible = False And Column7.Visible = True And Column8.Visible = False And Column9.Visible = False And Column5.Visible = False And Column6.Visible = False And Column10.Visible = True And Column11.Visible = False Then


                ' The same layout with Column1 hidden. With bas653 "1", two listed Master_acc_code
                ' values get Report343 and every other code gets Report342; without it, Report40.
                If bas653 = "1" Then
                    If Master_acc_code = "A101813" Or Master_acc_code = "A100300" Then
                        lode_rep = "Report343.rdlc"
                    Else
                        lode_rep = "Report342.rdlc"

                    End If
                Else
                    lode_rep = "Report40.rdlc"
                End If

            ElseIf Column1.Visible = False And Column2.Visible = True And Column15.Visible = False And Column12.Visible = True And Column13.Visible = True And Column3.Visible = True And Column14.Visible = False And Column4.Visible = True And Column5.Visible = False And Column6.Visible = False And Column7.Visible = True And Column8.Visible = True And
                Column9.Visible = True And Column10.Visible = True And Column11.Visible = True Then
                ' Column1 hidden, Column12 and Column13 shown, Column11 shown: Report90 with
                ' Column8/Column9 shown and Report91 with them hidden.
                lode_rep = "Report90.rdlc"


            ElseIf Column1.Visible = False And Column2.Visible = True And Column15.Visible = False And Column12.Visible = True And Column13.Visible = True And Column3.Visible = True And Column14.Visible = False And Column4.Visible = True And Column5.Visible = False And Column6.Visible = False And Column7.Visible = True And Column8.Visible = False And
                Column9.Visible = False And Column10.Visible = True And Column11.Visible = True Then
                lode_rep = "Report91.rdlc"


            ElseIf Column1.Visible = False And Column2.Visible = True And Column15.Visible = False And Column12.Visible = True And Column13.Visible = True And Column3.Visible = True And Column14.Visible = False And Column4.Visible = True And Column5.Visible = False And Column6.Visible = False And Column7.Visible = True And Column8.Visible = False And
                Column9.Visible = False And Column10.Visible = True And Column11.Visible = False Then

                ' Column8, Column9 and Column11 hidden in that layout. With bas653 "1", a non-zero
                ' TextBox6 gives Report368 and zero gives Report369; otherwise Report92.
                If bas653 = "1" Then

                    If Val(TextBox6.Text.Trim) <> 0 Then
                        lode_rep = "Report368.rdlc"

                    Else
                        lode_rep = "Report369.rdlc"
                    End If
                Else
                    lode_rep = "Report92.rdlc"
                End If

            ElseIf Column1.Visible = True And Column2.Visible = False And Column15.Visible = False And Column12.Visible = True And Column13.Visible = True And Column3.Visible = True And Column14.Visible = False And Column4.Visible = True And Column5.Visible = False And Column6.Visible = False And Column7.Visible = True And Column8.Visible = True And
                Column9.Visible = True And Column10.Visible = True And Column11.Visible = False Then

                ' Column1 shown, Column2 hidden, Column12 and Column13 shown with Column8/Column9
                ' shown gives Report6.
                lode_rep = "Report6.rdlc"

            ElseIf Column1.Visible = True And Column2.Visible = False And Column15.Visible = False And Column25.Visible = False And Column12.Visible = True And Column13.Visible = False And Column21.Visible = False And Column56.Visible = False And Column22.Visible = False And Column23.Visible = False And Column57.Visible = False And Column3.Visible = True And Column14.Visible = False And Column4.Visible = False And Column19.Visible = False And Column7.Visible = True And
                Column8.Visible = False And Column9.Visible = False And Column29.Visible = False And Column10.Visible = True And Column44.Visible = False And Column49.Visible = False And Column55.Visible = False And Column17.Visible = False And Column11.Visible = False And Column18.Visible = False And Column5.Visible = False And Column6.Visible = False And
                     Column20.Visible = False And Column24.Visible = False And Column26.Visible = False And Column27.Visible = False And Column28.Visible = False Then

                ' Column1 shown, Column2 hidden, Column12 shown, Column13 and Column4 hidden, with
                ' a long list hidden, gives Report312 or Report295 by bas653.
                If bas653 = "1" Then
                    lode_rep = "Report312.rdlc"
                Else
                    lode_rep = "Report295.rdlc"
                End If



            ElseIf Column1.Visible = True And Column2.Visible = False And Column15.Visible = False And Column25.Visible = False And Column12.Visible = True And Column13.Visible = False And Column21.Visible = False And Column56.Visible = False And Column22.Visible = False And Column23.Visible = False And Column57.Visible = False And Column3.Visible = True And Column14.Visible = False And Column4.Visible = True And Column19.Visible = False And Column7.Visible = True And
                Column8.Visible = False And Column9.Visible = False And Column29.Visible = False And Column10.Visible = True And Column44.Visible = False And Column49.Visible = False And Column55.Visible = False And Column17.Visible = False And Column11.Visible = False And Column18.Visible = False And Column5.Visible = False And Column6.Visible = False And
                     Column20.Visible = False And Column24.Visible = False And Column26.Visible = False And Column27.Visible = False And Column28.Visible = False Then

                ' The same layout with Column4 shown gives Report320 or Report295 by bas653.
                If bas653 = "1" Then
                    lode_rep = "Report320.rdlc"
                Else
                    lode_rep = "Report295.rdlc"
                End If

            Else
                ' When no pattern matches, bas653 still decides: a value other than "1" gives
                ' Report40.
                If bas653 = "1" Then
                    lode_rep = "Report232.rdlc"
                    lode_rep = "Report324.rdlc"
                Else
                    lode_rep = "Report40.rdlc"
                End If

            End If

            ' A new Form76 is created for every print and shown without waiting, so this method
            ' goes on at once. Show raises the form's Load event before it returns, so a report
            ' name read during loading is still the one just chosen.
            Dim bby As New Form76
            bby.Text = "معاينة فاتورة مبيعات"
            bby.Show()
            ' lode_rep is cleared after Show, so a later print whose chosen branch assigns
            ' nothing, such as an unmatched depk or bas747 value, starts from an empty name
            ' instead of this print's choice.
            lode_rep = ""

        Catch ex As Exception
            ' Any exception from the steps above ends up here and is shown with its own message
            ' and a fixed title code. Work already done, such as the log record, the delete and
            ' any rows already written, is not undone.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2570")
        End Try


    End Sub

End Class
