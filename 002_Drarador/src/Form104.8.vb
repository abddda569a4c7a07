Imports System.Data.SqlClient

Partial Public Class Form104
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The card's fields by column name, the same pairs ListView1_SelectedIndexChanged reads
    ''' back: names, codes and barcodes, units and factors, the price tiers, limits and notes.
    ''' </summary>
    Private Function card_values() As Dictionary(Of String, String)
        Dim v As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)
        v("mnumber") = TextBox12.Text.Trim : v("mname") = TextBox11.Text.Trim : v("trem1") = TextBox57.Text.Trim
        v("mprime") = TextBox9.Text.Trim : v("unite1") = ComboBox3.Text.Trim : v("trem8") = ComboBox8.Text
        v("last_mer") = ComboBox10.Text : v("trem26") = ComboBox2.Text : v("trem27") = ComboBox9.Text.Trim
        v("trem28") = ComboBox5.Text : v("trem29") = TextBox28.Text.Trim
        v("pricing") = If(RadioButton5.Checked, "1", "0")
        Dim tiers() As TextBox = {TextBox46, TextBox53, TextBox45, TextBox27, TextBox24, TextBox23, TextBox64, TextBox65, TextBox63, TextBox62, TextBox61, TextBox60}
        For n As Integer = 0 To tiers.Length - 1
            v("trem" & (12 + n)) = CStr(Val(tiers(n).Text))
        Next
        v("pro1") = CStr(Val(TextBox3.Text)) : v("pro2") = CStr(Val(TextBox10.Text)) : v("trem7") = CStr(Val(TextBox58.Text))
        v("pro3") = CStr(Val(TextBox2.Text)) : v("pro4") = CStr(Val(TextBox8.Text)) : v("pro5") = CStr(Val(TextBox7.Text))
        v("pro6") = CStr(Val(TextBox6.Text)) : v("discount") = CStr(Val(TextBox44.Text))
        v("unite2") = ComboBox1.Text.Trim : v("unite3") = ComboBox4.Text.Trim
        v("sub1") = CStr(Val(TextBox14.Text)) : v("sub2") = CStr(Val(TextBox15.Text))
        v("ulimit") = TextBox1.Text.Trim : v("llimit") = TextBox13.Text.Trim
        v("trem10") = TextBox21.Text.Trim : v("trem11") = TextBox17.Text.Trim
        v("mod") = TextBox47.Text.Trim : v("size") = TextBox48.Text.Trim : v("color") = TextBox49.Text.Trim
        v("from_in") = TextBox50.Text.Trim : v("trem24") = TextBox66.Text.Trim : v("shr") = TextBox51.Text.Trim : v("note") = TextBox52.Text.Trim
        ' The list groups cards by trem25, the parent group; trem2 is the search text built in
        ' ToolStripButton2 (en_mcom).
        v("trem25") = TextBox9.Text.Trim : v("trem2") = en_mcom
        Return v
    End Function

    ''' <summary>
    ''' Adds the card. "إضافة بقائمة التأكيد" keeps it in the confirmation list (drarador019);
    ''' otherwise it becomes an item of treetable1 ("name  -code" as mcom, as the item import
    ''' builds it, the group number and depth from sfraction, trem3 the next serial number) with
    ''' its own movement table, and leaves the confirmation list.
    ''' </summary>
    Sub sav()
        Dim v As Dictionary(Of String, String) = card_values()
        If ComboBox2.Text = "إضافة بقائمة التأكيد" Then
            insert_named("drarador019", v)
            Exit Sub
        End If
        Dim mcom As String = TextBox11.Text.Trim & "  " & "-" & TextBox12.Text.Trim
        Dim ds As New DataSet
        Dim da As New SqlDataAdapter("select * from treetable1 order by trem3", CSUD)
        da.Fill(ds)
        Dim krm As Integer = 1
        If ds.Tables(0).Rows.Count > 0 Then krm = Val(ds.Tables(0).Rows(ds.Tables(0).Rows.Count - 1)("trem3").ToString) + 1
        v("mcom") = mcom : v("mchek") = "1" : v("mfraction") = des : v("flength") = CStr(level1) : v("trem3") = CStr(krm)
        Dim tb As String = Modify_table(mcom)
        tb = Modify_table(tb)
        tb = Modify_table(tb)
        insert_table(tb)
        insert_named("treetable1", v)
        delet_record4("drarador019", "mnumber", TextBox12.Text.Trim)
    End Sub

    ''' <summary>
    ''' Writes the card back over its row of the confirmation list (serial se).
    ''' </summary>
    Sub upda()
        Dim v As Dictionary(Of String, String) = card_values()
        Dim sets As New List(Of String)
        Dim cmd As New SqlCommand()
        Dim n As Integer = 0
        For Each k As String In v.Keys
            sets.Add("[" & k & "] = @p" & n)
            cmd.Parameters.AddWithValue("@p" & n, If(v(k), ""))
            n += 1
        Next
        cmd.Parameters.AddWithValue("@se", CStr(se))
        cmd.CommandText = "update drarador019 set " & String.Join(",", sets) & " where serial = @se"
        cmd.Connection = New SqlConnection(CSUD)
        Try
            cmd.Connection.Open()
            cmd.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2779")
        Finally
            cmd.Connection.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Inserts one row into table_name naming every column the table has (read from an empty
    ''' select): the given values by name, an empty text for the rest, so no column is left NULL.
    ''' </summary>
    Private Sub insert_named(table_name As String, v As Dictionary(Of String, String))
        Dim dt As New DataTable
        Dim da As New SqlDataAdapter("select * from " & table_name & " where 1 = 0", CSUD)
        da.Fill(dt)
        Dim cols As New List(Of String)
        Dim pars As New List(Of String)
        Dim cmd As New SqlCommand()
        For Each c As DataColumn In dt.Columns
            If c.ColumnName.ToLower = "serial" Then Continue For
            cols.Add("[" & c.ColumnName & "]")
            pars.Add("@p" & pars.Count)
            Dim val As String = ""
            If v.ContainsKey(c.ColumnName) Then val = If(v(c.ColumnName), "")
            cmd.Parameters.AddWithValue(pars(pars.Count - 1), val)
        Next
        cmd.CommandText = "insert into " & table_name & " (" & String.Join(",", cols) & ") values (" & String.Join(",", pars) & ")"
        cmd.Connection = New SqlConnection(CSUD)
        Try
            cmd.Connection.Open()
            cmd.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1439")
        Finally
            cmd.Connection.Close()
        End Try
    End Sub
End Class
