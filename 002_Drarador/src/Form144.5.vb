' Builds a contract report from the record number typed in ToolStripTextBox1. Rows of drarador012
' that share taa01 are told apart by taa28, and they are copied into the caltevik table with
' tarkhname in each row. The one "رأس" row gives the fields that every written row repeats. A
' label row and one row per "شروط" record come next, then a label row and one row per "ملاحظات"
' record. After that, r_print_photo runs, lode_rep gets a report file name, and Form76 opens; the
' queries, adapters, data rows and lode_rep are all shared fields declared outside this file.
Imports System.Data.SqlClient
Imports System.Management
Imports Microsoft.SqlServer
Imports Microsoft.VisualBasic
Imports Microsoft.Reporting.WinForms
Imports System.Data.OleDb
Imports CrystalDecisions.Shared

Partial Public Class Form144
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Every step runs in order inside one Try. If any query, insert or form call throws, the steps
    ''' after it are skipped, and rows already written to caltevik stay in place.
    ''' </summary>
    Private Sub ToolStripButton4_Click(sender As Object, e As EventArgs) Handles ToolStripButton4.Click

        Try

            ' Holds the taa28 value used as the filter for the second query and then for the
            ' third.
            Dim tar_sar1 As String

            ' Is passed to r_print_photo after all inserts are done. It has the same value as the
            ' head-row filter used below.
            Dim tar_m1_r As String = "رأس"


            ' Runs before any insert, with the same tarkhname that every inserted row carries.
            delet_caltevik_n("caltevik", "hamza40", tarkhname)


            ' Trim drops spaces around the typed number, so " 15 " is sent as "15".
            Dim tar_r As String = ToolStripTextBox1.Text.Trim
            Dim tar_78 As String = "رأس"

            ' The typed text goes in only as the @taa01 parameter and is never joined into the SQL
            ' text. The second and third queries bind it the same way.
            strSQL2 = "select * from drarador012 where taa01 = @taa01 and taa28 = @taa28"
            data_adapter2 = New SqlClient.SqlDataAdapter(strSQL2, CSUD)
            data_adapter2.SelectCommand.Parameters.AddWithValue("@taa01", tar_r)
            data_adapter2.SelectCommand.Parameters.AddWithValue("@taa28", tar_78)
            data_set2 = New DataSet
            data_adapter2.Fill(data_set2)
            ' kk2 is the index of the last matching row. With three matches it is 2 and the third
            ' row is used; with no match it is -1.
            kk2 = data_set2.Tables(0).Rows.Count - 1
            If kk2 >= 0 Then
                data_row2 = data_set2.Tables(0).Rows(kk2)
            Else
                ' When no "رأس" row matches, the method ends with no message, no inserts and no
                ' report. The earlier delet_caltevik_n call has still run.
                Exit Sub
            End If
            ' Writes the label row for the conditions section. The slots that hold per-item text
            ' in the loop rows get "", "" and the fixed label ":شروط العقد" here. Val turns taa01
            ' into a number, so "12" becomes 12, and text with no leading digits becomes 0.
            Insert_record_caltevik("caltevik", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", data_row2("taa61"), data_row2("taa91"), data_row2("taa90"), data_row2("taa75"), data_row2("taa89"), data_row2("taa87"), data_row2("taa86"), data_row2("taa85"), data_row2("taa84"), data_row2("taa83"), data_row2("taa82"), data_row2("taa81"), data_row2("taa80"), data_row2("taa79"), data_row2("taa78"), data_row2("taa77"), data_row2("taa76"), data_row2("taa74"), data_row2("taa73"), data_row2("taa65"), data_row2("taa64"), data_row2("taa63"), data_row2("taa62"), tarkhname, data_row2("taa60"), data_row2("taa59"), data_row2("taa58"), data_row2("taa57"), data_row2("taa56"), data_row2("taa55"), data_row2("taa54"), data_row2("taa53"), data_row2("taa52"), data_row2("taa51"), data_row2("taa50"), data_row2("taa49"), data_row2("taa48"), data_row2("taa47"), data_row2("taa46"), data_row2("taa45"), data_row2("taa44"), data_row2("taa43"), data_row2("taa42"), data_row2("taa41"), data_row2("taa40"), data_row2("taa39"), data_row2("taa38"), data_row2("taa37"), data_row2("taa36"), data_row2("taa35"), data_row2("taa34"), data_row2("taa33"), data_row2("taa32"), data_row2("taa31"), data_row2("taa30"), data_row2("taa29"), "", data_row2("taa27"), "", "", "", ":شروط العقد", data_row2("taa22"), data_row2("taa21"), data_row2("taa20"), data_row2("taa19"), data_row2("taa18"), data_row2("taa17"), data_row2("taa16"), data_row2("taa15"), data_row2("taa14"), data_row2("taa13"), data_row2("taa12"), data_row2("taa11"), data_row2("taa10"), data_row2("taa09"), data_row2("taa08"), data_row2("taa07"), data_row2("taa06"), data_row2("taa05"), data_row2("taa04"), data_row2("taa03"), data_row2("taa02"), Val(data_row2("taa01")), "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "")
            tar_sar1 = "شروط"


            ' Reads the "شروط" rows that share the same taa01. These become the list under the
            ' label row above.
            strSQL4 = "select * from drarador012 where taa01 = @taa01 and taa28 = @taa28"
            data_adapter4 = New SqlClient.SqlDataAdapter(strSQL4, CSUD)
            data_adapter4.SelectCommand.Parameters.AddWithValue("@taa01", tar_r)
            data_adapter4.SelectCommand.Parameters.AddWithValue("@taa28", tar_sar1)
            data_set4 = New DataSet
            data_adapter4.Fill(data_set4)
            kk4 = data_set4.Tables(0).Rows.Count - 1
            ' kk4 is Count - 1, so an empty result gives 0 To -1 and the loop body never runs. The
            ' label row is still written with nothing under it.
            For i As Integer = 0 To kk4
                data_row4 = data_set4.Tables(0).Rows(i)

                ' Each conditions row copies every data_row2 field and changes only the per-item
                ' slots. It takes taa24 from the current row and taa23 with a leading dash, so
                ' "Pay monthly" is stored as "-Pay monthly".
                Insert_record_caltevik("caltevik", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", data_row2("taa61"), data_row2("taa91"), data_row2("taa90"), data_row2("taa75"), data_row2("taa89"), data_row2("taa87"), data_row2("taa86"), data_row2("taa85"), data_row2("taa84"), data_row2("taa83"), data_row2("taa82"), data_row2("taa81"), data_row2("taa80"), data_row2("taa79"), data_row2("taa78"), data_row2("taa77"), data_row2("taa76"), data_row2("taa74"), data_row2("taa73"), data_row2("taa65"), data_row2("taa64"), data_row2("taa63"), data_row2("taa62"), tarkhname, data_row2("taa60"), data_row2("taa59"), data_row2("taa58"), data_row2("taa57"), data_row2("taa56"), data_row2("taa55"), data_row2("taa54"), data_row2("taa53"), data_row2("taa52"), data_row2("taa51"), data_row2("taa50"), data_row2("taa49"), data_row2("taa48"), data_row2("taa47"), data_row2("taa46"), data_row2("taa45"), data_row2("taa44"), data_row2("taa43"), data_row2("taa42"), data_row2("taa41"), data_row2("taa40"), data_row2("taa39"), data_row2("taa38"), data_row2("taa37"), data_row2("taa36"), data_row2("taa35"), data_row2("taa34"), data_row2("taa33"), data_row2("taa32"), data_row2("taa31"), data_row2("taa30"), data_row2("taa29"), "", data_row2("taa27"), "", "", data_row4("taa24"), "-" & data_row4("taa23"), data_row2("taa22"), data_row2("taa21"), data_row2("taa20"), data_row2("taa19"), data_row2("taa18"), data_row2("taa17"), data_row2("taa16"), data_row2("taa15"), data_row2("taa14"), data_row2("taa13"), data_row2("taa12"), data_row2("taa11"), data_row2("taa10"), data_row2("taa09"), data_row2("taa08"), data_row2("taa07"), data_row2("taa06"), data_row2("taa05"), data_row2("taa04"), data_row2("taa03"), data_row2("taa02"), Val(data_row2("taa01")), "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "")

            Next

            ' Writes the label row for the notes section in the same way as the conditions label,
            ' using ":ملاحظات" in place of ":شروط العقد".
            Insert_record_caltevik("caltevik", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", data_row2("taa61"), data_row2("taa91"), data_row2("taa90"), data_row2("taa75"), data_row2("taa89"), data_row2("taa87"), data_row2("taa86"), data_row2("taa85"), data_row2("taa84"), data_row2("taa83"), data_row2("taa82"), data_row2("taa81"), data_row2("taa80"), data_row2("taa79"), data_row2("taa78"), data_row2("taa77"), data_row2("taa76"), data_row2("taa74"), data_row2("taa73"), data_row2("taa65"), data_row2("taa64"), data_row2("taa63"), data_row2("taa62"), tarkhname, data_row2("taa60"), data_row2("taa59"), data_row2("taa58"), data_row2("taa57"), data_row2("taa56"), data_row2("taa55"), data_row2("taa54"), data_row2("taa53"), data_row2("taa52"), data_row2("taa51"), data_row2("taa50"), data_row2("taa49"), data_row2("taa48"), data_row2("taa47"), data_row2("taa46"), data_row2("taa45"), data_row2("taa44"), data_row2("taa43"), data_row2("taa42"), data_row2("taa41"), data_row2("taa40"), data_row2("taa39"), data_row2("taa38"), data_row2("taa37"), data_row2("taa36"), data_row2("taa35"), data_row2("taa34"), data_row2("taa33"), data_row2("taa32"), data_row2("taa31"), data_row2("taa30"), data_row2("taa29"), "", data_row2("taa27"), "", "", "", ":ملاحظات", data_row2("taa22"), data_row2("taa21"), data_row2("taa20"), data_row2("taa19"), data_row2("taa18"), data_row2("taa17"), data_row2("taa16"), data_row2("taa15"), data_row2("taa14"), data_row2("taa13"), data_row2("taa12"), data_row2("taa11"), data_row2("taa10"), data_row2("taa09"), data_row2("taa08"), data_row2("taa07"), data_row2("taa06"), data_row2("taa05"), data_row2("taa04"), data_row2("taa03"), data_row2("taa02"), Val(data_row2("taa01")), "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "")
            tar_sar1 = "ملاحظات"


            ' Reads the "ملاحظات" rows for the same record number. tar_sar1 was changed just above
            ' so that this third query filters on notes.
            strSQL5 = "select * from drarador012 where taa01 = @taa01 and taa28 = @taa28"
            data_adapter5 = New SqlClient.SqlDataAdapter(strSQL5, CSUD)
            data_adapter5.SelectCommand.Parameters.AddWithValue("@taa01", tar_r)
            data_adapter5.SelectCommand.Parameters.AddWithValue("@taa28", tar_sar1)
            data_set5 = New DataSet
            data_adapter5.Fill(data_set5)
            ' As with kk4, kk5 is -1 when there are no notes, so the loop below is skipped.
            kk5 = data_set5.Tables(0).Rows.Count - 1
            For i As Integer = 0 To kk5
                data_row5 = data_set5.Tables(0).Rows(i)

                ' Notes rows use taa26, and taa25 with a dash in front, in the slots that
                ' conditions rows fill from taa24 and taa23.
                Insert_record_caltevik("caltevik", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", data_row2("taa61"), data_row2("taa91"), data_row2("taa90"), data_row2("taa75"), data_row2("taa89"), data_row2("taa87"), data_row2("taa86"), data_row2("taa85"), data_row2("taa84"), data_row2("taa83"), data_row2("taa82"), data_row2("taa81"), data_row2("taa80"), data_row2("taa79"), data_row2("taa78"), data_row2("taa77"), data_row2("taa76"), data_row2("taa74"), data_row2("taa73"), data_row2("taa65"), data_row2("taa64"), data_row2("taa63"), data_row2("taa62"), tarkhname, data_row2("taa60"), data_row2("taa59"), data_row2("taa58"), data_row2("taa57"), data_row2("taa56"), data_row2("taa55"), data_row2("taa54"), data_row2("taa53"), data_row2("taa52"), data_row2("taa51"), data_row2("taa50"), data_row2("taa49"), data_row2("taa48"), data_row2("taa47"), data_row2("taa46"), data_row2("taa45"), data_row2("taa44"), data_row2("taa43"), data_row2("taa42"), data_row2("taa41"), data_row2("taa40"), data_row2("taa39"), data_row2("taa38"), data_row2("taa37"), data_row2("taa36"), data_row2("taa35"), data_row2("taa34"), data_row2("taa33"), data_row2("taa32"), data_row2("taa31"), data_row2("taa30"), data_row2("taa29"), "", data_row2("taa27"), "", "", data_row5("taa26"), "-" & data_row5("taa25"), data_row2("taa22"), data_row2("taa21"), data_row2("taa20"), data_row2("taa19"), data_row2("taa18"), data_row2("taa17"), data_row2("taa16"), data_row2("taa15"), data_row2("taa14"), data_row2("taa13"), data_row2("taa12"), data_row2("taa11"), data_row2("taa10"), data_row2("taa09"), data_row2("taa08"), data_row2("taa07"), data_row2("taa06"), data_row2("taa05"), data_row2("taa04"), data_row2("taa03"), data_row2("taa02"), Val(data_row2("taa01")), "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "")

            Next

            ' Runs only after all caltevik rows for this tarkhname have been written.
            r_print_photo(tar_m1_r)


            ' Three exact tarkhname values get Report171.rdlc, and any other value gets
            ' Report165.rdlc. The match is exact, so a value that differs by one space or digit
            ' falls to the default report.
            If tarkhname = "فهد ناصر القحطاني 1" Or tarkhname = "فهد ناصر القحطاني 2" Or tarkhname = "مطور - كريم يوسف حداد" Then

                lode_rep = "Report171.rdlc"
            Else
                lode_rep = "Report165.rdlc"
            End If



            ' lode_rep is set before this form is created and shown.
            Dim frm76 As New Form76
            frm76.Text = "معاينة تقرير عقد آجار"
            frm76.Show()

            ' lode_rep is reset to "" once Show has been called, so a later run starts with no
            ' report name until the If above sets one again.
            lode_rep = ""

        Catch ex As Exception
            ' Any exception from the queries, the inserts or the form calls ends up here. It is
            ' shown as an exclamation message box with its own text, and the method then returns.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - R1040")
        End Try
    End Sub
    
End Class
