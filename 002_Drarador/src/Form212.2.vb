' Load handler that first checks the user's rights, closing the form when ugs is "0". Otherwise it
' logs the opening, styles the toolbar and shows or hides three panels. It then fills four combo
' boxes from queries on CSUD, using module-level adapters, datasets and counters that later steps
' reuse and overwrite. The handler ends by calling load_view and ToolStripButton1_Click.
Imports System.Data.SqlClient
Partial Public Class Form212
    Inherits System.Windows.Forms.Form

    Private Sub Form212_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            If ugs = "0" Then
                MsgBox("عذراً أنت لا تملك صلاحية الدخول إلى إدارة المستخدمين", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
                ' Close does not end the handler, so Exit Sub is what stops the logging and
                ' loading below.
                Me.Close()
                Exit Sub
            End If

            ' Logs the opening with the date as yyyy/MM/dd, a 12-hour time and a 24-hour time. For
            ' example, 14:05 is passed as "02:05 PM" and "14:05", and empty strings are passed for
            ' the remaining arguments.
            Insert_record_user("libraa21", 1, Format(Now, "yyyy/MM/dd"), Format(Now, "hh:mm tt"), Format(Now, "HH:mm"), user_name, "دخول", "Open", "إدارة المستخدمين", "Manage Users", reselw, rsbar, "", Drarador_PC_Name, Drarador_IP_Address, tarkhname, "", "", "", "", "", "", "", "", "", "")

            ToolStrip1.Renderer = New ToolStripProfessionalRenderer(mnuColoring)

            ToolStripLabel1.Text = comp_name

            ' The three panels are shown only when ttranim is exactly "rr".
            If ttranim = "rr" Then
                Panel1.Visible = True
                Panel10.Visible = True
                Panel11.Visible = True
            Else
                Panel1.Visible = False
                Panel10.Visible = False
                Panel11.Visible = False
            End If

            ComboBox2.Items.Clear()
            query13 = "select * from drarador026 "
            data_adapter13 = New SqlClient.SqlDataAdapter(query13, CSUD)
            data_set13 = New System.Data.DataSet
            data_adapter13.Fill(data_set13)
            ' kk13 is the last row index, so an empty table gives -1 and the loop below runs zero
            ' times.
            kk13 = data_set13.Tables(0).Rows.Count - 1
            Dim tmp4513 As Integer
            For tmp4513 = System.Convert.ToInt32("0") To kk13
                data_row13 = data_set13.Tables(0).Rows(tmp4513)
                ComboBox2.Items.Add(data_row13.Item("taa01"))
            Next

            ' The first group is selected when drarador026 has at least one row. With none, the
            ' text is left empty and the steps after this line still run.
            If ComboBox2.Items.Count > 0 Then
                ComboBox2.Text = CStr(ComboBox2.Items.Item(0))
            End If


            ComboBox1.Items.Clear()
            strSQL1 = "select * from employee where agent = '1' "
            data_adapter1 = New SqlClient.SqlDataAdapter(strSQL1, CSUD)
            data_set1 = New System.Data.DataSet
            data_adapter1.Fill(data_set1)
            kk1 = data_set1.Tables(0).Rows.Count - 1
            Dim tmp4517 As Integer
            For tmp4517 = System.Convert.ToInt32("0") To kk1
                data_row1 = data_set1.Tables(0).Rows(tmp4517)
                ' A blank entry goes in before the first employee, so an empty result leaves
                ' ComboBox1 with no items at all.
                If tmp4517 = "0" Then
                    ComboBox1.Items.Add("")
                End If
                ComboBox1.Items.Add(data_row1.Item("ename"))
            Next


            ComboBox3.Items.Clear()
            strSQL2 = "select * from stores1 order by sdef asc"
            data_adapter2 = New SqlClient.SqlDataAdapter(strSQL2, CSUD)
            data_set2 = New System.Data.DataSet
            data_adapter2.Fill(data_set2)
            kk2 = data_set2.Tables(0).Rows.Count - 1
            ' The "all stores" entry is added at index 0 only when at least one store row exists.
            If kk2 >= "0" Then
                For i = System.Convert.ToInt32("0") To kk2
                    data_row2 = data_set2.Tables(0).Rows(i)
                    If i = "0" Then
                        ComboBox3.Items.Add("كل المستودعات")
                    End If
                    ComboBox3.Items.Add(data_row2.Item("sname"))
                Next
            End If
            ComboBox3.Text = "كل المستودعات"



            ComboBox5.Items.Clear()
            ' This reuses strSQL2, data_adapter2, data_set2 and kk2 from the stores query, which
            ' overwrites the stores data.
            strSQL2 = "select * from drarador026 "
            data_adapter2 = New SqlClient.SqlDataAdapter(strSQL2, CSUD)
            data_set2 = New System.Data.DataSet
            data_adapter2.Fill(data_set2)
            kk2 = data_set2.Tables(0).Rows.Count - 1
            Dim tmp4523 As Integer
            For tmp4523 = System.Convert.ToInt32("0") To kk2
                data_row2 = data_set2.Tables(0).Rows(tmp4523)
                If tmp4523 = "0" Then
                    ComboBox5.Items.Add("عرض الكل")
                End If
                ComboBox5.Items.Add(data_row2.Item("taa01"))
            Next
            ComboBox5.Text = "عرض الكل"




            ' Both calls run only after all four lists are filled and their defaults are set.
            ' ToolStripButton1_Click receives the load event's sender and e.
            load_view()

            ToolStripButton1_Click(sender, e)


        Catch ex As Exception
            ' Any exception skips the remaining steps and shows its message, and the form stays
            ' open.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4643")
        End Try
    End Sub

End Class
