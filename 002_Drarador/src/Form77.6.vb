' Prints an import-and-costing invoice by filling the caltevik table with rows for it and then
' opening a report preview. The click handler first clears earlier caltevik rows keyed by
' tarkhname, logs the print action, and reads a per-user header template row from hamzatt. It then
' reads the invoice's lines from drarador006 in three passes, one per taa45 category. For each
' line it inserts one caltevik row that combines the header fields with the line fields for that
' category. Only after all inserts does it call r_print_photo and show Form76 with Report176.rdlc
' selected, so the preview opens after every row is written.
Imports System.Drawing.Drawing2D
Imports System.Drawing.Printing
Imports Microsoft.Reporting.WinForms
Imports CrystalDecisions.CrystalReports.Engine
Imports System.Data.SqlClient
Partial Public Class Form77
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Every step runs inside one Try block, so the first exception stops all later steps. Earlier
    ''' steps are not rolled back here. The query variables (query3, data_adapter3, data_set3,
    ''' strSQL101 and the rest) are shared rather than local, and each pass overwrites them.
    ''' </summary>
    Private Sub ToolStripButton4_Click(sender As Object, e As EventArgs) Handles ToolStripButton4.Click
        Try
            ' Called with table caltevik, column hamza40 and tarkhname. Every insert below passes
            ' tarkhname in the hamza40 position, so this call runs before any of them.
            Call delet_caltevik_n("caltevik", "hamza40", tarkhname)
            Dim sabit_11122, akdkgf As String

            ' akdkgf becomes the fixed program caption when bas63 is empty or equal to 0, and an
            ' empty string otherwise. For example, bas63 = "0" gives the caption and bas63 = "2"
            ' gives "". The value goes into every inserted row, right after the header block.
            If bas63 = "" Then
                akdkgf = "برنامج ليبرا للمحاسبة"
            Else
                If bas63 = 0 Then
                    akdkgf = "برنامج ليبرا للمحاسبة"
                Else
                    akdkgf = ""
                End If
            End If


            ' The textbox's Leave handler runs before its text is read for the log entry and the
            ' three queries, so whatever it does to the textbox takes effect first.
            Call ToolStripTextBox1_Leave(sender, e)

            ' Logs the print with the date as yyyy/MM/dd and the time in both 12-hour and 24-hour
            ' form. At 14:05 these give 02:05 plus the culture's PM designator, and 14:05. Val
            ' turns the invoice number text into a number, giving 0 when the text does not start
            ' with a digit.
            Call Insert_record_user("libraa21", "1", Format(Now, "yyyy/MM/dd"), Format(Now, "hh:mm tt"), Format(Now, "HH:mm"), user_name, "طباعة", "Print", "فواتير استيراد وتكليف", "Import invoice and costs", reselw, rsbar, Val(ToolStripTextBox1.Text.Trim), Drarador_PC_Name, Drarador_IP_Address, tarkhname, "", "", "", "", "", "", "", "", "", "")
            sabit_11122 = "فاتورة استيراد وتكليف"
            ' Loads the header template rows whose hamza1 is the invoice-type name in sabit_11122
            ' and whose hamza15 is the current user. A Nothing user_name is sent as an empty
            ' string so the parameter always carries a value.
            query3 = "select * from hamzatt where hamza1 = @hamza1 and hamza15 = @hamza15"
            data_adapter3 = New SqlClient.SqlDataAdapter(query3, CSUD)
            data_adapter3.SelectCommand.Parameters.AddWithValue("@hamza1", sabit_11122)
            data_adapter3.SelectCommand.Parameters.AddWithValue("@hamza15", If(user_name, ""))
            data_set3 = New DataSet()
            data_adapter3.Fill(data_set3)
            ' kk3 is the index of the last matched template row, or -1 when none matched.
            kk3 = data_set3.Tables(0).Rows.Count - 1
            ' The last matched row becomes the template. With no match, data_row3 is not assigned
            ' here and keeps whatever it held before.
            If kk3 >= 0 Then
                data_row3 = data_set3.Tables(0).Rows(kk3)
            End If

            Dim sabit_33 = "عملة"
            ' First pass: lines of this invoice whose taa45 category is currency (عملة).
            strSQL101 = "select * from drarador006 where taa01 = @taa01 and taa45 = @taa45"
            data_adapter101 = New SqlClient.SqlDataAdapter(strSQL101, CSUD)
            ' The trimmed textbox text goes through Modify_num before being used as the taa01 key.
            ' The same conversion is repeated in all three passes, so they select lines of the
            ' same invoice.
            data_adapter101.SelectCommand.Parameters.AddWithValue("@taa01", Modify_num(ToolStripTextBox1.Text.Trim))
            data_adapter101.SelectCommand.Parameters.AddWithValue("@taa45", sabit_33)
            data_set101 = New DataSet()
            data_adapter101.Fill(data_set101)
            ' When the query returns no rows, kk101 is -1 and the For loop body does not run, so
            ' this category adds nothing to caltevik.
            kk101 = data_set101.Tables(0).Rows.Count - 1

            Dim i_cust As Integer
            For i_cust = 0 To kk101
                data_row101 = data_set101.Tables(0).Rows(i_cust)
                ' Header columns are copied from the template only when exactly one template row
                ' matched (kk3 = 0). With none or several matches, the else branch inserts blanks
                ' there instead. Both branches put tarkhname in position 40, akdkgf after the
                ' header block, the line fields next, and bas42 after a fixed-width category
                ' block.
                If kk3 = 0 Then
                    ' Currency lines fill the first seven category positions with taa16 to taa22,
                    ' followed by twelve blanks before bas42.
                    Call Insert_record_caltevik("caltevik", data_row3.Item("hamza1"), data_row3.Item("hamza2"), data_row3.Item("hamza3"), data_row3.Item("hamza4"), data_row3.Item("hamza5"), data_row3.Item("hamza6"), data_row3.Item("hamza7"), data_row3.Item("hamza8"), data_row3.Item("hamza9"), data_row3.Item("hamza10"), data_row3.Item("hamza11"), data_row3.Item("hamza12"), data_row3.Item("hamza13"), data_row3.Item("hamza14"), data_row3.Item("hamza15"), data_row3.Item("hamza16"), data_row3.Item("hamza17"), data_row3.Item("hamza18"), data_row3.Item("hamza19"), data_row3.Item("hamza20"), data_row3.Item("hamza21"), data_row3.Item("hamza22"), data_row3.Item("hamza23"), data_row3.Item("hamza24"), data_row3.Item("hamza25"), data_row3.Item("hamza26"), data_row3.Item("hamza27"), data_row3.Item("hamza28"), data_row3.Item("hamza29"), data_row3.Item("hamza30"), data_row3.Item("hamza31"), data_row3.Item("hamza32"), data_row3.Item("hamza33"), data_row3.Item("hamza34"), data_row3.Item("hamza35"), data_row3.Item("hamza36"), data_row3.Item("hamza37"), data_row3.Item("hamza38"), data_row3.Item("hamza39"), tarkhname, data_row3.Item("hamza41"), data_row3.Item("hamza42"), data_row3.Item("hamza43"), data_row3.Item("hamza44"), data_row3.Item("hamza45"), data_row3.Item("hamza46"), data_row3.Item("hamza47"), data_row3.Item("hamza48"), data_row3.Item("hamza49"), data_row3.Item("hamza50"), akdkgf, Val(data_row101.Item("taa01")), data_row101.Item("taa47"), data_row101.Item("taa02"), data_row101.Item("taa04"), data_row101.Item("taa05"), data_row101.Item("taa06"), data_row101.Item("taa07"), data_row101.Item("taa09"), data_row101.Item("taa48"), data_row101.Item("taa49"), data_row101.Item("taa10"), data_row101.Item("taa11"), data_row101.Item("taa13"), data_row101.Item("taa14"), data_row101.Item("taa15"), data_row101.Item("taa35"), data_row101.Item("taa36"), data_row101.Item("taa37"), data_row101.Item("taa38"), data_row101.Item("taa39"), data_row101.Item("taa40"), data_row101.Item("taa41"), data_row101.Item("taa42"), data_row101.Item("taa43"), data_row101.Item("taa44"), data_row101.Item("taa16"), data_row101.Item("taa17"), data_row101.Item("taa18"), data_row101.Item("taa19"), data_row101.Item("taa20"), data_row101.Item("taa21"), data_row101.Item("taa22"), "", "", "", "", "", "", "", "", "", "", "", "", bas42, "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "")

                Else
                    ' Same line fields as the branch above, with every template position blank
                    ' except position 40.
                    Call Insert_record_caltevik("caltevik", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", tarkhname, "", "", "", "", "", "", "", "", "", "", akdkgf, Val(data_row101.Item("taa01")), data_row101.Item("taa47"), data_row101.Item("taa02"), data_row101.Item("taa04"), data_row101.Item("taa05"), data_row101.Item("taa06"), data_row101.Item("taa07"), data_row101.Item("taa09"), data_row101.Item("taa48"), data_row101.Item("taa49"), data_row101.Item("taa10"), data_row101.Item("taa11"), data_row101.Item("taa13"), data_row101.Item("taa14"), data_row101.Item("taa15"), data_row101.Item("taa35"), data_row101.Item("taa36"), data_row101.Item("taa37"), data_row101.Item("taa38"), data_row101.Item("taa39"), data_row101.Item("taa40"), data_row101.Item("taa41"), data_row101.Item("taa42"), data_row101.Item("taa43"), data_row101.Item("taa44"), data_row101.Item("taa16"), data_row101.Item("taa17"), data_row101.Item("taa18"), data_row101.Item("taa19"), data_row101.Item("taa20"), data_row101.Item("taa21"), data_row101.Item("taa22"), "", "", "", "", "", "", "", "", "", "", "", "", bas42, "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "")

                End If
            Next

            ' Second pass: additions (اضافات) lines of the same invoice. The same query runs again
            ' and overwrites the shared data_set101 and kk101.
            sabit_33 = "اضافات"
            strSQL101 = "select * from drarador006 where taa01 = @taa01 and taa45 = @taa45"
            data_adapter101 = New SqlClient.SqlDataAdapter(strSQL101, CSUD)
            data_adapter101.SelectCommand.Parameters.AddWithValue("@taa01", Modify_num(ToolStripTextBox1.Text.Trim))
            data_adapter101.SelectCommand.Parameters.AddWithValue("@taa45", sabit_33)
            data_set101 = New DataSet()
            data_adapter101.Fill(data_set101)
            kk101 = data_set101.Tables(0).Rows.Count - 1


            ' As in the first pass, a kk101 of -1 skips the loop.
            For i_cust = 0 To kk101
                data_row101 = data_set101.Tables(0).Rows(i_cust)
                If kk3 = 0 Then
                    ' Additions lines leave the first seven category positions blank, put taa23 to
                    ' taa27 in the next five, and leave seven blanks before bas42. Each pass fills
                    ' nineteen positions in this block, so bas42 stays at the same position in
                    ' every row.
                    Call Insert_record_caltevik("caltevik", data_row3.Item("hamza1"), data_row3.Item("hamza2"), data_row3.Item("hamza3"), data_row3.Item("hamza4"), data_row3.Item("hamza5"), data_row3.Item("hamza6"), data_row3.Item("hamza7"), data_row3.Item("hamza8"), data_row3.Item("hamza9"), data_row3.Item("hamza10"), data_row3.Item("hamza11"), data_row3.Item("hamza12"), data_row3.Item("hamza13"), data_row3.Item("hamza14"), data_row3.Item("hamza15"), data_row3.Item("hamza16"), data_row3.Item("hamza17"), data_row3.Item("hamza18"), data_row3.Item("hamza19"), data_row3.Item("hamza20"), data_row3.Item("hamza21"), data_row3.Item("hamza22"), data_row3.Item("hamza23"), data_row3.Item("hamza24"), data_row3.Item("hamza25"), data_row3.Item("hamza26"), data_row3.Item("hamza27"), data_row3.Item("hamza28"), data_row3.Item("hamza29"), data_row3.Item("hamza30"), data_row3.Item("hamza31"), data_row3.Item("hamza32"), data_row3.Item("hamza33"), data_row3.Item("hamza34"), data_row3.Item("hamza35"), data_row3.Item("hamza36"), data_row3.Item("hamza37"), data_row3.Item("hamza38"), data_row3.Item("hamza39"), tarkhname, data_row3.Item("hamza41"), data_row3.Item("hamza42"), data_row3.Item("hamza43"), data_row3.Item("hamza44"), data_row3.Item("hamza45"), data_row3.Item("hamza46"), data_row3.Item("hamza47"), data_row3.Item("hamza48"), data_row3.Item("hamza49"), data_row3.Item("hamza50"), akdkgf, Val(data_row101.Item("taa01")), data_row101.Item("taa47"), data_row101.Item("taa02"), data_row101.Item("taa04"), data_row101.Item("taa05"), data_row101.Item("taa06"), data_row101.Item("taa07"), data_row101.Item("taa09"), data_row101.Item("taa48"), data_row101.Item("taa49"), data_row101.Item("taa10"), data_row101.Item("taa11"), data_row101.Item("taa13"), data_row101.Item("taa14"), data_row101.Item("taa15"), data_row101.Item("taa35"), data_row101.Item("taa36"), data_row101.Item("taa37"), data_row101.Item("taa38"), data_row101.Item("taa39"), data_row101.Item("taa40"), data_row101.Item("taa41"), data_row101.Item("taa42"), data_row101.Item("taa43"), data_row101.Item("taa44"), "", "", "", "", "", "", "", data_row101.Item("taa23"), data_row101.Item("taa24"), data_row101.Item("taa25"), data_row101.Item("taa26"), data_row101.Item("taa27"), "", "", "", "", "", "", "", bas42, "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "")

                Else
                    ' Blank template columns apart from tarkhname, with the same additions layout
                    ' as the branch above.
                    Call Insert_record_caltevik("caltevik", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", tarkhname, "", "", "", "", "", "", "", "", "", "", akdkgf, Val(data_row101.Item("taa01")), data_row101.Item("taa47"), data_row101.Item("taa02"), data_row101.Item("taa04"), data_row101.Item("taa05"), data_row101.Item("taa06"), data_row101.Item("taa07"), data_row101.Item("taa09"), data_row101.Item("taa48"), data_row101.Item("taa49"), data_row101.Item("taa10"), data_row101.Item("taa11"), data_row101.Item("taa13"), data_row101.Item("taa14"), data_row101.Item("taa15"), data_row101.Item("taa35"), data_row101.Item("taa36"), data_row101.Item("taa37"), data_row101.Item("taa38"), data_row101.Item("taa39"), data_row101.Item("taa40"), data_row101.Item("taa41"), data_row101.Item("taa42"), data_row101.Item("taa43"), data_row101.Item("taa44"), "", "", "", "", "", "", "", data_row101.Item("taa23"), data_row101.Item("taa24"), data_row101.Item("taa25"), data_row101.Item("taa26"), data_row101.Item("taa27"), "", "", "", "", "", "", "", bas42, "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "")

                End If
            Next

            ' Third pass: entry (ادخال) lines of the same invoice.
            sabit_33 = "ادخال"
            strSQL101 = "select * from drarador006 where taa01 = @taa01 and taa45 = @taa45"
            data_adapter101 = New SqlClient.SqlDataAdapter(strSQL101, CSUD)
            data_adapter101.SelectCommand.Parameters.AddWithValue("@taa01", Modify_num(ToolStripTextBox1.Text.Trim))
            data_adapter101.SelectCommand.Parameters.AddWithValue("@taa45", sabit_33)
            data_set101 = New DataSet()
            data_adapter101.Fill(data_set101)
            kk101 = data_set101.Tables(0).Rows.Count - 1


            For i_cust = 0 To kk101
                data_row101 = data_set101.Tables(0).Rows(i_cust)
                If kk3 = 0 Then
                    ' Entry lines put taa28 to taa34 into the same seven category positions that
                    ' currency lines fill from taa16 to taa22, followed by the same twelve blanks
                    ' before bas42.
                    Call Insert_record_caltevik("caltevik", data_row3.Item("hamza1"), data_row3.Item("hamza2"), data_row3.Item("hamza3"), data_row3.Item("hamza4"), data_row3.Item("hamza5"), data_row3.Item("hamza6"), data_row3.Item("hamza7"), data_row3.Item("hamza8"), data_row3.Item("hamza9"), data_row3.Item("hamza10"), data_row3.Item("hamza11"), data_row3.Item("hamza12"), data_row3.Item("hamza13"), data_row3.Item("hamza14"), data_row3.Item("hamza15"), data_row3.Item("hamza16"), data_row3.Item("hamza17"), data_row3.Item("hamza18"), data_row3.Item("hamza19"), data_row3.Item("hamza20"), data_row3.Item("hamza21"), data_row3.Item("hamza22"), data_row3.Item("hamza23"), data_row3.Item("hamza24"), data_row3.Item("hamza25"), data_row3.Item("hamza26"), data_row3.Item("hamza27"), data_row3.Item("hamza28"), data_row3.Item("hamza29"), data_row3.Item("hamza30"), data_row3.Item("hamza31"), data_row3.Item("hamza32"), data_row3.Item("hamza33"), data_row3.Item("hamza34"), data_row3.Item("hamza35"), data_row3.Item("hamza36"), data_row3.Item("hamza37"), data_row3.Item("hamza38"), data_row3.Item("hamza39"), tarkhname, data_row3.Item("hamza41"), data_row3.Item("hamza42"), data_row3.Item("hamza43"), data_row3.Item("hamza44"), data_row3.Item("hamza45"), data_row3.Item("hamza46"), data_row3.Item("hamza47"), data_row3.Item("hamza48"), data_row3.Item("hamza49"), data_row3.Item("hamza50"), akdkgf, Val(data_row101.Item("taa01")), data_row101.Item("taa47"), data_row101.Item("taa02"), data_row101.Item("taa04"), data_row101.Item("taa05"), data_row101.Item("taa06"), data_row101.Item("taa07"), data_row101.Item("taa09"), data_row101.Item("taa48"), data_row101.Item("taa49"), data_row101.Item("taa10"), data_row101.Item("taa11"), data_row101.Item("taa13"), data_row101.Item("taa14"), data_row101.Item("taa15"), data_row101.Item("taa35"), data_row101.Item("taa36"), data_row101.Item("taa37"), data_row101.Item("taa38"), data_row101.Item("taa39"), data_row101.Item("taa40"), data_row101.Item("taa41"), data_row101.Item("taa42"), data_row101.Item("taa43"), data_row101.Item("taa44"), data_row101.Item("taa28"), data_row101.Item("taa29"), data_row101.Item("taa30"), data_row101.Item("taa31"), data_row101.Item("taa32"), data_row101.Item("taa33"), data_row101.Item("taa34"), "", "", "", "", "", "", "", "", "", "", "", "", bas42, "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "")

                Else
                    ' Blank template columns apart from tarkhname, with the same entry layout as
                    ' the branch above.
                    Call Insert_record_caltevik("caltevik", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", tarkhname, "", "", "", "", "", "", "", "", "", "", akdkgf, Val(data_row101.Item("taa01")), data_row101.Item("taa47"), data_row101.Item("taa02"), data_row101.Item("taa04"), data_row101.Item("taa05"), data_row101.Item("taa06"), data_row101.Item("taa07"), data_row101.Item("taa09"), data_row101.Item("taa48"), data_row101.Item("taa49"), data_row101.Item("taa10"), data_row101.Item("taa11"), data_row101.Item("taa13"), data_row101.Item("taa14"), data_row101.Item("taa15"), data_row101.Item("taa35"), data_row101.Item("taa36"), data_row101.Item("taa37"), data_row101.Item("taa38"), data_row101.Item("taa39"), data_row101.Item("taa40"), data_row101.Item("taa41"), data_row101.Item("taa42"), data_row101.Item("taa43"), data_row101.Item("taa44"), data_row101.Item("taa28"), data_row101.Item("taa29"), data_row101.Item("taa30"), data_row101.Item("taa31"), data_row101.Item("taa32"), data_row101.Item("taa33"), data_row101.Item("taa34"), "", "", "", "", "", "", "", "", "", "", "", "", bas42, "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "")

                End If
            Next

            ' Runs only after all three passes finish, with the invoice-type name as its argument.
            Call r_print_photo(sabit_11122)

            ' The report file name is assigned before the preview form is created and shown.
            lode_rep = "Report176.rdlc"
            Dim myRep121 As New Form76
            myRep121.Text = "معاينة فاتورة استيراد وتكليف"
            myRep121.Show()


        Catch ex As Exception
            ' Any failure in a query, value conversion or insert ends up here, and only its
            ' message is shown. Steps after the failing one do not run.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4070")
        End Try
    End Sub
End Class
