' Builds clickable button grids in PanelEx2 from treetable1 rows, and fills DataGridView2 from
' drarador47 when a button is clicked. ClickButton resolves the clicked caption to parent rows and
' uses each parent's mcom as the mprime key for a child query, laying out one button per child.
' ClickButton3 rebuilds the same panel filtered by name prefix, but reads the parent name from
' b_name2, so ClickButton must have run first. Layout uses form-level fields (xb6, yb6, xxb6,
' emp_X6, row_b6) and size settings bas152–bas156. The two lap_ routines scan grids and record
' where the leading run of filled rows ends.
Imports System.Data.SqlClient
Imports System.IO

Partial Public Class Form37
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Also wired to the form's own Click, so sender can be the form. The failed Button cast then
    ''' exits silently, before the panel is cleared.
    ''' </summary>
    Public Sub ClickButton(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Click
        Try
            Dim b6 As Button
            Try
                b6 = CType(sender, Button)
                ' b_name2 is a form field, not a local, because ClickButton3 later reads it as the
                ' parent name for its prefix filter.
                b_name2 = b6.Text
            Catch ex As Exception
                Exit Sub
            End Try
            PanelEx2.Controls.Clear()
            If b_name2 = "" Then Exit Sub

            ' A caption can match a parent by either mname or trem1. Each match yields one group
            ' of child buttons, so a single click can produce several groups.
            strSQL4 = "select * from treetable1 where mname = @name or trem1 = @name order by mfraction asc"
            data_adapter4 = New SqlDataAdapter(strSQL4, CSUD)
            data_adapter4.SelectCommand.Parameters.AddWithValue("@name", b_name2)
            data_set4 = New DataSet()
            data_adapter4.Fill(data_set4)
            kk4 = data_set4.Tables(0).Rows.Count - 1
            Dim kp6 As String
            For i6 As Integer = 0 To kk4
                data_row4 = data_set4.Tables(0).Rows(i6)
                kp6 = data_row4("mcom")
                ' bas582 "1" sorts children by mname and "" sorts them by mfraction. Any other
                ' value leaves strSQL6 holding whatever text it had before.
                If bas582 = "1" Then
                    ' Each OR branch repeats the mprime and trem30 tests because AND binds tighter
                    ' than OR. The result is children of this parent with trem30 = 1 and mchek 1,
                    ' 4 or 5.
                    strSQL6 = "select * from treetable1 where mprime = @prime and mchek = 1 and trem30 = 1 or mprime = @prime and mchek = 4 and trem30 = 1 or mprime = @prime and mchek = 5 and trem30 = 1 order by mname asc"
                ElseIf bas582 = "" Then
                    strSQL6 = "select * from treetable1 where mprime = @prime and mchek = 1 and trem30 = 1 or mprime = @prime and mchek = 4 and trem30 = 1 or mprime = @prime and mchek = 5 and trem30 = 1 order by mfraction asc"
                End If
                data_adapter6 = New SqlDataAdapter(strSQL6, CSUD)
                data_adapter6.SelectCommand.Parameters.AddWithValue("@prime", kp6)
                data_set6 = New DataSet()
                data_adapter6.Fill(data_set6)
                kk6 = data_set6.Tables(0).Rows.Count - 1
                ' A parent with no qualifying children adds no buttons and skips the layout setup.
                If kk6 < 0 Then Continue For
                Dim h6 As Integer = PanelEx2.Width
                ' Position state is reset for every parent row, so each group is laid out again
                ' from the panel's top-left corner.
                xb6 = 0
                yb6 = 0
                pw6 = PanelEx2.Width
                th6 = bas154
                ' VB array bounds are inclusive, so this holds kk6 + 1 buttons, one per child row.
                Dim Button_List(kk6) As Button
                For i44 As Integer = 0 To kk6
                    Button_List(i44) = New Button
                Next
                emp_X6 = pw6
                For i8 As Integer = 0 To kk6
                    data_row6 = data_set6.Tables(0).Rows(i8)
                    Button_List(i8).Width = bas152
                    Button_List(i8).Height = bas153
                    Dim bt6 As String
                    Dim bt_style6 As FontStyle
                    ' bas158 does not change inside the loop, so a value other than 1 or 0 leaves
                    ' the style at FontStyle.Regular.
                    If bas158 = 1 Then
                        bt_style6 = FontStyle.Bold
                    ElseIf bas158 = 0 Then
                        bt_style6 = FontStyle.Italic
                    End If
                    Button_List(i8).Font = New System.Drawing.Font(bas155, bas156, bt_style6, System.Drawing.GraphicsUnit.Point)
                    ' close_lan chooses the caption column: "1" or "3" use mname and "2" uses
                    ' trem1. Any other value leaves the caption empty.
                    If close_lan = "1" Or close_lan = "3" Then
                        Button_List(i8).Text = data_row6("mname")
                        bt6 = data_row6("mname")
                    ElseIf close_lan = "2" Then
                        Button_List(i8).Text = data_row6("trem1")
                        bt6 = data_row6("trem1")
                    End If

                    Button_List(i8).TextAlign = ContentAlignment.TopCenter
                    Try
                        ' The photo is looked up by the child's mnumber, and only exactly one
                        ' matching row (k5 = 0) attaches an image. Zero or several rows center the
                        ' text instead. Any failure here is swallowed, so the button is still
                        ' added without a picture.
                        strSQL2 = "select * from drarador_ph02 where taa01 = @number "
                        data_adapter2 = New SqlDataAdapter(strSQL2, CSUD)
                        data_adapter2.SelectCommand.Parameters.AddWithValue("@number", data_row6("mnumber").ToString())
                        data_set2 = New DataSet()
                        Dim k5 As Integer
                        data_adapter2.Fill(data_set2)
                        k5 = data_set2.Tables(0).Rows.Count - 1
                        If k5 = 0 Then

                            Dim fs As Byte() = data_set2.Tables(0).Rows(k5).Item("photo")
                            ' The stream stays open because Image.FromStream needs its source
                            ' stream for as long as the image is used.
                            Dim ms As New MemoryStream(fs)
                            Button_List(i8).BackgroundImageLayout = ImageLayout.Center
                            Button_List(i8).ImageAlign = ContentAlignment.BottomCenter
                            Button_List(i8).Image = System.Drawing.Image.FromStream(ms)
                            Button_List(i8).TextAlign = ContentAlignment.TopCenter
                        Else
                            Button_List(i8).TextAlign = ContentAlignment.MiddleCenter
                        End If
                    Catch ex As Exception
                    End Try

                    ' Flow layout: emp_X6 tracks the width left in the current row. For example,
                    ' with a panel width of 300, bas152 of 80 and th6 of 10, buttons land at x 10,
                    ' 100 and 190, leaving 200, 110 and 20. The fourth button wraps to x 10 on row
                    ' 2.
                    If emp_X6 >= bas152 Then
                        If i8 = 0 Then
                            row_b6 = 1
                            yb6 = th6
                            xb6 = th6
                            ' The first button consumes the left margin, its own width and a gap.
                            ' xxb6 therefore becomes 2*th6 + bas152, which is the next x.
                            emp_X6 = emp_X6 - (th6 + bas152 + th6)
                            xxb6 = (th6 + bas152 + th6)
                        Else

                            If row_b6 = 1 Then
                                yb6 = th6
                            Else
                                ' Row n starts at (bas153 + th6)*(n-1) + th6. With a height of 40
                                ' and th6 of 10, row 2 is at y 60.
                                yb6 = (bas153 + th6) * (row_b6 - 1) + th6
                            End If

                            xb6 = xxb6
                            xxb6 = xxb6 + (bas152 + th6)
                            emp_X6 = emp_X6 - (bas152 + th6)
                        End If
                    Else
                        ' Not enough width is left for another button, so the layout starts a new
                        ' row and charges it for the margin, the width and the gap, as for the
                        ' first button.
                        row_b6 = row_b6 + 1
                        emp_X6 = pw6
                        emp_X6 = emp_X6 - (th6 + bas152 + th6)
                        yb6 = (bas153 + th6) * (row_b6 - 1) + th6
                        xb6 = th6
                        xxb6 = (th6 + bas152 + th6)
                    End If
                    Button_List(i8).Top = yb6
                    Button_List(i8).Left = xb6
                    ' trem60 holds a packed ARGB integer as text. A value that cannot be converted
                    ' to Integer raises into the outer handler, which stops the rest of the panel
                    ' build after the message.
                    color1 = data_row6("trem60")
                    If color1 = "" Then color1 = "16777215"

                    Button_List(i8).BackColor = System.Drawing.Color.FromArgb(color1)
                    PanelEx2.Controls.Add(Button_List(i8))
                    ' Every generated button sends its clicks to ClickButton1.
                    AddHandler Button_List(i8).Click, AddressOf Me.ClickButton1
                Next
            Next
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A3060")
        End Try
    End Sub

    ''' <summary>
    ''' Shows the drarador47 rows whose taa24 equals the clicked caption, then labels the grid and
    ''' beeps. Any failure inside the inner block, including the failed cast when the form itself is
    ''' clicked, exits silently with no message and no sound. Because Clear comes after the cast, a
    ''' failed cast leaves the grid untouched.
    ''' </summary>
    Public Sub ClickButton4(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Click
        Try
            Dim b6 As Button
            Try
                b6 = CType(sender, Button)
                T_name1 = b6.Text
                DataGridView2.Rows.Clear()

                If T_name1 = "" Then Exit Sub

                strSQL49 = "select * from drarador47 where taa24 = @name order by serial asc"
                data_adapter49 = New SqlDataAdapter(strSQL49, CSUD)
                data_adapter49.SelectCommand.Parameters.AddWithValue("@name", T_name1)
                data_set49 = New DataSet()
                data_adapter49.Fill(data_set49)
                kk49 = data_set49.Tables(0).Rows.Count - 1

                If kk49 >= 0 Then
                    ' Rows.Add(n) appends n blank rows in one call. Indexes 0 to kk49 line up with
                    ' them only because the grid was cleared just before.
                    DataGridView2.Rows.Add(kk49 + 1)
                    For i2 As Integer = 0 To kk49
                        data_row49 = data_set49.Tables(0).Rows(i2)
                        DataGridView2.Rows(i2).Cells("Column31").Value = data_row49("taa03")
                        DataGridView2.Rows(i2).Cells("Column36").Value = data_row49("taa05")
                        DataGridView2.Rows(i2).Cells("Column53").Value = data_row49("taa23")
                    Next

                    coloring_rows_DataGridView(DataGridView2)
                    AutoNumberDataGridRows(DataGridView2)
                End If

                ' The label is updated even when no rows were found.
                Label81.Text = T_name1
            Catch ex As Exception
                Exit Sub
            End Try

            If T_name1 = "" Then Exit Sub

            ' pp1 is joined directly to the file name, so it must already end with a path
            ' separator. A missing file raises into the outer handler.
            My.Computer.Audio.Play(pp1 & "beep-08b.wav", AudioPlayMode.Background)

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4832")
        End Try
    End Sub

    ''' <summary>
    ''' Rebuilds PanelEx2 showing only children whose mname starts with the clicked caption, while
    ''' "*" shows all of them. The parent always comes from b_name2, so without an earlier
    ''' ClickButton call this clears the panel and exits.
    ''' </summary>
    Public Sub ClickButton3(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Click
        Try
            Dim b6 As Button
            Dim b_name1 As String
            Dim d6 As String
            Try
                b6 = CType(sender, Button)
                b_name1 = b6.Text
            Catch ex As Exception
                Exit Sub
            End Try
            PanelEx2.Controls.Clear()
            ' The panel has already been cleared at this point, so an empty name leaves the panel
            ' blank.
            If b_name1 = "" Or b_name2 = "" Then Exit Sub

            strSQL4 = "select * from treetable1 where mname = @name or trem1 = @name order by mfraction asc"
            data_adapter4 = New SqlDataAdapter(strSQL4, CSUD)
            data_adapter4.SelectCommand.Parameters.AddWithValue("@name", b_name2)
            data_set4 = New DataSet()
            data_adapter4.Fill(data_set4)
            kk4 = data_set4.Tables(0).Rows.Count - 1
            For i6 As Integer = 0 To kk4
                data_row4 = data_set4.Tables(0).Rows(i6)
                d6 = data_row4("mcom")
                ' bas582 works the other way round from ClickButton here: "" sorts by mname and
                ' any other value sorts by mfraction.
                If b_name1 = "*" Then
                    If bas582 = "" Then
                        strSQL6 = "select * from treetable1 where mprime = @prime and mchek = 1 and trem30 = 1 or mprime = @prime and mchek = 4 and trem30 = 1 or mprime = @prime and mchek = 5 and trem30 = 1 order by mname asc"
                    Else
                        strSQL6 = "select * from treetable1 where mprime = @prime and mchek = 1 and trem30 = 1 or mprime = @prime and mchek = 4 and trem30 = 1 or mprime = @prime and mchek = 5 and trem30 = 1 order by mfraction asc"
                    End If
                Else
                    If bas582 = "" Then
                        ' LIKE @name + '%' is a prefix match, and % or _ inside the caption act as
                        ' wildcards. The "*" queries do not reference @name, although the
                        ' parameter is still supplied.
                        strSQL6 = "select * from treetable1 where mname like @name + '%' AND mprime = @prime AND mchek = '1' AND trem30 = '1' or mname like @name + '%' AND mprime = @prime AND mchek = '4' AND trem30 = '1' or mname like @name + '%' AND mprime = @prime AND mchek = '5' AND trem30 = '1' order by mname asc"
                    Else
                        strSQL6 = "select * from treetable1 where mname like @name + '%' AND mprime = @prime AND mchek = '1' AND trem30 = '1' or mname like @name + '%' AND mprime = @prime AND mchek = '4' AND trem30 = '1' or mname like @name + '%' AND mprime = @prime AND mchek = '5' AND trem30 = '1' order by mfraction asc"
                    End If
                End If
                data_adapter6 = New SqlDataAdapter(strSQL6, CSUD)
                data_adapter6.SelectCommand.Parameters.AddWithValue("@name", b_name1)
                data_adapter6.SelectCommand.Parameters.AddWithValue("@prime", d6)
                data_set6 = New DataSet()
                data_adapter6.Fill(data_set6)
                kk6 = data_set6.Tables(0).Rows.Count - 1
                If kk6 < 0 Then Continue For
                Dim h6 As Integer = PanelEx2.Width
                xb6 = 0
                yb6 = 0
                pw6 = PanelEx2.Width
                th6 = bas154
                Dim Button_List(kk6) As Button
                For i44 As Integer = 0 To kk6
                    Button_List(i44) = New Button
                Next
                emp_X6 = pw6
                For i8 As Integer = 0 To kk6
                    data_row6 = data_set6.Tables(0).Rows(i8)
                    Button_List(i8).Width = bas152
                    Button_List(i8).Height = bas153

                    Dim bt_style6 As FontStyle
                    If bas158 = 1 Then
                        bt_style6 = FontStyle.Bold
                    ElseIf bas158 = 0 Then
                        bt_style6 = FontStyle.Italic
                    End If
                    Button_List(i8).Font = New System.Drawing.Font(bas155, bas156, bt_style6, System.Drawing.GraphicsUnit.Point)

                    ' The caption is always mname, whatever close_lan is, and there is no photo
                    ' lookup, so the text keeps the default alignment.
                    Button_List(i8).Text = data_row6("mname")
                    Dim bt6 As String = data_row6("mname")

                    ' The placement arithmetic is the same as in ClickButton; see the worked
                    ' example there.
                    If emp_X6 >= bas152 Then
                        If i8 = 0 Then
                            row_b6 = 1
                            yb6 = th6
                            xb6 = th6
                            emp_X6 = emp_X6 - (th6 + bas152 + th6)
                            xxb6 = (th6 + bas152 + th6)
                        Else

                            If row_b6 = 1 Then
                                yb6 = th6
                            Else
                                yb6 = (bas153 + th6) * (row_b6 - 1) + th6
                            End If

                            xb6 = xxb6
                            xxb6 = xxb6 + (bas152 + th6)
                            emp_X6 = emp_X6 - (bas152 + th6)
                        End If
                    Else
                        row_b6 = row_b6 + 1
                        emp_X6 = pw6
                        emp_X6 = emp_X6 - (th6 + bas152 + th6)
                        yb6 = (bas153 + th6) * (row_b6 - 1) + th6
                        xb6 = th6
                        xxb6 = (th6 + bas152 + th6)
                    End If
                    Button_List(i8).Top = yb6
                    Button_List(i8).Left = xb6
                    color1 = data_row6("trem60")

                    ' The fallback color differs from the one ClickButton uses for an empty
                    ' trem60.
                    If color1 = "" Then color1 = "-4144960"

                    Button_List(i8).BackColor = System.Drawing.Color.FromArgb(color1)
                    PanelEx2.Controls.Add(Button_List(i8))
                    AddHandler Button_List(i8).Click, AddressOf Me.ClickButton1
                Next
            Next

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4707")
        End Try
    End Sub

    Private Sub DataGridView1_CellMouseUp(sender As Object, e As DataGridViewCellMouseEventArgs) Handles DataGridView1.CellMouseUp
        Try
            Try
                ' When there is no current row, CurrentRow is Nothing and the access throws.
                ' pluss_row then becomes 0, the same value as for the first row.
                uu = Me.DataGridView1.CurrentRow.Index
            Catch ex As Exception
                uu = 0
            End Try
            pluss_row = uu
        Catch ex As Exception
        End Try
    End Sub
    Private Sub DataGridView1_DataError(ByVal sender As Object, ByVal e As DataGridViewDataErrorEventArgs) Handles DataGridView1.DataError
        ' The test is equality against the combined flags, not a bit test. Only that exact context
        ' is changed, and a Formatting-only or PreferredSize-only error does not match.
        If (e.Context = (DataGridViewDataErrorContexts.Formatting Or DataGridViewDataErrorContexts.PreferredSize)) Then
            e.ThrowException = False
        End If
    End Sub

    ''' <summary>
    ''' Sets crx11 to the index of the last row in the leading run of non-empty Column27 cells, or
    ''' -1 if the grid has no rows or its first cell is empty. For example, values "A", "B", "", "C"
    ''' give 1.
    ''' </summary>
    Sub lap_datagridveiwx1()
        Try
            Dim a00 As String
            crx11 = -1
            ' The bound goes to String and back to Integer by implicit conversion. With zero rows
            ' the loop is 0 To -1 and runs no iterations.
            For i00 As Integer = 0 To CType(DataGridViewX1.Rows.Count - 1, String)
                Try
                    ' A DBNull value cannot be assigned to a String, so it lands here and counts
                    ' as empty.
                    a00 = DataGridViewX1.Rows(i00).Cells("Column27").Value
                Catch ex As Exception
                    a00 = ""
                End Try

                ' VB string comparison treats Nothing as "", so both tests mean the same thing:
                ' the cell is not empty. The first empty cell ends the scan, and filled rows after
                ' it are ignored.
                If a00 <> Nothing Or a00 <> "" Then
                    crx11 = i00
                    Continue For
                Else
                    Exit For
                End If
            Next

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A5601")
        End Try
    End Sub

    ''' <summary>
    ''' Does the same scan as lap_datagridveiwx1, but over Column1 of DataGridView1, and stores the
    ''' result in cr11.
    ''' </summary>
    Sub lap_datagridveiw1()
        Try
            Dim a00 As String
            cr11 = -1
            For i00 As Integer = 0 To CType(DataGridView1.Rows.Count - 1, String)
                Try
                    a00 = DataGridView1.Rows(i00).Cells("Column1").Value
                Catch ex As Exception
                    a00 = ""
                End Try

                If a00 <> Nothing Or a00 <> "" Then
                Else
                    Exit For
                End If
                ' Reached only for non-empty cells, because the empty branch exits the loop first.
                cr11 = i00
            Next

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4652")
        End Try
    End Sub

End Class
