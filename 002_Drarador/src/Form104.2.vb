' Loads lookup lists and a record list from the database into this form, using the form-level CSUD
' with SqlDataAdapter for every query. On load, la_aco fills ComboBox10 and may preselect a value,
' and lod_co fills the toolbar filter combo with distinct trem25 values after a show-all entry.
' The load handler then shows or hides three label/control pairs by bas28, may lock ComboBox2 by
' ucbop, and runs the ToolStripButton3 click handler. lod_lisv redraws ListView1 for the chosen
' filter. The adapters, datasets, rows and counters are form fields, so each query overwrites what
' the previous one left in them.
Imports System.Data.SqlClient
Partial Public Class Form104
    Inherits System.Windows.Forms.Form

    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label95 As System.Windows.Forms.Label
    Friend WithEvents TextBox57 As System.Windows.Forms.TextBox
    Friend WithEvents Label163 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents ComboBox2 As System.Windows.Forms.ComboBox
    Friend WithEvents ToolStripButton1 As System.Windows.Forms.ToolStripButton
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents ToolStrip2 As System.Windows.Forms.ToolStrip
    Friend WithEvents ToolStripLabel1 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents ToolStripComboBox1 As System.Windows.Forms.ToolStripComboBox
    Friend WithEvents ToolStripLabel2 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents ToolStripLabel3 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents ColumnHeader4 As System.Windows.Forms.ColumnHeader
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents ColumnHeader5 As System.Windows.Forms.ColumnHeader
    Friend WithEvents TextBox28 As System.Windows.Forms.TextBox
    Friend WithEvents ComboBox9 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox5 As System.Windows.Forms.ComboBox
    Friend WithEvents Label106 As System.Windows.Forms.Label
    Friend WithEvents Label107 As System.Windows.Forms.Label
    Friend WithEvents Label108 As System.Windows.Forms.Label

