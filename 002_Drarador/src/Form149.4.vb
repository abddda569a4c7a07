' Builds the rows for a report preview from records in drarador012 and opens the preview. A
' toolbar click reads a number typed into the toolbar text box and looks up rows with that taa01,
' grouped by the marker text held in taa28. One header row supplies the shared fields. Two further
' groups each add one line per matching row, and every row inserted into caltevik repeats the
' header's fields. The report file name reaches the preview form through lode_rep, which is set
' just before the form is shown and cleared right after.
Imports System
Imports System.Data
Imports System.Data.SqlClient
Imports System.Data.OleDb

Imports Microsoft.VisualBasic.FileIO


Imports System.Security.Cryptography

Imports System.Xml.Serialization

Imports ZXing.QrCode

Imports System.Windows.Forms.DataVisualization.Charting

Imports ZXing
Imports ZXing.Common
Imports ZXing.Rendering
Partial Public Class Form149
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fills caltevik in a fixed order: the header row with the first section label, the rows of
    ''' the second marker, a second label row, then the rows of the third marker. After that it
    ''' opens the preview.
    ''' </summary>
    Private Sub ToolStripButton4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton4.Click
        ' An exception at any step skips every later step. Deletes and inserts already done stay
        ' in place, and no preview opens.
        Try

            ' scc and sss both start as the header marker. scc keeps it for r_print_photo at the
            ' end, while sss is overwritten before each later query.
            Dim scc, sss As String
            scc = "رأس"

            ' This runs before any lookup, with the same tarkhname value that every insert below
            ' passes as one of its fields.
            delet_caltevik_n("caltevik", "hamza40", tarkhname)

            '*****************************************************************
            Dim mm As String
            ' The trimmed text is bound to @taa01 in all three queries, so all three groups come
            ' from the same taa01 value.
            mm = Me.ToolStripTextBox1.Text.Trim

            '*****************************************************************
            ''--------------------------------------------------------------
            sss = "رأس"
            ' Only taa01 is a parameter. The taa28 marker is spliced into the SQL text from sss,
            ' which in this method only ever holds literals assigned here.
            strSQL2 = "select * from drarador012 where taa01 = @taa01 and taa28 = '" & sss & "'"
            ' The adapter is built from the command text and CSUD. Fill opens the connection
            ' itself and closes it again when it was not already open.
            data_adapter2 = New SqlClient.SqlDataAdapter(strSQL2, CSUD)
            data_adapter2.SelectCommand.Parameters.AddWithValue("@taa01", mm)
            data_set2 = New DataSet
            data_adapter2.Fill(data_set2)
            ' When several header rows match, the last one is used. For example, 3 rows give kk2 =
            ' 2, so the third row is used. With 0 rows, kk2 = -1 and the Else branch runs.
            kk2 = data_set2.Tables(0).Rows.Count - 1
            If kk2 >= 0 Then
                ' data_row2 stays unchanged from here on, and every insert below takes its common
                ' fields from this single row.
                data_row2 = data_set2.Tables(0).Rows(kk2)
            Else
                ' When no header exists, the method leaves without a message or a preview.
                ' delet_caltevik_n has already run by then.
                Exit Sub
            End If
            '****************************************************************************************************
            '---------------------------------------
            '****************************************************************************************************

            Insert_record_caltevik("caltevik", "", "", "", "", "", "", "", "", "", "",
         "", "", "", "", "", "",
         data_row2("taa61"), data_row2("taa91"), data_row2("taa90"), data_row2("taa75"), data_row2("taa89"), data_row2("taa87"),
         data_row2("taa86"), data_row2("taa85"), data_row2("taa84"), data_row2("taa83"), data_row2("taa82"), data_row2("taa81"),
         data_row2("taa80"), data_row2("taa79"), data_row2("taa78"), data_row2("taa77"), data_row2("taa76"), data_row2("taa74"),
         data_row2("taa73"), data_row2("taa65"), data_row2("taa64"), data_row2("taa63"), data_row2("taa62"),
         tarkhname, data_row2("taa60"), data_row2("taa59"), data_row2("taa58"), data_row2("taa57"), data_row2("taa56"), data_row2("taa55"),
         data_row2("taa54"), data_row2("taa53"), data_row2("taa52"), data_row2("taa51"), data_row2("taa50"), data_row2("taa49"),
         data_row2("taa48"), data_row2("taa47"), data_row2("taa46"), data_row2("taa45"), data_row2("taa44"), data_row2("taa43"),
         data_row2("taa42"), data_row2("taa41"), data_row2("taa40"), data_row2("taa39"), data_row2("taa38"), data_row2("taa37"),
         data_row2("taa36"), data_row2("taa35"), data_row2("taa34"), data_row2("taa33"), data_row2("taa32"), data_row2("taa31"), data_row2("taa30"),
         data_row2("taa29"), "", data_row2("taa27"), "", "", "", ":شروط العقد", data_row2("taa22"),
         data_row2("taa21"), data_row2("taa20"), data_row2("taa19"), data_row2("taa18"), data_row2("taa17"),
         data_row2("taa16"), data_row2("taa15"), data_row2("taa14"), data_row2("taa13"), data_row2("taa12"),
         data_row2("taa11"), data_row2("taa10"), data_row2("taa09"), data_row2("taa08"),
         data_row2("taa07"), data_row2("taa06"), data_row2("taa05"), data_row2("taa04"), data_row2("taa03"), data_row2("taa02"), Val(data_row2("taa01")),
         "", "", "", "", "", "", "", "", "", "", "",
         "", "", "", "", "", "", "", "", "", "", "",
         "", "", "", "", "", "", "", "", "", "", "", "",
         "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "")

            '-------------------------
            sss = "شروط"
            ' This is the same query shape as the header lookup, with sss now holding the second
            ' marker.
            strSQL4 = "select * from drarador012 where taa01 = @taa01 and taa28 = '" & sss & "' "

            data_adapter4 = New SqlClient.SqlDataAdapter(strSQL4, CSUD)
            data_adapter4.SelectCommand.Parameters.AddWithValue("@taa01", mm)
            data_set4 = New DataSet
            data_adapter4.Fill(data_set4)
            ' kk4 is the last row index, so the loop below runs once per row. With no rows it is
            ' -1 and the loop is skipped, but the section label row has already been inserted.
            kk4 = data_set4.Tables(0).Rows.Count - 1
            For i As Integer = 0 To kk4
                ' Only two argument slots come from this row. All the other fields are copied from
                ' the header row.
                data_row4 = data_set4.Tables(0).Rows(i)
                ' This is identical to the header insert except for two slots. The label slot
                ' becomes taa24, and the next slot becomes taa23 with a dash in front, so a taa23
                ' of 7 is stored as -7.
                Insert_record_caltevik("caltevik", "", "", "", "", "", "", "", "", "", "",
"", "", "", "", "", "",
data_row2("taa61"), data_row2("taa91"), data_row2("taa90"), data_row2("taa75"), data_row2("taa89"), data_row2("taa87"),
data_row2("taa86"), data_row2("taa85"), data_row2("taa84"), data_row2("taa83"), data_row2("taa82"), data_row2("taa81"),
data_row2("taa80"), data_row2("taa79"), data_row2("taa78"), data_row2("taa77"), data_row2("taa76"), data_row2("taa74"),
data_row2("taa73"), data_row2("taa65"), data_row2("taa64"), data_row2("taa63"), data_row2("taa62"),
tarkhname, data_row2("taa60"), data_row2("taa59"), data_row2("taa58"), data_row2("taa57"), data_row2("taa56"), data_row2("taa55"),
data_row2("taa54"), data_row2("taa53"), data_row2("taa52"), data_row2("taa51"), data_row2("taa50"), data_row2("taa49"),
data_row2("taa48"), data_row2("taa47"), data_row2("taa46"), data_row2("taa45"), data_row2("taa44"), data_row2("taa43"),
data_row2("taa42"), data_row2("taa41"), data_row2("taa40"), data_row2("taa39"), data_row2("taa38"), data_row2("taa37"),
data_row2("taa36"), data_row2("taa35"), data_row2("taa34"), data_row2("taa33"), data_row2("taa32"), data_row2("taa31"), data_row2("taa30"),
data_row2("taa29"), "", data_row2("taa27"), "", "", data_row4("taa24"), "-" & data_row4("taa23"), data_row2("taa22"),
data_row2("taa21"), data_row2("taa20"), data_row2("taa19"), data_row2("taa18"), data_row2("taa17"),
data_row2("taa16"), data_row2("taa15"), data_row2("taa14"), data_row2("taa13"), data_row2("taa12"),
data_row2("taa11"), data_row2("taa10"), data_row2("taa09"), data_row2("taa08"),
data_row2("taa07"), data_row2("taa06"), data_row2("taa05"), data_row2("taa04"), data_row2("taa03"), data_row2("taa02"), Val(data_row2("taa01")),
"", "", "", "", "", "", "", "", "", "", "",
"", "", "", "", "", "", "", "", "", "", "",
"", "", "", "", "", "", "", "", "", "", "", "",
"", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "")

            Next
            '------------------------
            Insert_record_caltevik("caltevik", "", "", "", "", "", "", "", "", "", "",
                "", "", "", "", "", "",
                data_row2("taa61"), data_row2("taa91"), data_row2("taa90"), data_row2("taa75"), data_row2("taa89"), data_row2("taa87"),
                data_row2("taa86"), data_row2("taa85"), data_row2("taa84"), data_row2("taa83"), data_row2("taa82"), data_row2("taa81"),
                data_row2("taa80"), data_row2("taa79"), data_row2("taa78"), data_row2("taa77"), data_row2("taa76"), data_row2("taa74"),
                data_row2("taa73"), data_row2("taa65"), data_row2("taa64"), data_row2("taa63"), data_row2("taa62"),
                tarkhname, data_row2("taa60"), data_row2("taa59"), data_row2("taa58"), data_row2("taa57"), data_row2("taa56"), data_row2("taa55"),
                data_row2("taa54"), data_row2("taa53"), data_row2("taa52"), data_row2("taa51"), data_row2("taa50"), data_row2("taa49"),
                data_row2("taa48"), data_row2("taa47"), data_row2("taa46"), data_row2("taa45"), data_row2("taa44"), data_row2("taa43"),
                data_row2("taa42"), data_row2("taa41"), data_row2("taa40"), data_row2("taa39"), data_row2("taa38"), data_row2("taa37"),
                data_row2("taa36"), data_row2("taa35"), data_row2("taa34"), data_row2("taa33"), data_row2("taa32"), data_row2("taa31"), data_row2("taa30"),
                data_row2("taa29"), "", data_row2("taa27"), "", "", "", ":ملاحظات", data_row2("taa22"),
                data_row2("taa21"), data_row2("taa20"), data_row2("taa19"), data_row2("taa18"), data_row2("taa17"),
                data_row2("taa16"), data_row2("taa15"), data_row2("taa14"), data_row2("taa13"), data_row2("taa12"),
                data_row2("taa11"), data_row2("taa10"), data_row2("taa09"), data_row2("taa08"),
                data_row2("taa07"), data_row2("taa06"), data_row2("taa05"), data_row2("taa04"), data_row2("taa03"), data_row2("taa02"), Val(data_row2("taa01")),
                "", "", "", "", "", "", "", "", "", "", "",
                "", "", "", "", "", "", "", "", "", "", "",
                "", "", "", "", "", "", "", "", "", "", "", "",
                "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "")
            '-------------------------
            sss = "ملاحظات"
            ' This is the query for the third group, with sss now holding the third marker. The
            ' label row for this group was inserted just above, before any of its rows.
            strSQL5 = "select * from drarador012 where taa01 = @taa01 and taa28 = '" & sss & "' "

            data_adapter5 = New SqlClient.SqlDataAdapter(strSQL5, CSUD)
            data_adapter5.SelectCommand.Parameters.AddWithValue("@taa01", mm)
            data_set5 = New DataSet
            data_adapter5.Fill(data_set5)
            ' kk5 follows the same rule as kk4: Rows.Count - 1, so with no rows the loop is
            ' skipped and only the label row remains for this group.
            kk5 = data_set5.Tables(0).Rows.Count - 1
            For i As Integer = 0 To kk5
                data_row5 = data_set5.Tables(0).Rows(i)
                ' This mirrors the second-group insert, but takes taa26 for the label slot and
                ' taa25, prefixed with a dash, for the next one.
                Insert_record_caltevik("caltevik", "", "", "", "", "", "", "", "", "", "",
"", "", "", "", "", "",
data_row2("taa61"), data_row2("taa91"), data_row2("taa90"), data_row2("taa75"), data_row2("taa89"), data_row2("taa87"),
data_row2("taa86"), data_row2("taa85"), data_row2("taa84"), data_row2("taa83"), data_row2("taa82"), data_row2("taa81"),
data_row2("taa80"), data_row2("taa79"), data_row2("taa78"), data_row2("taa77"), data_row2("taa76"), data_row2("taa74"),
data_row2("taa73"), data_row2("taa65"), data_row2("taa64"), data_row2("taa63"), data_row2("taa62"),
tarkhname, data_row2("taa60"), data_row2("taa59"), data_row2("taa58"), data_row2("taa57"), data_row2("taa56"), data_row2("taa55"),
data_row2("taa54"), data_row2("taa53"), data_row2("taa52"), data_row2("taa51"), data_row2("taa50"), data_row2("taa49"),
data_row2("taa48"), data_row2("taa47"), data_row2("taa46"), data_row2("taa45"), data_row2("taa44"), data_row2("taa43"),
data_row2("taa42"), data_row2("taa41"), data_row2("taa40"), data_row2("taa39"), data_row2("taa38"), data_row2("taa37"),
data_row2("taa36"), data_row2("taa35"), data_row2("taa34"), data_row2("taa33"), data_row2("taa32"), data_row2("taa31"), data_row2("taa30"),
data_row2("taa29"), "", data_row2("taa27"), "", "", data_row5("taa26"), "-" & data_row5("taa25"), data_row2("taa22"),
data_row2("taa21"), data_row2("taa20"), data_row2("taa19"), data_row2("taa18"), data_row2("taa17"),
data_row2("taa16"), data_row2("taa15"), data_row2("taa14"), data_row2("taa13"), data_row2("taa12"),
data_row2("taa11"), data_row2("taa10"), data_row2("taa09"), data_row2("taa08"),
data_row2("taa07"), data_row2("taa06"), data_row2("taa05"), data_row2("taa04"), data_row2("taa03"), data_row2("taa02"), Val(data_row2("taa01")),
"", "", "", "", "", "", "", "", "", "", "",
"", "", "", "", "", "", "", "", "", "", "",
"", "", "", "", "", "", "", "", "", "", "", "",
"", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "")

            Next
            '------------------------

            r_print_photo(scc)

            ' lode_rep is the shared value through which the preview form learns which report file
            ' to show.
            lode_rep = "Report168.rdlc"

            ' The form is shown modelessly. Show raises its Load event before returning, so the
            ' form can only read lode_rep while it is being built or loaded.
            Dim f776 As New Form76
            f776.Text = "معاينة تقرير عقد بيع"
            f776.Show()

            ' Clearing lode_rep here means a later form that reads it, without this method setting
            ' it first, sees an empty name.
            lode_rep = ""

        Catch ex As Exception
            ' Any failure, including a missing column in a returned row, ends up here as a message
            ' box with the exception text and this fixed caption.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A3356")
        End Try

    End Sub
End Class
