' A Windows form that manages popup panels over two grids and proposes a name for a new database.
' Clicking Label17 reads the names in data_base, takes the one that sorts last and bumps its
' trailing digits to suggest the next name in the GroupBox2 panel. lo_op fills ComboBox4 with
' every name, and the combo handlers look up a name's comp value. The nz1 flag keeps those lookups
' from running while lo_op sets the combo text, and gvisible records whether the GroupBox1 popup
' is open. The insert_* routines each create one table with a fixed column layout on a fresh CSUD
' connection.
Imports System.Data.SqlClient

Partial Public Class Form132
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Clears both text boxes and closes the GroupBox1 popup, resetting gvisible so the next grid
    ''' click reopens it.
    ''' </summary>
    Private Sub Button16_Click(sender As System.Object, e As System.EventArgs) Handles Button16.Click
        TextBox1.Text = ""
        TextBox2.Text = ""
        gvisible = 0
        GroupBox1.Visible = False
    End Sub

    ''' <summary>
    ''' Hides the other panels, centres GroupBox2 inside SuperTabControlPanel1 and fills TextBox3
    ''' with a suggested new database name. Each stage has its own Try, so a failing stage shows its
    ''' own message code and the later stages still run.
    ''' </summary>
    Private Sub Label17_Click(sender As System.Object, e As System.EventArgs) Handles Label17.Click

        Try
            Dim data_set As New DataSet
            GroupBox1.Visible = False
            GroupPanel1.Visible = False
            GroupBox4.Visible = False
            Groupbox7.Visible = False
            GroupBox2.Left = (SuperTabControlPanel1.Width / 2) - (Me.GroupBox2.Width / 2)
            GroupBox2.Top = (SuperTabControlPanel1.Height / 2) - (Me.GroupBox2.Height / 2)
            Dim a As String
            Try
                gvisible = 0
                Dim num As String
                ' Moves the picker to 1 January of the year it already shows, so a value in year Y
                ' becomes Y/01/01.
                num = Format(DateTimePicker2.Value, "yyyy")
                DateTimePicker2.Text = num & "/01/01"
                GroupBox1.Visible = False
            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1961")
            End Try
            Try
                ' The ORDER BY is a string sort, so the last row is the greatest name as text, not
                ' as a number: with Data9 and Data10 both present, Data9 comes last.
                strSQL4 = "select * from data_base order by dname"
                data_adapter4 = New SqlClient.SqlDataAdapter(strSQL4, CSDD)
                data_set4 = New DataSet
                data_adapter4.Fill(data_set4)
                kk4 = data_set4.Tables(0).Rows.Count - 1
                ' An empty table suggests Data01 and leaves the method at once, so ComboBox5 is
                ' not updated on this path.
                If kk4 < 0 Then
                    GroupBox2.Visible = True
                    GroupBox2.BringToFront()
                    TextBox3.Text = "Data01"
                    TextBox8.Focus()
                    Exit Sub
                Else
                    Try
                        data_row4 = data_set4.Tables(0).Rows(kk4)
                        dbname = CType(data_row4("dname"), String)
                        Dim mm As Integer
                        Dim l_char As String
                        Dim l_secend_char As String
                        ' Both character reads happen before the If, so a one-character name makes
                        ' Substring throw. The A1962 message is shown and GroupBox2 stays hidden.
                        mm = dbname.Length - 1
                        l_char = dbname.Substring(mm, 1)
                        l_secend_char = dbname.Substring(dbname.Trim.Length - 2, 1)

                        ' A last character of 0 to 8 is replaced by the next digit, so Data01
                        ' becomes Data02. The digit 9 and non-digits fall through to the next
                        ' test.
                        If l_char = "0" Or l_char = "1" Or l_char = "2" Or l_char = "3" Or l_char = "4" Or l_char = "5" Or l_char = "6" Or l_char = "7" Or l_char = "8" Then
                            a = CType(CType(dbname.Substring(dbname.Trim.Length - 1, 1), Double) + 1.0, String)
                            file_name = dbname.Trim.Remove(dbname.Trim.Length - 1, 1) & a

                        ElseIf l_secend_char = "0" Or l_secend_char = "1" Or l_secend_char = "2" Or l_secend_char = "3" Or l_secend_char = "4" Or l_secend_char = "5" Or l_secend_char = "6" Or l_secend_char = "7" Or l_secend_char = "8" Then
                            file_name = dbname.Trim.Remove(dbname.Trim.Length - 2, 2) & CType(CType(l_secend_char, Double) + 1.0, String) & "0"
                        Else
                            ' Anything else gets 01 appended, for example Data99 becomes Data9901
                            ' and Sales becomes Sales01.
                            file_name = dbname & "01"
                        End If
                        GroupBox2.Visible = True
                        GroupBox2.BringToFront()
                        TextBox3.Text = file_name
                        TextBox8.Focus()
                    Catch ex As Exception
                        MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1962")
                    End Try
                End If
            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1180")
            End Try
            ' Sets ComboBox5 to the calendar label for d_type_last. Languages 1 and 3 use the
            ' Arabic labels and 2 uses the English ones. Any other d_type_last or close_lan value
            ' leaves the combo text unchanged.
            If close_lan = "1" Then
                If d_type_last = 10 Then
                    ComboBox5.Text = "التقويم الميلادي العربي"
                ElseIf d_type_last = 1 Then
                    ComboBox5.Text = "التقويم الميلادي العربي (تسمية إنجليزي)"
                ElseIf d_type_last = 12 Then
                    ComboBox5.Text = "التقويم الميلادي العربي (تسمية فرنسي)"
                ElseIf d_type_last = 2 Then
                    ComboBox5.Text = "التقويم الميلادي الإنجليزية"
                ElseIf d_type_last = 6 Then
                    ComboBox5.Text = "التقويم الهجري"
                ElseIf d_type_last = 0 Then
                    ComboBox5.Text = "تقويم  ام القرى"
                End If
            ElseIf close_lan = "2" Then
                If d_type_last = 10 Then
                    ComboBox5.Text = "Gregorian calendar Arab"
                ElseIf d_type_last = 1 Then
                    ComboBox5.Text = "Gregorian calendar Arabic - English name"
                ElseIf d_type_last = 12 Then
                    ComboBox5.Text = "Gregorian calendar Arabic - French name"
                ElseIf d_type_last = 2 Then
                    ComboBox5.Text = "English Gregorian calendar"
                ElseIf d_type_last = 6 Then
                    ComboBox5.Text = "Hijri Calendar"
                ElseIf d_type_last = 0 Then
                    ComboBox5.Text = "Umm al-Qura calendar"
                End If
            ElseIf close_lan = "3" Then
                If d_type_last = 10 Then
                    ComboBox5.Text = "التقويم الميلادي العربي"
                ElseIf d_type_last = 1 Then
                    ComboBox5.Text = "التقويم الميلادي العربي (تسمية إنجليزي)"
                ElseIf d_type_last = 12 Then
                    ComboBox5.Text = "التقويم الميلادي العربي (تسمية فرنسي)"
                ElseIf d_type_last = 2 Then
                    ComboBox5.Text = "التقويم الميلادي الإنجليزية"
                ElseIf d_type_last = 6 Then
                    ComboBox5.Text = "التقويم الهجري"
                ElseIf d_type_last = 0 Then
                    ComboBox5.Text = "تقويم  ام القرى"
                End If

            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A3086")
        End Try

    End Sub

    ''' <summary>
    ''' Closes GroupBox12 and opens Form81. A new instance is made on each click, so repeated clicks
    ''' open separate non-modal windows.
    ''' </summary>
    Private Sub Button20_Click(sender As System.Object, e As System.EventArgs) Handles Button20.Click

        GroupBox12.Visible = False
        Dim Form81 As New Form81
        Form81.Show()

    End Sub


    ''' <summary>
    ''' Same as Button20 but closes GroupBox10.
    ''' </summary>
    Private Sub Button8_Click(sender As System.Object, e As System.EventArgs) Handles Button8.Click

        GroupBox10.Visible = False
        Dim Form81 As New Form81
        Form81.Show()
    End Sub

    ''' <summary>
    ''' Rebuilds ComboBox4 from every dname in sorted order and makes the first name the current
    ''' text. The shared strSQL, data_adapter and data_set fields are reused, so a later combo
    ''' lookup overwrites what this leaves in them. An empty table leaves the combo empty because
    ''' the loop runs from 0 to -1.
    ''' </summary>
    Sub lo_op()
        Try
            strSQL = "select * from data_base ORDER BY dname "
            data_adapter = New SqlClient.SqlDataAdapter(strSQL, CSDD)
            data_set = New DataSet
            data_adapter.Fill(data_set)
            kk = data_set.Tables(0).Rows.Count - 1

            Dim data_name As String
            ComboBox4.Items.Clear()
            For j = 0 To kk
                data_row = data_set.Tables(0).Rows(j)
                data_name = CType(data_row("dname"), String)
                ComboBox4.Items.Add(data_name)

                ' nz1 is raised before the text is set so that ComboBox4_SelectedIndexChanged
                ' skips its database lookup during the fill. It is lowered after the loop so that
                ' user selections work again.
                If j = 0 Then
                    nz1 = 1
                    ComboBox4.Text = data_name
                End If
            Next
            nz1 = 0
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1249")
        End Try

    End Sub

    ''' <summary>
    ''' Opens GroupBox1 next to the click and preselects the clicked row's database in ComboBox4.
    ''' Every exception is swallowed without a message, including the one when there is no current
    ''' row.
    ''' </summary>
    Private Sub DataGridView1_MouseUp(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles DataGridView1.MouseUp

        Try

            ' An open new-database panel is closed through Button15_Click, so its fields are also
            ' cleared and its validator is disabled.
            If GroupBox2.Visible Then
                Button15_Click(sender, e)
            End If

            Dim mo As Integer
            mo = DataGridView1.CurrentRow.Index.ToString()
            Dim top1 As Integer

            If (gvisible = 0) Then
                ' The popup is placed 198 pixels below the click. If its bottom would reach the
                ' form's height, it is pinned to Height minus the grid height plus 120 instead.
                If e.Y + 198 + GroupBox1.Height >= Height Then
                    top1 = Height - DataGridView1.Height + 120
                Else
                    top1 = e.Y + 198
                End If
                GroupBox1.Top = top1
                ' The horizontal position is measured from the right edge: the form width, minus
                ' the click X, minus the popup width, minus 22.
                GroupBox1.Left = Me.Width - e.X - GroupBox1.Width - 22
                GroupBox1.Visible = True

                GroupBox1.BringToFront()
                TextBox1.Focus()


                ' lo_op leaves nz1 at 0, so the explicit call below does run the comp lookup for
                ' the name taken from Column1.
                Call lo_op()
                ComboBox4.Text = DataGridView1.Rows(mo).Cells("Column1").Value
                Call ComboBox4_SelectedIndexChanged(sender, e)
                gvisible = 1
            Else
                gvisible = 0
                GroupBox1.Visible = False
                GroupBox1.SendToBack()
                GroupBox4.Visible = False
                GroupBox4.SendToBack()
            End If
            gvisible = 0


        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Looks up the chosen name with a parameterised query and shows its comp value as GroupBox16's
    ''' caption. A blank comp is shown as "-". Nothing happens while nz1 is 1, when the text is
    ''' blank, or when no row matches. With duplicate names, the last returned row wins.
    ''' </summary>
    Private Sub ComboBox4_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles ComboBox4.SelectedIndexChanged
        Try

            If (nz1 = 0) Then

                If (ComboBox4.Text.Trim <> "") Then
                    strSQL = "select * from data_base where dname = @dname "
                    data_adapter = New SqlClient.SqlDataAdapter(strSQL, CSDD)
                    data_adapter.SelectCommand.Parameters.AddWithValue("@dname", ComboBox4.Text.Trim)
                    data_set = New DataSet
                    data_adapter.Fill(data_set)
                    kk = data_set.Tables(0).Rows.Count - 1
                    If kk >= 0 Then

                        data_row = data_set.Tables(0).Rows(kk)
                        If data_row("comp") = "" Then
                            GroupBox16.Text = "-"
                        Else
                            GroupBox16.Text = CType(data_row("comp"), String)
                        End If

                    End If
                End If

            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1251")
        End Try
    End Sub

    ''' <summary>
    ''' Same lookup as ComboBox4's handler, but driven by ComboBox1 and shown in GroupPanel3. It
    ''' reports errors under the same A1251 code, so the message alone doesn't tell the two apart.
    ''' </summary>
    Private Sub ComboBox1_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles ComboBox1.SelectedIndexChanged
        Try

            If (nz1 = 0) Then

                If (ComboBox1.Text.Trim <> "") Then
                    strSQL = "select * from data_base where dname = @dname "
                    data_adapter = New SqlClient.SqlDataAdapter(strSQL, CSDD)
                    data_adapter.SelectCommand.Parameters.AddWithValue("@dname", ComboBox1.Text.Trim)
                    data_set = New DataSet
                    data_adapter.Fill(data_set)
                    kk = data_set.Tables(0).Rows.Count - 1
                    If kk >= 0 Then

                        data_row = data_set.Tables(0).Rows(kk)

                        If data_row("comp") = "" Then
                            GroupPanel3.Text = "-"
                        Else
                            GroupPanel3.Text = CType(data_row("comp"), String)
                        End If


                    End If
                End If

            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1251")
        End Try
    End Sub

    ''' <summary>
    ''' Opens GroupBox1 on its own, without a grid click. It hides the other panels and refills
    ''' ComboBox4, leaving the first database name selected.
    ''' </summary>
    Private Sub Label19_Click(sender As System.Object, e As System.EventArgs) Handles Label19.Click
        gvisible = 0
        GroupBox2.Visible = False
        Groupbox7.Visible = False
        GroupPanel1.Visible = False
        GroupBox4.Visible = False

        GroupBox1.Visible = True


        GroupBox1.BringToFront()

        lo_op()

        TextBox1.Focus()

    End Sub

    ''' <summary>
    ''' Enter only moves focus to ButtonX4 and does not press it. Escape closes the GroupBox4 popup.
    ''' </summary>
    Private Sub TextBox10_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox10.KeyPress

        If e.KeyChar = Chr(13) Then
            ButtonX4.[Select]()
        End If

        If (e.KeyChar = Chr(27)) Then
            gvisible = 0
            GroupBox4.Visible = False
            GroupBox4.SendToBack()
        End If
    End Sub

    ''' <summary>
    ''' Same key handling as TextBox10, for the other GroupBox4 field.
    ''' </summary>
    Private Sub TextBox9_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox9.KeyPress

        If e.KeyChar = Chr(13) Then
            ButtonX4.[Select]()
        End If

        If (e.KeyChar = Chr(27)) Then
            gvisible = 0
            GroupBox4.Visible = False
            GroupBox4.SendToBack()
        End If
    End Sub

    ''' <summary>
    ''' Shows GroupBox4 with empty fields and its right edge aligned to DataGridView2. The top1 read
    ''' here is not the local of that name declared in the MouseUp handlers, so their computed
    ''' positions don't reach it.
    ''' </summary>
    Private Sub Label21_Click(sender As System.Object, e As System.EventArgs) Handles Label21.Click
        Dim mo As Integer
        mo = DataGridView2.CurrentRow.Index.ToString()
        TextBox9.Text = ""
        TextBox10.Text = ""

        GroupBox4.Top = top1
        GroupBox4.Left = DataGridView2.Left + DataGridView2.Width - GroupBox4.Width
        GroupBox4.Visible = True

        GroupBox4.BringToFront()
        TextBox10.Focus()
    End Sub

    ''' <summary>
    ''' Only positions GroupBox4 and sets its caption to a fixed prefix followed by the row's
    ''' Column6 value. It never makes the box visible; Label21_Click does that.
    ''' </summary>
    Private Sub DataGridView2_MouseUp(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles DataGridView2.MouseUp
        If DataGridView2.CurrentRow Is Nothing Then Exit Sub
        Dim mo As Integer
        mo = DataGridView2.CurrentRow.Index.ToString()
        Dim top1 As Integer
        ' Uses the same vertical rule as DataGridView1_MouseUp: 198 pixels below the click unless
        ' that would reach past the form's height.
        If e.Y + 198 + GroupBox4.Height >= Height Then
            top1 = Height - DataGridView2.Height + 120
        Else
            top1 = e.Y + 198
        End If
        GroupBox4.Top = top1
        GroupBox4.Left = Me.Width - e.X - GroupBox4.Width - 22
        GroupBox4.Text = "حذف - " & DataGridView2.Rows(mo).Cells("Column6").Value
    End Sub

    ''' <summary>
    ''' Cancels the new-database panel. The validator is switched off before the fields are emptied,
    ''' and the date goes back to today.
    ''' </summary>
    Private Sub Button15_Click(sender As System.Object, e As System.EventArgs) Handles Button15.Click
        superValidator1.Enabled = False
        gvisible = 0
        TextBox3.Text = ""
        TextBox8.Text = ""
        TextBox4.Text = ""
        TextBox5.Text = ""
        TextBox13.Text = ""
        ' Format returns a string that is converted back to a Date, so the picker gets today with
        ' no time part.
        DateTimePicker2.Value = Format(Today(), "yyyy/MM/dd")
        ComboBox3.Text = ""
        ComboBox7.Text = ""

        GroupBox2.Visible = False

    End Sub

    ''' <summary>
    ''' Each creator opens its own connection on CSUD and runs one CREATE TABLE. oCmd only carries
    ''' the connection, and oCmd3 executes the statement. SQL identifiers cannot be passed as
    ''' parameters, so table_name is placed into the statement text exactly as the caller gives it.
    ''' Failures, such as a table that already exists, are shown in a message box and not rethrown.
    ''' Finally closes the connection in every case.
    ''' </summary>
    Public Sub insert_table2281(ByVal table_name As String)
        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSUD)
        Dim oCmd3 As New SqlClient.SqlCommand("", oCmd.Connection)

        Try
            oCmd.Connection.Open()
            ' Layout: an identity key serial plus bill01 to bill80, all varchar(1200). bill01 to
            ' bill03, bill23 to bill33 and bill36 to bill40 are NOT NULL, so every insert must
            ' supply those 19 columns.
            oCmd3.CommandText = "create table " & table_name & "(serial int not null Identity (1,1) primary key, bill01 varchar (1200) not null," &
            "bill02 varchar (1200) not null,bill03 varchar (1200) not null,bill04 varchar (1200),bill05 varchar (1200),bill06 varchar (1200),bill07 varchar (1200),bill08 varchar (1200),bill09 varchar (1200),bill10 varchar (1200)," &
            "bill11 varchar (1200),bill12 varchar (1200),bill13 varchar (1200),bill14 varchar (1200),bill15 varchar (1200),bill16 varchar (1200),bill17 varchar (1200),bill18 varchar (1200),bill19 varchar (1200),bill20 varchar (1200),bill21 varchar (1200),bill22 varchar (1200),bill23 varchar (1200) not null,bill24 varchar (1200) not null," &
            "bill25 varchar (1200) not null ,bill26 varchar (1200) not null,bill27 varchar (1200) not null ,bill28 varchar (1200) not null," &
            "bill29 varchar (1200) not null,bill30 varchar (1200) not null,bill31 varchar (1200) not null,bill32 varchar (1200) not null ,bill33 varchar (1200) not null ," &
            "bill34 varchar (1200),bill35 varchar (1200),bill36 varchar (1200) not null ,bill37 varchar (1200) not null,bill38 varchar (1200) not null ,bill39 varchar (1200) not null ,bill40 varchar (1200) not null ,bill41 varchar (1200),bill42 varchar (1200) , bill43 varchar (1200),bill44 varchar (1200),bill45 varchar (1200),bill46 varchar (1200),bill47 varchar (1200),bill48 varchar (1200),bill49 varchar (1200),bill50 varchar (1200),bill51 varchar (1200),bill52 varchar (1200),bill53 varchar (1200),bill54 varchar (1200),bill55 varchar (1200),bill56 varchar (1200),bill57 varchar (1200),bill58 varchar (1200),bill59 varchar (1200),bill60 varchar (1200),bill61 varchar (1200),bill62 varchar (1200),bill63 varchar (1200),bill64 varchar (1200),bill65 varchar (1200),bill66 varchar (1200),bill67 varchar (1200),bill68 varchar (1200),bill69 varchar (1200),bill70 varchar (1200),bill71 varchar (1200),bill72 varchar (1200),bill73 varchar (1200),bill74 varchar (1200),bill75 varchar (1200),bill76 varchar (1200),bill77 varchar (1200),bill78 varchar (1200),bill79 varchar (1200),bill80 varchar (1200))"
            oCmd3.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2148")
        Finally
            oCmd.Connection.Close()
        End Try

    End Sub

    ''' <summary>
    ''' Creates an identity key serial plus twelve billshow columns of varchar(350), all NOT NULL,
    ''' so every insert must fill all twelve.
    ''' </summary>
    Public Sub insert_table224(ByVal table_name As String)
        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSUD)
        Dim oCmd3 As New SqlClient.SqlCommand("", oCmd.Connection)

        Try
            oCmd.Connection.Open()
            oCmd3.CommandText = "create table " & table_name & "(serial int not null Identity (1,1) primary key," &
            "billshow1 varchar (350) not null,billshow2 varchar (350) not null,billshow3 varchar (350) not null,billshow4 varchar (350) not null,billshow5 varchar (350) not null,billshow6 varchar (350) not null,billshow7 varchar (350) not null,billshow8 varchar (350) not null,billshow9 varchar (350) not null,billshow10 varchar (350) not null,billshow11 varchar (350) not null,billshow12 varchar (350) not null)"

            oCmd3.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1196")
        Finally
            oCmd.Connection.Close()
        End Try

    End Sub

    ''' <summary>
    ''' Creates a table holding an image column and a varchar(1200) text, both nullable.
    ''' </summary>
    Public Sub insert_photo(ByVal table_name As String)
        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSUD)
        Dim oCmd3 As New SqlClient.SqlCommand("", oCmd.Connection)

        Try
            oCmd.Connection.Open()
            oCmd3.CommandText = "create table " & table_name & "(serial int not null Identity (1,1) primary key, photo image , txt varchar (1200))"

            oCmd3.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2105")
        Finally
            oCmd.Connection.Close()
        End Try

    End Sub

    ''' <summary>
    ''' Same as insert_photo but with only the image column.
    ''' </summary>
    Public Sub insert_photop(ByVal table_name As String)
        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSUD)
        Dim oCmd3 As New SqlClient.SqlCommand("", oCmd.Connection)

        Try
            oCmd.Connection.Open()
            oCmd3.CommandText = "create table " & table_name & "(serial int not null Identity (1,1) primary key, photo image)"

            oCmd3.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2110")
        Finally
            oCmd.Connection.Close()
        End Try

    End Sub

    ''' <summary>
    ''' Creates a table whose quantity and date columns are stored as text, amo as varchar(20) and
    ''' dedate as varchar(10). All columns except serial allow NULL.
    ''' </summary>
    Public Sub insert_table48(ByVal table_name As String)
        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSUD)
        Dim oCmd3 As New SqlClient.SqlCommand("", oCmd.Connection)

        Try
            oCmd.Connection.Open()
            oCmd3.CommandText = "create table " & table_name & "(serial int not null Identity (1,1) primary key, material varchar (150), amo varchar (20), unite varchar (30), stor1 varchar (50), stor2 varchar (50), dedate varchar (10), bname varchar (50))"

            oCmd3.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1218")
        Finally
            oCmd.Connection.Close()
        End Try

    End Sub

    ''' <summary>
    ''' Creates a table where only snum is numeric (int) and every amount or sum column is
    ''' varchar(50). All columns except serial allow NULL.
    ''' </summary>
    Public Sub insert_table606(ByVal table_name As String)
        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSUD)
        Dim oCmd3 As New SqlClient.SqlCommand("", oCmd.Connection)

        Try
            oCmd.Connection.Open()
            oCmd3.CommandText = "create table " & table_name & "(serial int not null Identity (1,1) primary key ,material varchar (150),amo varchar (50),unite varchar (50),med varchar (50),ssum varchar (50), stor varchar (50),gen_sum varchar (50),scom varchar (150), snum int , bnumber varchar (30))"

            oCmd3.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1229")
        Finally
            oCmd.Connection.Close()
        End Try

    End Sub

    ''' <summary>
    ''' Creates a table with text columns for the amounts and descriptions plus an int snum. All
    ''' columns except serial allow NULL.
    ''' </summary>
    Public Sub insert_table61(ByVal table_name As String)
        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSUD)
        Dim oCmd3 As New SqlClient.SqlCommand("", oCmd.Connection)

        Try
            oCmd.Connection.Open()
            oCmd3.CommandText = "create table " & table_name & "(serial int not null Identity (1,1) primary key,deb varchar (50),acount varchar (150),decl varchar (300),gsum varchar (50),scom varchar (150),snum int)"

            oCmd3.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1230")
        Finally
            oCmd.Connection.Close()
        End Try

    End Sub

End Class