#Region "اغلاق النافذة"
    ''' <summary>
    ''' Any exception raised while closing is caught and discarded, so the user sees no message.
    ''' </summary>
    Private Sub ToolStripButton5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton5.Click
        Try
            Me.Close()
        Catch ex As Exception

        End Try
    End Sub
#End Region
#Region "لود مستخدم"
    ''' <summary>
    ''' These fields are shared by several methods. For example, data_adapter22, data_row22 and
    ''' strSQL22 are reused by both la_aco and lod_lisv, so the values left by one call do not
    ''' survive the next.
    ''' </summary>
    Dim data_adapter22 As SqlDataAdapter
    Dim data_adapter21 As SqlDataAdapter
    Dim data_adapter2 As SqlDataAdapter

    Dim data_row22, data_row21, data_row2 As DataRow

    Dim kk22, kk2 As Integer
    Dim strSQL22, strSQL21, strSQL2 As String
    ''' <summary>
    ''' skk and the kk fields hold the last row index (row count minus one), so an empty result
    ''' gives -1 and the For loops that use them run zero times.
    ''' </summary>
    Dim skk As Integer
    Dim nt As String

    ''' <summary>
    ''' Fills ComboBox10 with the acom value of every treetable row whose aend is '3'. It then reads
    ''' the treetable1 rows with mchek = 1; when exactly one such row exists, its last_mer value
    ''' becomes the combo's text.
    ''' </summary>
    Private Sub la_aco()
        Try
            ComboBox10.Items.Clear()
            strSQL21 = "select * from treetable where aend ='3' "


            data_adapter21 = New SqlDataAdapter(strSQL21, CSUD)
            data_set21 = New DataSet
            data_adapter21.Fill(data_set21)
            skk = data_set21.Tables(0).Rows.Count - 1
            ' When treetable has no matching rows, the method returns here, so the treetable1
            ' lookup never runs and ComboBox10 stays empty.
            If (skk < 0) Then
                Exit Sub
            End If
            For i As Integer = 0 To skk
                data_row21 = data_set21.Tables(0).Rows(i)
                ComboBox10.Items.Add(data_row21("acom"))
            Next
            strSQL22 = "select * from treetable1 where mchek = 1"
            data_adapter22 = New SqlDataAdapter(strSQL22, CSUD)
            data_set22 = New DataSet
            data_adapter22.Fill(data_set22)
            skk = data_set22.Tables(0).Rows.Count - 1
            ' skk = 0 means exactly one flagged row. If there are zero rows (-1) or two or more,
            ' the Else branch runs instead and no text is preselected.
            If (skk = 0) Then
                data_row22 = data_set22.Tables(0).Rows(skk)
                ComboBox10.Text = data_row22("last_mer")
            Else
                ' Runs only when the flagged-row count is not exactly one. The list is cleared
                ' first, so its units replace the ones already loaded above.
                ComboBox10.Items.Clear()
                strSQL22 = "select * from treetable where aend ='3' "
                data_adapter22 = New SqlDataAdapter(strSQL22, CSUD)
                data_set22 = New DataSet
                data_adapter22.Fill(data_set22)
                skk = data_set22.Tables(0).Rows.Count - 1
                If (skk < 0) Then
                    Exit Sub
                End If
                For i As Integer = 0 To skk
                    data_row22 = data_set22.Tables(0).Rows(i)
                    ComboBox10.Items.Add(data_row22("acom"))
                Next
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2433")
        End Try
    End Sub

    ''' <summary>
    ''' Returns "int" when t1 is exactly one of the single characters "0" to "9", and returns "st"
    ''' for anything else. For example, "7" gives "int", while "12", "a" or "" give "st". The result
    ''' is also kept in the form field nt.
    ''' </summary>
    Public Function cutnum(ByVal t1 As String)

        If t1 = "0" Then nt = "int"
        If t1 = "1" Then nt = "int"
        If t1 = "2" Then nt = "int"
        If t1 = "3" Then nt = "int"
        If t1 = "4" Then nt = "int"
        If t1 = "5" Then nt = "int"
        If t1 = "6" Then nt = "int"
        If t1 = "7" Then nt = "int"
        If t1 = "8" Then nt = "int"
        If t1 = "9" Then nt = "int"
        ' The nested tests pass only when t1 matches none of the ten digits, which is the exact
        ' complement of the checks above, so nt is always set before it is returned.
        If t1 <> "0" Then
            If t1 <> "1" Then
                If t1 <> "2" Then
                    If t1 <> "3" Then
                        If t1 <> "4" Then
                            If t1 <> "5" Then
                                If t1 <> "6" Then
                                    If t1 <> "7" Then
                                        If t1 <> "8" Then
                                            If t1 <> "9" Then
                                                nt = "st"
                                            End If
                                        End If
                                    End If
                                End If
                            End If
                        End If
                    End If
                End If
            End If
        End If
        Return nt
    End Function

    Private Sub Form104_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ToolStrip1.Renderer = New ToolStripProfessionalRenderer(mnuColoring)
            ToolStrip2.Renderer = New ToolStripProfessionalRenderer(mnuColoring)

            ' lod_co must run before the next line sets the combo text, because the list is
            ' cleared and the show-all entry is added inside lod_co.
            la_aco()
            lod_co()
            ToolStripComboBox1.Text = "عرض الكل"
            ' bas28 = 0 hides the three label/control pairs, and 1 shows them and changes Label1's
            ' caption. Any other value leaves them as the designer set them.
            If (bas28 = 0) Then
                Label172.Visible = False
                ComboBox8.Visible = False

                Label106.Visible = False
                ComboBox5.Visible = False

                Label108.Visible = False
                TextBox28.Visible = False


            ElseIf (bas28 = 1) Then
                Label172.Visible = True
                ComboBox8.Visible = True

                Label106.Visible = True
                ComboBox5.Visible = True

                Label108.Visible = True
                TextBox28.Visible = True

                Label1.Text = "الوحدة الحسابية"


            End If
            ' When ucbop is 0, ComboBox2 is set to a fixed choice and disabled, so the user cannot
            ' change it.
            If (ucbop = 0) Then
                ComboBox2.Text = "إضافة بقائمة التأكيد"
                ComboBox2.Enabled = False
            End If

            ' The toolbar button's click handler is called directly with the load event's
            ' arguments, after all the lists above have been filled.
            ToolStripButton3_Click(sender, e)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2418")
        End Try

    End Sub

    ''' <summary>
    ''' Rebuilds the toolbar filter combo with the show-all entry followed by each distinct trem25
    ''' value from drarador019. When the table has no rows, only the show-all entry remains.
    ''' </summary>
    Public Sub lod_co()
        Dim nam, zam As String
        Try


            ToolStripComboBox1.Items.Clear()
            ToolStripComboBox1.Items.Add("عرض الكل")
            strSQL2 = "select * from drarador019 order by trem25"

            data_adapter2 = New SqlDataAdapter(strSQL2, CSUD)
            data_set2 = New DataSet
            data_adapter2.Fill(data_set2)
            kk2 = data_set2.Tables(0).Rows.Count - 1

            For i As Integer = 0 To kk2
                data_row2 = data_set2.Tables(0).Rows(i)
                If (i = 0) Then
                    nam = data_row2.Item("trem25")
                    ToolStripComboBox1.Items.Add(nam)
                    zam = nam
                Else
                    nam = data_row2.Item("trem25")
                    ' A value is added only when it differs from the one before it. This removes
                    ' duplicates only because the query sorts by trem25. For example, rows A, A, B
                    ' produce the items A and B.
                    If (nam <> zam) Then
                        ToolStripComboBox1.Items.Add(nam)
                        zam = nam
                    End If
                End If
            Next i
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2776")
        End Try
    End Sub
    ''' <summary>
    ''' Clears ListView1 and refills it with one line per drarador019 row. Each line shows a running
    ''' number starting at 1, followed by mnumber, mname, trem1 and trem25.
    ''' </summary>
    Public Sub lod_lisv(ByVal taan As String)
        Try
            ListView1.Items.Clear()
            ' The choice between the full query and the filtered query depends on the combo's
            ' current text, not on taan. A taan that differs from that text only sets the filter
            ' value and the text written at the end.
            If (ToolStripComboBox1.Text = "عرض الكل") Then
                strSQL22 = "select * from drarador019 order by trem25"
            Else
                strSQL22 = "select * from drarador019 where trem25=@taan order by trem25"
            End If


            data_adapter22 = New SqlDataAdapter(strSQL22, CSUD)
            ' The parameter is added to both queries, with Nothing passed as an empty string. The
            ' show-all query does not reference it.
            data_adapter22.SelectCommand.Parameters.AddWithValue("@taan", If(taan, ""))
            data_set22 = New DataSet
            data_adapter22.Fill(data_set22)
            kk22 = data_set22.Tables(0).Rows.Count - 1
            For i As Integer = 0 To kk22
                data_row22 = data_set22.Tables(0).Rows(i)
                Item = ListView1.Items.Add(i + 1)

                With data_row22
                    Item.SubItems.Add(.Item("mnumber"))
                    Item.SubItems.Add(.Item("mname"))

                    Item.SubItems.Add(.Item("trem1"))

                    Item.SubItems.Add(.Item("trem25"))
                End With
            Next i
            ' The combo text is set to taan after loading, so the toolbar shows the value that was
            ' queried.
            ToolStripComboBox1.Text = taan
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2774")
        End Try
    End Sub
#End Region
#Region "ايجاد رقم تلقائي"

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Try
            ' Both text boxes are trimmed before the call, and TextBox12's current value is passed
            ' in before new_id's result replaces it.
            TextBox12.Text = new_id(TextBox9.Text.Trim, TextBox12.Text.Trim, "M")
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2430")
        End Try
    End Sub
#End Region

End Class
