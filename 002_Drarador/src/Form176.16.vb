' Fills this form's combo boxes and tool-strip lists from SQL Server tables through the connection
' string CSUD, and rechecks the store names in the grid. Each loader clears its lists, fills a new
' DataSet through a SqlDataAdapter and walks its rows from 0 to Count - 1. Several loaders fill
' two or three lists in the same loop, so equal indexes across those lists come from the same row.
' Most loaders share adapter, dataset, row and counter variables declared outside these methods,
' and the default selections come from values such as bas407, bas42, bas452 and bas453. A failed
' query shows a message box with a fixed code and is not rethrown.
Imports System.Data.SqlClient

Partial Public Class Form176
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Checks each grid row's Column11 store name against stores1, with one query per row.
    ''' </summary>
    Sub Chek_store()
        Dim selves As String
        Dim query As String
        Dim kk1 As Integer
        Dim Mydata_set As New DataSet
        Dim data_adapter As SqlDataAdapter
        ' The loop runs from 0 to cr11 inclusive, so cr11 must be at most the last grid row index.
        For j = "0" To cr11
            selves = DataGridView1.Rows(j).Cells("Column11").Value
            query = "select * from stores1 where sname = @sname "
            data_adapter = New SqlDataAdapter(query, Module1.CSUD)
            ' A Nothing cell value is sent as an empty string.
            data_adapter.SelectCommand.Parameters.AddWithValue("@sname", If(selves, ""))
            Mydata_set = New DataSet
            data_adapter.Fill(Mydata_set)
            ' kk1 is the match count minus one. It is -1 for no match, 0 for exactly one and 1 for
            ' two.
            kk1 = Mydata_set.Tables(0).Rows.Count - 1
            ' Any count other than exactly one replaces the cell with the store chosen in
            ' ComboBox2. With no match, kk1 is -1 and the name is replaced. With two matches, kk1
            ' is 1 and it is also replaced. With exactly one match the name is kept.
            If kk1 <> 0 Then
                DataGridView1.Rows(j).Cells("Column11").Value = ComboBox2.Text.Trim
            Else
                Dim res As Double = kk1
                Dim cry As Double = "0"
            End If
        Next
    End Sub

    Private Sub ToolStripButton5_Click(sender As Object, e As EventArgs) Handles ToolStripButton5.Click
        Me.Close()
    End Sub
    Sub Lode_comb()

        Try
            ComboBox7.Items.Clear()
            ComboBox8.Items.Clear()
            ' Only tree rows with aend '3' and cchek '0' are listed, in fraction order. Both combo
            ' boxes get the same acom values in the same order.
            strSQL1 = "select * from treetable where aend = '3' AND cchek ='0'  order by fraction "
            data_adapter2 = New SqlDataAdapter(strSQL1, CSUD)
            data_set2 = New DataSet
            data_adapter2.Fill(data_set2)
            kk1 = data_set2.Tables(0).Rows.Count - 1
            For i = 0 To kk1
                data_row = data_set2.Tables(0).Rows(i)
                ComboBox7.Items.Add(data_row("acom"))
                ComboBox8.Items.Add(data_row("acom"))
            Next
        Catch ex As Exception
            MsgBox(ex.Message, 48, "DorroRio - A2488")
        End Try
    End Sub 'تحميل قائمة الشجرة كومبوبوكس 

    Sub Lode_comb9()

        Try
            ComboBox9.Items.Clear()
            ComboBox10.Items.Clear()
            ComboBox14.Items.Clear()
            ' In SQL, AND binds tighter than OR. The filter keeps rows with aend 3 and cchek 0,
            ' plus rows with aend 1 and cchek 0 or 1.
            strSQL1 = "select * from treetable where aend = '3' AND cchek ='0' or aend = '1' AND cchek ='0' or aend = '1' AND cchek ='1' order by fraction "
            data_adapter2 = New SqlDataAdapter(strSQL1, CSUD)
            data_set2 = New DataSet
            data_adapter2.Fill(data_set2)
            kk1 = data_set2.Tables(0).Rows.Count - 1
            For i = 0 To kk1
                data_row = data_set2.Tables(0).Rows(i)
                ComboBox9.Items.Add(data_row("acom"))
                ComboBox10.Items.Add(data_row("acom"))
                ComboBox14.Items.Add(data_row("acom"))
            Next
        Catch ex As Exception
            MsgBox(ex.Message, 48, "DorroRio - A2555")
        End Try
    End Sub 'تحميل قائمة الشجرة كومبوبوكس 

    Sub Lode_comb3()

        Try
            ComboBox3.Items.Clear()
            ComboBox11.Items.Clear()

            strSQL = "select * from currency "
            data_adapter = New SqlDataAdapter(strSQL, Module1.CSUD)
            data_set = New DataSet
            data_adapter.Fill(data_set)
            kk = data_set.Tables(0).Rows.Count - 1
            For i As Integer = 0 To kk
                data_row = data_set.Tables(0).Rows(i)
                ' cname and unite are added in the same pass, so index n in ComboBox3 and index n
                ' in ComboBox11 come from the same currency row.
                ComboBox3.Items.Add(data_row("cname"))
                ComboBox11.Items.Add(data_row("unite"))
            Next
            ' bas407 takes priority when it is not empty. Otherwise bas42 supplies the default
            ' currency name.
            If bas407 = "" Then
                ComboBox3.Text = bas42
            Else
                ComboBox3.Text = bas407
            End If
        Catch ex As Exception
            MsgBox(ex.Message, 48, "DorroRio - A2489")
        End Try
    End Sub

    Sub ToolStripCombo2()
        Dim pp As String
        Try
            Me.ToolStripComboBox2.Items.Clear()
            Me.ToolStripComboBox4.Items.Clear()
            query13 = "select * from drarador026 "
            data_adapter13 = New SqlDataAdapter(query13, CSUD)
            data_set13 = New DataSet
            data_adapter13.Fill(data_set13)
            kk13 = data_set13.Tables(0).Rows.Count - 1

            For i As Integer = 0 To kk13

                data_row13 = data_set13.Tables(0).Rows(i)

                Me.ToolStripComboBox2.Items.Add(data_row13("taa01"))
                Me.ToolStripComboBox4.Items.Add(data_row13("taa02"))
                ' pp keeps the taa02 of the matching taa01 row. If several rows match, the last
                ' one wins.
                If data_row13("taa01") = bas452 Then pp = data_row13("taa02")
            Next
            ' The two tool-strip lists are only preselected when bas452 is set. ComboBox4 then
            ' shows the taa02 paired with it.
            If bas452 <> "" Then
                ToolStripComboBox2.Text = bas452
                ToolStripComboBox4.Text = pp
            End If
        Catch ex As Exception
            MsgBox(ex.Message, 48, "DorroRio - A3225")
        End Try
    End Sub 'تحميل قائمة المجموعات

    Sub Lode_comb5()

        Try
            ComboBox5.Items.Clear()
            strSQL1 = "select * from treetable1 where mchek ='3' order by mfraction asc"
            data_adapter2 = New SqlDataAdapter(strSQL1, CSUD)
            data_set1 = New DataSet
            data_adapter2.Fill(data_set1)
            kk1 = data_set1.Tables(0).Rows.Count - 1
            ' A blank first entry lets the user pick no group. It also shifts each mcom item one
            ' index above its row index.
            ComboBox5.Items.Add(" ")
            For i = 0 To kk1
                data_row1 = data_set1.Tables(0).Rows(i)
                ComboBox5.Items.Add(data_row1("mcom"))
            Next
        Catch ex As Exception
            MsgBox(ex.Message, 48, "DorroRio - A1124")
        End Try
    End Sub 'تحميل قائمة الشجرة كومبوبوكس 

    Sub Lode_comb2()


        Try
            ComboBox2.Items.Clear()
            ComboBox13.Items.Clear()

            strSQL2 = "select * from stores1 order by sdef asc"
            data_adapter2 = New SqlDataAdapter(strSQL2, CSUD)
            data_set2 = New DataSet
            data_adapter2.Fill(data_set2)
            kk2 = data_set2.Tables(0).Rows.Count - 1
            ' With no stores defined, the user is told to define stores. The form then closes,
            ' stor is set to "1", Form62 opens and loading stops.
            If kk2 < 0 Then
                MsgBox("عذراً يجب تعريف مستودعات ", MsgBoxStyle.Information Or MsgBoxStyle.MsgBoxRight, "تنبيه")

                Dim frm = New Form62
                Me.Close()
                stor = "1"
                frm.Show()
                Exit Sub
            End If

            For i = 0 To kk2
                data_row2 = data_set2.Tables(0).Rows(i)
                ComboBox2.Items.Add(data_row2("sname"))
                ComboBox13.Items.Add(data_row2("sname1"))
            Next
            ' Rows are ordered by sdef ascending, so the default is the last row, the one with the
            ' highest sdef.
            data_row2 = data_set2.Tables(0).Rows(kk2)
            selp1 = data_row2("sname")
            If bas453 = Nothing OrElse bas453.Trim = "" Then
                ComboBox2.Text = selp1
                ComboBox13.Text = data_row2("sname1")
            Else
                ComboBox2.Text = bas453
                strSQL2 = "select * from stores1 where sname = @sname"
                data_adapter2 = New SqlDataAdapter(strSQL2, CSUD)
                data_adapter2.SelectCommand.Parameters.AddWithValue("@sname", bas453)
                data_set2 = New DataSet
                data_adapter2.Fill(data_set2)
                ' ComboBox13 gets sname1 only when exactly one store has that name. The string "0"
                ' is converted for the comparison with the integer.
                kk2 = data_set2.Tables(0).Rows.Count - 1
                If kk2 = "0" Then
                    data_row2 = data_set2.Tables(0).Rows(kk2)
                    ComboBox13.Text = data_row2("sname1")
                End If


            End If
        Catch ex As Exception
            MsgBox(ex.Message, 48, "DorroRio - A2492")
        End Try
    End Sub 'تحميل المستودع

    Sub Lode_comb19()

        Try
            ComboBox19.Items.Clear()
            ComboBox20.Items.Clear()

            strSQL2 = "select * from mklfa where mklfa8 =1 order by mklfa2 asc"
            data_adapter2 = New SqlDataAdapter(strSQL2, CSUD)
            data_set2 = New DataSet
            data_adapter2.Fill(data_set2)
            kk2 = data_set2.Tables(0).Rows.Count - 1
            For ii = 0 To kk2
                data_row2 = data_set2.Tables(0).Rows(ii)
                ' The blank entry is added inside the loop at the first row. An empty result
                ' therefore leaves both lists with no entries at all.
                If ii = 0 Then
                    ComboBox19.Items.Add("")
                    ComboBox20.Items.Add("")
                End If
                ComboBox19.Items.Add(data_row2("mklfa2"))
                ComboBox20.Items.Add(data_row2("mklfa10"))
            Next
        Catch ex As Exception
            MsgBox(ex.Message, 48, "DorroRio - A2490")
        End Try
    End Sub

    Sub Lode_comb20()

        Try
            ToolStripComboBox3.Items.Clear()

            ' Only agents (agent = '1') are listed. Their taa82 must equal reselbox, the literal
            ' 'كل الفروع', or an empty string. A Nothing reselbox is sent as an empty string.
            strSQL4 = "select * from employee where taa82 = @taa82 and agent = '1' or taa82 ='كل الفروع' and agent = '1' or taa82 ='' and agent = '1' "
            data_adapter4 = New SqlDataAdapter(strSQL4, CSUD)
            data_adapter4.SelectCommand.Parameters.AddWithValue("@taa82", If(reselbox, ""))
            data_set4 = New DataSet
            data_adapter4.Fill(data_set4)
            kk4 = data_set4.Tables(0).Rows.Count - 1
            For ii = 0 To kk4
                data_row4 = data_set4.Tables(0).Rows(ii)
                ' As in Lode_comb19, a leading blank choice appears only when at least one
                ' employee matches.
                If ii = 0 Then
                    ToolStripComboBox3.Items.Add("")
                End If
                ToolStripComboBox3.Items.Add(data_row4("ename"))
            Next
        Catch ex As Exception
            MsgBox(ex.Message, 48, "DorroRio - A2491")
        End Try
    End Sub
End Class
