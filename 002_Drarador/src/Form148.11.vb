Imports System.Data.SqlClient
Imports System.Data.Sql
Imports AxSHDocVw
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.Shared
Imports DevComponents.DotNetBar
Imports ZXing
Imports ZXing.Rendering
Imports ZXing.QrCode
Imports Microsoft
Imports System.Drawing.Imaging
Imports System.Management
Imports AForge.Video
Imports AForge.Video.DirectShow
Partial Public Class Form148
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Builds the staging rows for one manufacturing invoice and opens its preview. The rows are
    ''' written in a fixed order: one header row, one row per item, one row per indirect cost, one
    ''' totals row, and one row per output. Every row repeats the same invoice fields
    ''' (hamza51–hamza58, hamza62–hamza63, hamza74–hamza77 and the trailing labels), so a change to
    ''' one of those values must be made in all ten Insert_record_caltevik calls.
    ''' </summary>
    Private Sub ToolStripButton4_Click(sender As Object, e As EventArgs) Handles ToolStripButton4.Click
        Try
            ' This text is the hamza1 key for the hamzatt lookup below. The same literal is passed
            ' to r_print_photo at the end, so change both together.
            Dim name_bill = "فاتورة تصنيع"

            ' In a custom format string "/" is the culture's date separator, so the result is not
            ' always slash-separated. The text is stored as hamza55 on every row.
            Dim tarek1 = Format(DateTimePicker1.Value, "yyyy/MM/dd")

            ' EndEdit commits any cell still being edited, so the values read from the three grids
            ' below include the user's last keystrokes.
            DataGridView1.EndEdit()
            DataGridView3.EndEdit()
            DataGridView4.EndEdit()
            refdata() ' اعادة تحميل الجدول

            ' Every row inserted below sets hamza40 to tarkhname. This delete therefore removes
            ' the rows left by the previous print under the same key. Without it, the preview
            ' would show old rows mixed with the new ones.
            delet_caltevik_n("caltevik", "hamza40", tarkhname)

            Dim mzm As String

            ' The empty check comes before the numeric comparison, so an empty value never reaches
            ' it. An empty or zero value puts the program name into hamza51 on every row, and any
            ' other value leaves hamza51 blank.
            If bas63 = "" Then
                mzm = "برنامج ليبرا للمحاسبة"

            ElseIf bas63 = 0 Then
                mzm = "برنامج ليبرا للمحاسبة"
            Else
                mzm = ""
            End If
            ' Looks up the stored rows for this bill name (hamza1) and the current user (hamza15).
            query3 = "select * from hamzatt where hamza1 = @hamza1 and hamza15 = @hamza15"

            data_adapter3 = New SqlClient.SqlDataAdapter(query3, CSUD)
            data_adapter3.SelectCommand.Parameters.AddWithValue("@hamza1", name_bill)
            ' Concatenating with "" turns a Nothing user_name into an empty string, so the
            ' parameter always has a value.
            data_adapter3.SelectCommand.Parameters.AddWithValue("@hamza15", user_name & "")
            data_set3 = New DataSet
            data_adapter3.Fill(data_set3)
            ' kk3 is the row count minus one. For example, one matching row gives 0, no rows gives
            ' -1, and three rows gives 2. Only exactly one match selects the branches that copy
            ' hamza1–hamza50 from data_row. With no match or several matches, those columns are
            ' written blank.
            kk3 = data_set3.Tables(0).Rows.Count() - 1
            If kk3 = 0 Then
                ' data_row is assigned only here, so every read of data_row below must stay behind
                ' a kk3 = 0 test.
                data_row = data_set3.Tables(0).Rows(kk3)

            End If

            If kk3 = 0 Then

                ' Header row. hamza65 and hamza66 carry Label15 and TextBox1, and hamza67–hamza73
                ' are empty, which sets it apart from the detail rows. hamza40 is always
                ' tarkhname, even though data_row has its own hamza40, so the delete at the start
                ' can find this row. The unlabelled arguments after hamza77 are positional and
                ' must keep their order.
                Insert_record_caltevik("caltevik",
      data_row.Item("hamza1"), 'hamza1
data_row.Item("hamza2"), 'hamza2
data_row.Item("hamza3"), 'hamza3
data_row.Item("hamza4"), 'hamza4
data_row.Item("hamza5"), 'hamza5
data_row.Item("hamza6"), 'hamza6
data_row.Item("hamza7"), 'hamza7
data_row.Item("hamza8"), 'hamza8
data_row.Item("hamza9"), 'hamza9
data_row.Item("hamza10"), 'hamza10
data_row.Item("hamza11"), 'hamza11
data_row.Item("hamza12"), 'hamza12
data_row.Item("hamza13"), 'hamza13
data_row.Item("hamza14"), 'hamza14
data_row.Item("hamza15"), 'hamza15
data_row.Item("hamza16"), 'hamza16
data_row.Item("hamza17"), 'hamza17
data_row.Item("hamza18"), 'hamza18
data_row.Item("hamza19"), 'hamza19
data_row.Item("hamza20"), 'hamza20
data_row.Item("hamza21"), 'hamza21
data_row.Item("hamza22"), 'hamza22
data_row.Item("hamza23"), 'hamza23
data_row.Item("hamza24"), 'hamza24
data_row.Item("hamza25"), 'hamza25
data_row.Item("hamza26"), 'hamza26
data_row.Item("hamza27"), 'hamza27
data_row.Item("hamza28"), 'hamza28
data_row.Item("hamza29"), 'hamza29
data_row.Item("hamza30"), 'hamza30
data_row.Item("hamza31"), 'hamza31
data_row.Item("hamza32"), 'hamza32
data_row.Item("hamza33"), 'hamza33
data_row.Item("hamza34"), 'hamza34
data_row.Item("hamza35"), 'hamza35
data_row.Item("hamza36"), 'hamza36
data_row.Item("hamza37"), 'hamza37
data_row.Item("hamza38"), 'hamza38
data_row.Item("hamza39"), 'hamza39
tarkhname, 'hamza40
data_row.Item("hamza41"), 'hamza41
data_row.Item("hamza42"), 'hamza42
data_row.Item("hamza43"), 'hamza43
data_row.Item("hamza44"), 'hamza44
data_row.Item("hamza45"), 'hamza45
data_row.Item("hamza46"), 'hamza46
data_row.Item("hamza47"), 'hamza47
data_row.Item("hamza48"), 'hamza48
data_row.Item("hamza49"), 'hamza49
data_row.Item("hamza50"), 'hamza50
mzm, 'hamza51
now_number_bill, 'hamza52
TextBox1.Text.Trim(), 'hamza53
TextBox2.Text.Trim(), 'hamza54
tarek1, 'hamza55
ComboBox1.Text, 'hamza56
ComboBox2.Text, 'hamza57
TextBox3.Text.Trim(), 'hamza58
"", 'hamza59
"", 'hamza60
"", 'hamza61
TextBox11.Text.Trim(), 'hamza62
TextBox12.Text.Trim(), 'hamza63
"", 'hamza64
Label15.Text, 'hamza65
TextBox1.Text.Trim(), 'hamza66
"", 'hamza67
"", 'hamza68
"", 'hamza69
"", 'hamza70
"", 'hamza71
"", 'hamza72
"", 'hamza73
Label22.Text, 'hamza74
Label15.Text, 'hamza75
0, 'hamza76
0, 'hamza77
Label46.Text,
Label13.Text,
Label10.Text,
Label12.Text,
Label17.Text,
Label16.Text,
Label18.Text,
Label20.Text,
ToolStripLabel3.Text,
         "", "", "", "", "", "", "", "", "", "",
         "", "", "", "", "", "", "", "", "", "",
         "", "", "", "", "", "", "", "", "", "",
         "", "", "", "", "", "", "", "", "", "",
         "", "", "", "", "", "", "", "", "", "",
         "", "", "", "", "", "", "", "", "", "",
         "", "", "", "")

            Else


                ' Same header row, except hamza1–hamza50 are blank. It must stay field-for-field
                ' identical to the call above in everything after hamza39.
                Insert_record_caltevik("caltevik",
       "", 'hamza1
"", 'hamza2
"", 'hamza3
"", 'hamza4
"", 'hamza5
"", 'hamza6
"", 'hamza7
"", 'hamza8
"", 'hamza9
"", 'hamza10
"", 'hamza11
"", 'hamza12
"", 'hamza13
"", 'hamza14
"", 'hamza15
"", 'hamza16
"", 'hamza17
"", 'hamza18
"", 'hamza19
"", 'hamza20
"", 'hamza21
"", 'hamza22
"", 'hamza23
"", 'hamza24
"", 'hamza25
"", 'hamza26
"", 'hamza27
"", 'hamza28
"", 'hamza29
"", 'hamza30
"", 'hamza31
"", 'hamza32
"", 'hamza33
"", 'hamza34
"", 'hamza35
"", 'hamza36
"", 'hamza37
"", 'hamza38
"", 'hamza39
tarkhname, 'hamza40
"", 'hamza41
"", 'hamza42
"", 'hamza43
"", 'hamza44
"", 'hamza45
"", 'hamza46
"", 'hamza47
"", 'hamza48
"", 'hamza49
"", 'hamza50
mzm, 'hamza51
now_number_bill, 'hamza52
TextBox1.Text.Trim(), 'hamza53
TextBox2.Text.Trim(), 'hamza54
tarek1, 'hamza55
ComboBox1.Text, 'hamza56
ComboBox2.Text, 'hamza57
TextBox3.Text.Trim(), 'hamza58
"", 'hamza59
"", 'hamza60
"", 'hamza61
TextBox11.Text.Trim(), 'hamza62
TextBox12.Text.Trim(), 'hamza63
"", 'hamza64
Label15.Text, 'hamza65
TextBox1.Text.Trim(), 'hamza66
"", 'hamza67
"", 'hamza68
"", 'hamza69
"", 'hamza70
"", 'hamza71
"", 'hamza72
"", 'hamza73
Label22.Text, 'hamza74
Label15.Text, 'hamza75
0, 'hamza76
0, 'hamza77
Label46.Text,
Label13.Text,
Label10.Text,
Label12.Text,
Label17.Text,
Label16.Text,
Label18.Text,
Label20.Text,
ToolStripLabel3.Text,
         "", "", "", "", "", "", "", "", "", "",
         "", "", "", "", "", "", "", "", "", "",
         "", "", "", "", "", "", "", "", "", "",
         "", "", "", "", "", "", "", "", "", "",
         "", "", "", "", "", "", "", "", "", "",
         "", "", "", "", "", "", "", "", "", "",
         "", "", "", "")

            End If

            ' Item rows. The bound is inclusive, so cr11 must be the last row index of
            ' DataGridView1, and -1 writes no item rows. A larger value makes Item throw, which
            ' lands in the Catch below.
            For i = 0 To cr11

                If kk3 = 0 Then

                    ' DataGridView1 columns 0–6 go to hamza67–hamza73 in order, and
                    ' hamza64–hamza66 stay empty. The cell values are passed as they are, without
                    ' conversion.
                    Insert_record_caltevik("caltevik",
      data_row.Item("hamza1"), 'hamza1
data_row.Item("hamza2"), 'hamza2
data_row.Item("hamza3"), 'hamza3
data_row.Item("hamza4"), 'hamza4
data_row.Item("hamza5"), 'hamza5
data_row.Item("hamza6"), 'hamza6
data_row.Item("hamza7"), 'hamza7
data_row.Item("hamza8"), 'hamza8
data_row.Item("hamza9"), 'hamza9
data_row.Item("hamza10"), 'hamza10
data_row.Item("hamza11"), 'hamza11
data_row.Item("hamza12"), 'hamza12
data_row.Item("hamza13"), 'hamza13
data_row.Item("hamza14"), 'hamza14
data_row.Item("hamza15"), 'hamza15
data_row.Item("hamza16"), 'hamza16
data_row.Item("hamza17"), 'hamza17
data_row.Item("hamza18"), 'hamza18
data_row.Item("hamza19"), 'hamza19
data_row.Item("hamza20"), 'hamza20
data_row.Item("hamza21"), 'hamza21
data_row.Item("hamza22"), 'hamza22
data_row.Item("hamza23"), 'hamza23
data_row.Item("hamza24"), 'hamza24
data_row.Item("hamza25"), 'hamza25
data_row.Item("hamza26"), 'hamza26
data_row.Item("hamza27"), 'hamza27
data_row.Item("hamza28"), 'hamza28
data_row.Item("hamza29"), 'hamza29
data_row.Item("hamza30"), 'hamza30
data_row.Item("hamza31"), 'hamza31
data_row.Item("hamza32"), 'hamza32
data_row.Item("hamza33"), 'hamza33
data_row.Item("hamza34"), 'hamza34
data_row.Item("hamza35"), 'hamza35
data_row.Item("hamza36"), 'hamza36
data_row.Item("hamza37"), 'hamza37
data_row.Item("hamza38"), 'hamza38
data_row.Item("hamza39"), 'hamza39
tarkhname, 'hamza40
data_row.Item("hamza41"), 'hamza41
data_row.Item("hamza42"), 'hamza42
data_row.Item("hamza43"), 'hamza43
data_row.Item("hamza44"), 'hamza44
data_row.Item("hamza45"), 'hamza45
data_row.Item("hamza46"), 'hamza46
data_row.Item("hamza47"), 'hamza47
data_row.Item("hamza48"), 'hamza48
data_row.Item("hamza49"), 'hamza49
data_row.Item("hamza50"), 'hamza50
mzm, 'hamza51
now_number_bill, 'hamza52
TextBox1.Text.Trim(), 'hamza53
TextBox2.Text.Trim(), 'hamza54
tarek1, 'hamza55
ComboBox1.Text, 'hamza56
ComboBox2.Text, 'hamza57
TextBox3.Text.Trim(), 'hamza58
"", 'hamza59
"", 'hamza60
"", 'hamza61
TextBox11.Text.Trim(), 'hamza62
TextBox12.Text.Trim(), 'hamza63
"", 'hamza64
"", 'hamza65
"", 'hamza66
DataGridView1.Item(0, i).Value, 'hamza67
DataGridView1.Item(1, i).Value, 'hamza68
DataGridView1.Item(2, i).Value, 'hamza69
DataGridView1.Item(3, i).Value, 'hamza70
DataGridView1.Item(4, i).Value, 'hamza71
DataGridView1.Item(5, i).Value, 'hamza72
DataGridView1.Item(6, i).Value, 'hamza73
Label22.Text, 'hamza74
Label15.Text, 'hamza75
0, 'hamza76
0, 'hamza77
Label46.Text,
Label13.Text,
Label10.Text,
Label12.Text,
Label17.Text,
Label16.Text,
Label18.Text,
Label20.Text,
ToolStripLabel3.Text,
         "", "", "", "", "", "", "", "", "", "",
         "", "", "", "", "", "", "", "", "", "",
         "", "", "", "", "", "", "", "", "", "",
         "", "", "", "", "", "", "", "", "", "",
         "", "", "", "", "", "", "", "", "", "",
         "", "", "", "", "", "", "", "", "", "",
         "", "", "", "")

                Else


                    ' Same item row without the hamzatt columns. Keep it in step with the call
                    ' above.
                    Insert_record_caltevik("caltevik",
       "", 'hamza1
"", 'hamza2
"", 'hamza3
"", 'hamza4
"", 'hamza5
"", 'hamza6
"", 'hamza7
"", 'hamza8
"", 'hamza9
"", 'hamza10
"", 'hamza11
"", 'hamza12
"", 'hamza13
"", 'hamza14
"", 'hamza15
"", 'hamza16
"", 'hamza17
"", 'hamza18
"", 'hamza19
"", 'hamza20
"", 'hamza21
"", 'hamza22
"", 'hamza23
"", 'hamza24
"", 'hamza25
"", 'hamza26
"", 'hamza27
"", 'hamza28
"", 'hamza29
"", 'hamza30
"", 'hamza31
"", 'hamza32
"", 'hamza33
"", 'hamza34
"", 'hamza35
"", 'hamza36
"", 'hamza37
"", 'hamza38
"", 'hamza39
tarkhname, 'hamza40
"", 'hamza41
"", 'hamza42
"", 'hamza43
"", 'hamza44
"", 'hamza45
"", 'hamza46
"", 'hamza47
"", 'hamza48
"", 'hamza49
"", 'hamza50
mzm, 'hamza51
now_number_bill, 'hamza52
TextBox1.Text.Trim(), 'hamza53
TextBox2.Text.Trim(), 'hamza54
tarek1, 'hamza55
ComboBox1.Text, 'hamza56
ComboBox2.Text, 'hamza57
TextBox3.Text.Trim(), 'hamza58
"", 'hamza59
"", 'hamza60
"", 'hamza61
TextBox11.Text.Trim(), 'hamza62
TextBox12.Text.Trim(), 'hamza63
"", 'hamza64
"", 'hamza65
"", 'hamza66
DataGridView1.Item(0, i).Value, 'hamza67
DataGridView1.Item(1, i).Value, 'hamza68
DataGridView1.Item(2, i).Value, 'hamza69
DataGridView1.Item(3, i).Value, 'hamza70
DataGridView1.Item(4, i).Value, 'hamza71
DataGridView1.Item(5, i).Value, 'hamza72
DataGridView1.Item(6, i).Value, 'hamza73
Label22.Text, 'hamza74
Label15.Text, 'hamza75
0, 'hamza76
0, 'hamza77
Label46.Text,
Label13.Text,
Label10.Text,
Label12.Text,
Label17.Text,
Label16.Text,
Label18.Text,
Label20.Text,
ToolStripLabel3.Text,
         "", "", "", "", "", "", "", "", "", "",
         "", "", "", "", "", "", "", "", "", "",
         "", "", "", "", "", "", "", "", "", "",
         "", "", "", "", "", "", "", "", "", "",
         "", "", "", "", "", "", "", "", "", "",
         "", "", "", "", "", "", "", "", "", "",
         "", "", "", "")

                End If

            Next


            ' Indirect-cost rows from DataGridView3. The bound is inclusive, so cr13 must not
            ' exceed the grid's last row index.
            For i = 0 To cr13

                If kk3 = 0 Then

                    ' Column layout for these rows: column 2 is written to both hamza65 and
                    ' hamza72, column 0 to hamza71, column 1 to hamza69, and columns 3 and 4 to
                    ' hamza66 and hamza67. hamza68 always holds the fixed indirect-cost label, and
                    ' hamza70 and hamza73 are empty. This layout differs from the item rows, so it
                    ' cannot be copied from them.
                    Insert_record_caltevik("caltevik",
      data_row.Item("hamza1"), 'hamza1
data_row.Item("hamza2"), 'hamza2
data_row.Item("hamza3"), 'hamza3
data_row.Item("hamza4"), 'hamza4
data_row.Item("hamza5"), 'hamza5
data_row.Item("hamza6"), 'hamza6
data_row.Item("hamza7"), 'hamza7
data_row.Item("hamza8"), 'hamza8
data_row.Item("hamza9"), 'hamza9
data_row.Item("hamza10"), 'hamza10
data_row.Item("hamza11"), 'hamza11
data_row.Item("hamza12"), 'hamza12
data_row.Item("hamza13"), 'hamza13
data_row.Item("hamza14"), 'hamza14
data_row.Item("hamza15"), 'hamza15
data_row.Item("hamza16"), 'hamza16
data_row.Item("hamza17"), 'hamza17
data_row.Item("hamza18"), 'hamza18
data_row.Item("hamza19"), 'hamza19
data_row.Item("hamza20"), 'hamza20
data_row.Item("hamza21"), 'hamza21
data_row.Item("hamza22"), 'hamza22
data_row.Item("hamza23"), 'hamza23
data_row.Item("hamza24"), 'hamza24
data_row.Item("hamza25"), 'hamza25
data_row.Item("hamza26"), 'hamza26
data_row.Item("hamza27"), 'hamza27
data_row.Item("hamza28"), 'hamza28
data_row.Item("hamza29"), 'hamza29
data_row.Item("hamza30"), 'hamza30
data_row.Item("hamza31"), 'hamza31
data_row.Item("hamza32"), 'hamza32
data_row.Item("hamza33"), 'hamza33
data_row.Item("hamza34"), 'hamza34
data_row.Item("hamza35"), 'hamza35
data_row.Item("hamza36"), 'hamza36
data_row.Item("hamza37"), 'hamza37
data_row.Item("hamza38"), 'hamza38
data_row.Item("hamza39"), 'hamza39
tarkhname, 'hamza40
data_row.Item("hamza41"), 'hamza41
data_row.Item("hamza42"), 'hamza42
data_row.Item("hamza43"), 'hamza43
data_row.Item("hamza44"), 'hamza44
data_row.Item("hamza45"), 'hamza45
data_row.Item("hamza46"), 'hamza46
data_row.Item("hamza47"), 'hamza47
data_row.Item("hamza48"), 'hamza48
data_row.Item("hamza49"), 'hamza49
data_row.Item("hamza50"), 'hamza50
mzm, 'hamza51
now_number_bill, 'hamza52
TextBox1.Text.Trim(), 'hamza53
TextBox2.Text.Trim(), 'hamza54
tarek1, 'hamza55
ComboBox1.Text, 'hamza56
ComboBox2.Text, 'hamza57
TextBox3.Text.Trim(), 'hamza58
"", 'hamza59
"", 'hamza60
"", 'hamza61
TextBox11.Text.Trim(), 'hamza62
TextBox12.Text.Trim(), 'hamza63
"", 'hamza64
DataGridView3.Item(2, i).Value, 'hamza65
DataGridView3.Item(3, i).Value, 'hamza66
DataGridView3.Item(4, i).Value, 'hamza67
"كلف صناعية غير مباشرة", 'hamza68
DataGridView3.Item(1, i).Value, 'hamza69
"", 'hamza70
DataGridView3.Item(0, i).Value, 'hamza71
DataGridView3.Item(2, i).Value, 'hamza72
"", 'hamza73
Label22.Text, 'hamza74
Label15.Text, 'hamza75
0, 'hamza76
0, 'hamza77
Label46.Text,
Label13.Text,
Label10.Text,
Label12.Text,
Label17.Text,
Label16.Text,
Label18.Text,
Label20.Text,
ToolStripLabel3.Text,
         "", "", "", "", "", "", "", "", "", "",
         "", "", "", "", "", "", "", "", "", "",
         "", "", "", "", "", "", "", "", "", "",
         "", "", "", "", "", "", "", "", "", "",
         "", "", "", "", "", "", "", "", "", "",
         "", "", "", "", "", "", "", "", "", "",
         "", "", "", "")

                Else


                    ' Same indirect-cost row without the hamzatt columns. Keep the column layout
                    ' identical to the call above.
                    Insert_record_caltevik("caltevik",
       "", 'hamza1
"", 'hamza2
"", 'hamza3
"", 'hamza4
"", 'hamza5
"", 'hamza6
"", 'hamza7
"", 'hamza8
"", 'hamza9
"", 'hamza10
"", 'hamza11
"", 'hamza12
"", 'hamza13
"", 'hamza14
"", 'hamza15
"", 'hamza16
"", 'hamza17
"", 'hamza18
"", 'hamza19
"", 'hamza20
"", 'hamza21
"", 'hamza22
"", 'hamza23
"", 'hamza24
"", 'hamza25
"", 'hamza26
"", 'hamza27
"", 'hamza28
"", 'hamza29
"", 'hamza30
"", 'hamza31
"", 'hamza32
"", 'hamza33
"", 'hamza34
"", 'hamza35
"", 'hamza36
"", 'hamza37
"", 'hamza38
"", 'hamza39
tarkhname, 'hamza40
"", 'hamza41
"", 'hamza42
"", 'hamza43
"", 'hamza44
"", 'hamza45
"", 'hamza46
"", 'hamza47
"", 'hamza48
"", 'hamza49
"", 'hamza50
mzm, 'hamza51
now_number_bill, 'hamza52
TextBox1.Text.Trim(), 'hamza53
TextBox2.Text.Trim(), 'hamza54
tarek1, 'hamza55
ComboBox1.Text, 'hamza56
ComboBox2.Text, 'hamza57
TextBox3.Text.Trim(), 'hamza58
"", 'hamza59
"", 'hamza60
"", 'hamza61
TextBox11.Text.Trim(), 'hamza62
TextBox12.Text.Trim(), 'hamza63
"", 'hamza64
DataGridView3.Item(2, i).Value, 'hamza65
DataGridView3.Item(3, i).Value, 'hamza66
DataGridView3.Item(4, i).Value, 'hamza67
"كلف صناعية غير مباشرة", 'hamza68
DataGridView3.Item(1, i).Value, 'hamza69
"", 'hamza70
DataGridView3.Item(0, i).Value, 'hamza71
DataGridView3.Item(2, i).Value, 'hamza72
"", 'hamza73
Label22.Text, 'hamza74
Label15.Text, 'hamza75
0, 'hamza76
0, 'hamza77
Label46.Text,
Label13.Text,
Label10.Text,
Label12.Text,
Label17.Text,
Label16.Text,
Label18.Text,
Label20.Text,
ToolStripLabel3.Text,
         "", "", "", "", "", "", "", "", "", "",
         "", "", "", "", "", "", "", "", "", "",
         "", "", "", "", "", "", "", "", "", "",
         "", "", "", "", "", "", "", "", "", "",
         "", "", "", "", "", "", "", "", "", "",
         "", "", "", "", "", "", "", "", "", "",
         "", "", "", "")

                End If

            Next

            ' Totals row, written once after the cost rows. hamza64 carries Label10 and hamza66
            ' carries TextBox2, while hamza65 and hamza67–hamza73 are empty.
            If kk3 = 0 Then

                Insert_record_caltevik("caltevik",
      data_row.Item("hamza1"), 'hamza1
data_row.Item("hamza2"), 'hamza2
data_row.Item("hamza3"), 'hamza3
data_row.Item("hamza4"), 'hamza4
data_row.Item("hamza5"), 'hamza5
data_row.Item("hamza6"), 'hamza6
data_row.Item("hamza7"), 'hamza7
data_row.Item("hamza8"), 'hamza8
data_row.Item("hamza9"), 'hamza9
data_row.Item("hamza10"), 'hamza10
data_row.Item("hamza11"), 'hamza11
data_row.Item("hamza12"), 'hamza12
data_row.Item("hamza13"), 'hamza13
data_row.Item("hamza14"), 'hamza14
data_row.Item("hamza15"), 'hamza15
data_row.Item("hamza16"), 'hamza16
data_row.Item("hamza17"), 'hamza17
data_row.Item("hamza18"), 'hamza18
data_row.Item("hamza19"), 'hamza19
data_row.Item("hamza20"), 'hamza20
data_row.Item("hamza21"), 'hamza21
data_row.Item("hamza22"), 'hamza22
data_row.Item("hamza23"), 'hamza23
data_row.Item("hamza24"), 'hamza24
data_row.Item("hamza25"), 'hamza25
data_row.Item("hamza26"), 'hamza26
data_row.Item("hamza27"), 'hamza27
data_row.Item("hamza28"), 'hamza28
data_row.Item("hamza29"), 'hamza29
data_row.Item("hamza30"), 'hamza30
data_row.Item("hamza31"), 'hamza31
data_row.Item("hamza32"), 'hamza32
data_row.Item("hamza33"), 'hamza33
data_row.Item("hamza34"), 'hamza34
data_row.Item("hamza35"), 'hamza35
data_row.Item("hamza36"), 'hamza36
data_row.Item("hamza37"), 'hamza37
data_row.Item("hamza38"), 'hamza38
data_row.Item("hamza39"), 'hamza39
tarkhname, 'hamza40
data_row.Item("hamza41"), 'hamza41
data_row.Item("hamza42"), 'hamza42
data_row.Item("hamza43"), 'hamza43
data_row.Item("hamza44"), 'hamza44
data_row.Item("hamza45"), 'hamza45
data_row.Item("hamza46"), 'hamza46
data_row.Item("hamza47"), 'hamza47
data_row.Item("hamza48"), 'hamza48
data_row.Item("hamza49"), 'hamza49
data_row.Item("hamza50"), 'hamza50
mzm, 'hamza51
now_number_bill, 'hamza52
TextBox1.Text.Trim(), 'hamza53
TextBox2.Text.Trim(), 'hamza54
tarek1, 'hamza55
ComboBox1.Text, 'hamza56
ComboBox2.Text, 'hamza57
TextBox3.Text.Trim(), 'hamza58
"", 'hamza59
"", 'hamza60
"", 'hamza61
TextBox11.Text.Trim(), 'hamza62
TextBox12.Text.Trim(), 'hamza63
Label10.Text, 'hamza64
"", 'hamza65
TextBox2.Text.Trim(), 'hamza66
"", 'hamza67
"", 'hamza68
"", 'hamza69
"", 'hamza70
"", 'hamza71
"", 'hamza72
"", 'hamza73
Label22.Text, 'hamza74
Label15.Text, 'hamza75
0, 'hamza76
0, 'hamza77
Label46.Text,
Label13.Text,
Label10.Text,
Label12.Text,
Label17.Text,
Label16.Text,
Label18.Text,
Label20.Text,
ToolStripLabel3.Text,
         "", "", "", "", "", "", "", "", "", "",
         "", "", "", "", "", "", "", "", "", "",
         "", "", "", "", "", "", "", "", "", "",
         "", "", "", "", "", "", "", "", "", "",
         "", "", "", "", "", "", "", "", "", "",
         "", "", "", "", "", "", "", "", "", "",
         "", "", "", "")

            Else


                ' Same totals row without the hamzatt columns. Keep it in step with the call
                ' above.
                Insert_record_caltevik("caltevik",
       "", 'hamza1
"", 'hamza2
"", 'hamza3
"", 'hamza4
"", 'hamza5
"", 'hamza6
"", 'hamza7
"", 'hamza8
"", 'hamza9
"", 'hamza10
"", 'hamza11
"", 'hamza12
"", 'hamza13
"", 'hamza14
"", 'hamza15
"", 'hamza16
"", 'hamza17
"", 'hamza18
"", 'hamza19
"", 'hamza20
"", 'hamza21
"", 'hamza22
"", 'hamza23
"", 'hamza24
"", 'hamza25
"", 'hamza26
"", 'hamza27
"", 'hamza28
"", 'hamza29
"", 'hamza30
"", 'hamza31
"", 'hamza32
"", 'hamza33
"", 'hamza34
"", 'hamza35
"", 'hamza36
"", 'hamza37
"", 'hamza38
"", 'hamza39
tarkhname, 'hamza40
"", 'hamza41
"", 'hamza42
"", 'hamza43
"", 'hamza44
"", 'hamza45
"", 'hamza46
"", 'hamza47
"", 'hamza48
"", 'hamza49
"", 'hamza50
mzm, 'hamza51
now_number_bill, 'hamza52
TextBox1.Text.Trim(), 'hamza53
TextBox2.Text.Trim(), 'hamza54
tarek1, 'hamza55
ComboBox1.Text, 'hamza56
ComboBox2.Text, 'hamza57
TextBox3.Text.Trim(), 'hamza58
"", 'hamza59
"", 'hamza60
"", 'hamza61
TextBox11.Text.Trim(), 'hamza62
TextBox12.Text.Trim(), 'hamza63
Label10.Text, 'hamza64
"", 'hamza65
TextBox2.Text.Trim(), 'hamza66
"", 'hamza67
"", 'hamza68
"", 'hamza69
"", 'hamza70
"", 'hamza71
"", 'hamza72
"", 'hamza73
Label22.Text, 'hamza74
Label15.Text, 'hamza75
0, 'hamza76
0, 'hamza77
Label46.Text,
Label13.Text,
Label10.Text,
Label12.Text,
Label17.Text,
Label16.Text,
Label18.Text,
Label20.Text,
ToolStripLabel3.Text,
         "", "", "", "", "", "", "", "", "", "",
         "", "", "", "", "", "", "", "", "", "",
         "", "", "", "", "", "", "", "", "", "",
         "", "", "", "", "", "", "", "", "", "",
         "", "", "", "", "", "", "", "", "", "",
         "", "", "", "", "", "", "", "", "", "",
         "", "", "", "")

            End If

            ' Output rows from DataGridView4. The bound is inclusive, so cr14 must not exceed the
            ' grid's last row index, and -1 writes no output rows.
            For i = 0 To cr14

                If kk3 = 0 Then

                    ' DataGridView4 columns 0–6 go to hamza67–hamza73, the same layout the item
                    ' rows use for DataGridView1.
                    Insert_record_caltevik("caltevik",
      data_row.Item("hamza1"), 'hamza1
data_row.Item("hamza2"), 'hamza2
data_row.Item("hamza3"), 'hamza3
data_row.Item("hamza4"), 'hamza4
data_row.Item("hamza5"), 'hamza5
data_row.Item("hamza6"), 'hamza6
data_row.Item("hamza7"), 'hamza7
data_row.Item("hamza8"), 'hamza8
data_row.Item("hamza9"), 'hamza9
data_row.Item("hamza10"), 'hamza10
data_row.Item("hamza11"), 'hamza11
data_row.Item("hamza12"), 'hamza12
data_row.Item("hamza13"), 'hamza13
data_row.Item("hamza14"), 'hamza14
data_row.Item("hamza15"), 'hamza15
data_row.Item("hamza16"), 'hamza16
data_row.Item("hamza17"), 'hamza17
data_row.Item("hamza18"), 'hamza18
data_row.Item("hamza19"), 'hamza19
data_row.Item("hamza20"), 'hamza20
data_row.Item("hamza21"), 'hamza21
data_row.Item("hamza22"), 'hamza22
data_row.Item("hamza23"), 'hamza23
data_row.Item("hamza24"), 'hamza24
data_row.Item("hamza25"), 'hamza25
data_row.Item("hamza26"), 'hamza26
data_row.Item("hamza27"), 'hamza27
data_row.Item("hamza28"), 'hamza28
data_row.Item("hamza29"), 'hamza29
data_row.Item("hamza30"), 'hamza30
data_row.Item("hamza31"), 'hamza31
data_row.Item("hamza32"), 'hamza32
data_row.Item("hamza33"), 'hamza33
data_row.Item("hamza34"), 'hamza34
data_row.Item("hamza35"), 'hamza35
data_row.Item("hamza36"), 'hamza36
data_row.Item("hamza37"), 'hamza37
data_row.Item("hamza38"), 'hamza38
data_row.Item("hamza39"), 'hamza39
tarkhname, 'hamza40
data_row.Item("hamza41"), 'hamza41
data_row.Item("hamza42"), 'hamza42
data_row.Item("hamza43"), 'hamza43
data_row.Item("hamza44"), 'hamza44
data_row.Item("hamza45"), 'hamza45
data_row.Item("hamza46"), 'hamza46
data_row.Item("hamza47"), 'hamza47
data_row.Item("hamza48"), 'hamza48
data_row.Item("hamza49"), 'hamza49
data_row.Item("hamza50"), 'hamza50
mzm, 'hamza51
now_number_bill, 'hamza52
TextBox1.Text.Trim(), 'hamza53
TextBox2.Text.Trim(), 'hamza54
tarek1, 'hamza55
ComboBox1.Text, 'hamza56
ComboBox2.Text, 'hamza57
TextBox3.Text.Trim(), 'hamza58
"", 'hamza59
"", 'hamza60
"", 'hamza61
TextBox11.Text.Trim(), 'hamza62
TextBox12.Text.Trim(), 'hamza63
"", 'hamza64
"", 'hamza65
"", 'hamza66
DataGridView4.Item(0, i).Value, 'hamza67
DataGridView4.Item(1, i).Value, 'hamza68
DataGridView4.Item(2, i).Value, 'hamza69
DataGridView4.Item(3, i).Value, 'hamza70
DataGridView4.Item(4, i).Value, 'hamza71
DataGridView4.Item(5, i).Value, 'hamza72
DataGridView4.Item(6, i).Value, 'hamza73
Label22.Text, 'hamza74
Label15.Text, 'hamza75
0, 'hamza76
0, 'hamza77
Label46.Text,
Label13.Text,
Label10.Text,
Label12.Text,
Label17.Text,
Label16.Text,
Label18.Text,
Label20.Text,
ToolStripLabel3.Text,
         "", "", "", "", "", "", "", "", "", "",
         "", "", "", "", "", "", "", "", "", "",
         "", "", "", "", "", "", "", "", "", "",
         "", "", "", "", "", "", "", "", "", "",
         "", "", "", "", "", "", "", "", "", "",
         "", "", "", "", "", "", "", "", "", "",
         "", "", "", "")

                Else


                    ' Same output row without the hamzatt columns. Keep it in step with the call
                    ' above.
                    Insert_record_caltevik("caltevik",
       "", 'hamza1
"", 'hamza2
"", 'hamza3
"", 'hamza4
"", 'hamza5
"", 'hamza6
"", 'hamza7
"", 'hamza8
"", 'hamza9
"", 'hamza10
"", 'hamza11
"", 'hamza12
"", 'hamza13
"", 'hamza14
"", 'hamza15
"", 'hamza16
"", 'hamza17
"", 'hamza18
"", 'hamza19
"", 'hamza20
"", 'hamza21
"", 'hamza22
"", 'hamza23
"", 'hamza24
"", 'hamza25
"", 'hamza26
"", 'hamza27
"", 'hamza28
"", 'hamza29
"", 'hamza30
"", 'hamza31
"", 'hamza32
"", 'hamza33
"", 'hamza34
"", 'hamza35
"", 'hamza36
"", 'hamza37
"", 'hamza38
"", 'hamza39
tarkhname, 'hamza40
"", 'hamza41
"", 'hamza42
"", 'hamza43
"", 'hamza44
"", 'hamza45
"", 'hamza46
"", 'hamza47
"", 'hamza48
"", 'hamza49
"", 'hamza50
mzm, 'hamza51
now_number_bill, 'hamza52
TextBox1.Text.Trim(), 'hamza53
TextBox2.Text.Trim(), 'hamza54
tarek1, 'hamza55
ComboBox1.Text, 'hamza56
ComboBox2.Text, 'hamza57
TextBox3.Text.Trim(), 'hamza58
"", 'hamza59
"", 'hamza60
"", 'hamza61
TextBox11.Text.Trim(), 'hamza62
TextBox12.Text.Trim(), 'hamza63
"", 'hamza64
"", 'hamza65
"", 'hamza66
DataGridView4.Item(0, i).Value, 'hamza67
DataGridView4.Item(1, i).Value, 'hamza68
DataGridView4.Item(2, i).Value, 'hamza69
DataGridView4.Item(3, i).Value, 'hamza70
DataGridView4.Item(4, i).Value, 'hamza71
DataGridView4.Item(5, i).Value, 'hamza72
DataGridView4.Item(6, i).Value, 'hamza73
Label22.Text, 'hamza74
Label15.Text, 'hamza75
0, 'hamza76
0, 'hamza77
Label46.Text,
Label13.Text,
Label10.Text,
Label12.Text,
Label17.Text,
Label16.Text,
Label18.Text,
Label20.Text,
ToolStripLabel3.Text,
         "", "", "", "", "", "", "", "", "", "",
         "", "", "", "", "", "", "", "", "", "",
         "", "", "", "", "", "", "", "", "", "",
         "", "", "", "", "", "", "", "", "", "",
         "", "", "", "", "", "", "", "", "", "",
         "", "", "", "", "", "", "", "", "", "",
         "", "", "", "")

                End If

            Next


            ' Runs only after every staging row has been written. It uses the same bill name as
            ' the hamzatt lookup at the top.
            r_print_photo("فاتورة تصنيع")

            ' lode_rep is assigned before the preview form is created. Form76 receives no other
            ' report name here.
            lode_rep = "Report141.rdlc"
            Dim frm As New Form76
            frm.Text = "معاينة فاتورة تصنيع"
            frm.Show()


        Catch ex As Exception

            ' Any failure from the grids, the query or an insert ends up here. Rows already
            ' inserted are not removed, and the preview is not opened. The delete at the top of
            ' the next print, keyed on the same hamza40 value, clears those rows.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2760")

        End Try
    End Sub
End Class
