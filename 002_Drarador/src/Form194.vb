' Edits the rows of the unites table one card at a time. A list view shows every unit by unumber,
' toolbar buttons move to the first, last, previous or next number, and the save button either
' inserts the card as a new unit or updates the loaded one. All handlers share form state: boi is
' "n" for a new card and "o" for a loaded one, lode_unet_ser holds the loaded row's serial (0 when
' none), and bba holds the card number. ToolStripButton1_Click resets to a blank new card and runs
' on load and after an insert. lod_card and ListView1_Click switch the card to a stored unit.
Imports System.Data
Imports System.Data.SqlClient
Imports System.Data.Common
Public Class Form194
    Dim mnuColoring As New MenuColoring
    ''' <summary>
    ''' Adapters, data sets, rows, SQL strings and kk counters are grouped by number: 1 refills the
    ''' list, 2 finds the next number for an insert, 3 does single-unit lookups, and 4 does
    ''' navigation. Each use replaces the previous contents.
    ''' </summary>
    Dim data_adapter5 As SqlDataAdapter
    Dim data_adapter4 As SqlDataAdapter
    Dim data_adapter3 As SqlDataAdapter
    Dim data_adapter2 As SqlDataAdapter
    Dim data_adapter1 As SqlDataAdapter

    Dim data_set5 As New DataSet()
    Dim data_set4 As New DataSet()
    Dim data_set3 As New DataSet()
    Dim data_set2 As New DataSet()
    Dim data_set1 As New DataSet()

    Dim data_row5 As DataRow
    Dim data_row4 As DataRow
    Dim data_row3 As DataRow
    Dim data_row2 As DataRow
    Dim data_row1 As DataRow

    Dim strSQL5 As String
    Dim strSQL4 As String
    Dim strSQL3 As String
    Dim strSQL2 As String
    Dim strSQL1 As String

    ''' <summary>
    ''' Each kk holds the last row index of its latest fill (row count minus 1), so -1 means the
    ''' query returned nothing.
    ''' </summary>
    Dim kk5 As Integer
    Dim kk4 As Integer
    Dim kk3 As Integer
    Dim kk2 As Integer
    Dim kk1 As Integer

    Public Item As New ListViewItem
    ''' <summary>
    ''' taab is the number proposed for a new card. bba is the card number read back from
    ''' ToolStripTextBox1 and is checked before an update.
    ''' </summary>
    Dim taab As Integer
    Dim bba As Integer
    ''' <summary>
    ''' Card mode: "n" means save inserts, "o" means save updates the unit whose serial is in
    ''' lode_unet_ser.
    ''' </summary>
    Dim boi As String

    Dim lode_unet_ser As Integer

    Private Sub ToolStripButton11_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripButton11.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Resets the form to an empty new card: it reloads every unit into ListView1, proposes the
    ''' next number and sets boi "n" with serial 0.
    ''' </summary>
    Private Sub ToolStripButton1_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripButton1.Click
        Try
            ToolStripLabel4.Text = user_name

            strSQL1 = "select * from unites order by unumber ASC"
            data_adapter1 = New SqlDataAdapter(strSQL1, CSUD)
            data_set1 = New DataSet()
            data_adapter1.Fill(data_set1)
            ' With rows sorted ascending, the last index holds the highest unumber, so the
            ' proposal is that value plus 1 (highest 7 gives 8). An empty table gives 1.
            kk1 = data_set1.Tables(0).Rows.Count - 1
            If kk1 >= 0 Then
                data_row1 = data_set1.Tables(0).Rows(kk1)

                taab = Val(data_row1.Item("unumber"))
                taab = taab + 1
            Else
                taab = 1
            End If
            ToolStripTextBox1.Text = taab
            bba = ToolStripTextBox1.Text
            ' The list is cleared first because the loop appends one item per row, and a repeat
            ' call would otherwise duplicate every unit.
            ListView1.Items.Clear()
            For ty As Integer = 0 To kk1 Step 1
                data_row1 = data_set1.Tables(0).Rows(ty)
                ' Column order here (unumber, uname, uname1) is what ListView1_Click reads back as
                ' sub-items 0, 1 and 2.
                Item = ListView1.Items.Add(data_row1.Item("unumber"))
                Item.SubItems.Add(data_row1.Item("uname"))
                Item.SubItems.Add(data_row1.Item("uname1"))
            Next
            boi = "n"
            ToolStripLabel5.Visible = False
            TextBox1.Text = ""
            TextBox2.Text = ""
            lode_unet_ser = 0
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4205")
        End Try
    End Sub

    ''' <summary>
    ''' The renderers are set before the reset so the toolbars are styled when the first blank card
    ''' and list appear.
    ''' </summary>
    Private Sub Form194_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        Try
            ToolStrip1.Renderer = New ToolStripProfessionalRenderer(mnuColoring)
            ToolStrip2.Renderer = New ToolStripProfessionalRenderer(mnuColoring)
            ToolStripButton1_Click(sender, e)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4206")
        End Try
    End Sub

    ''' <summary>
    ''' Saves the card. In mode "n" it rejects a uname or uname1 already in the table and inserts.
    ''' In mode "o" it allows a match only when it is the loaded unit's own serial, and updates.
    ''' </summary>
    Private Sub ToolStripButton2_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripButton2.Click
        Try
            ' Both names empty means nothing to save. If only uname1 is empty it takes a copy of
            ' uname, so a name such as "kg" with a blank second box is saved as "kg" / "kg".
            If TextBox1.Text.Trim = "" And TextBox2.Text.Trim = "" Then Exit Sub
            If TextBox2.Text.Trim = "" Then TextBox2.Text = TextBox1.Text.Trim
            If MessageBox.Show("هل تريد حفظ المعلومات بالتأكيد", "تنبيه", MessageBoxButtons.OKCancel, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign) = DialogResult.OK Then
                If boi = "n" Then
                    ' Each name is checked on its own query, so a new unit is refused if either
                    ' name appears in any row, even in different rows.
                    query3 = "select * from unites where uname = @uname"
                    data_adapter3 = New SqlDataAdapter(query3, CSUD)
                    data_adapter3.SelectCommand.Parameters.AddWithValue("@uname", TextBox1.Text.Trim)
                    data_set3 = New DataSet()
                    data_adapter3.Fill(data_set3)
                    kk3 = data_set3.Tables(0).Rows.Count - 1
                    If kk3 >= 0 Then
                        MsgBox("الرجاء التحقق من اسم الوحدة لانه مستخدم", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
                        Exit Sub
                    End If

                    query3 = "select * from unites where uname1 = @uname1"
                    data_adapter3 = New SqlDataAdapter(query3, CSUD)
                    data_adapter3.SelectCommand.Parameters.AddWithValue("@uname1", TextBox2.Text.Trim)
                    data_set3 = New DataSet()
                    data_adapter3.Fill(data_set3)
                    kk3 = data_set3.Tables(0).Rows.Count - 1
                    If kk3 >= 0 Then
                        MsgBox("الرجاء التحقق من اسم الوحدة الاجنبي لانه مستخدم", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
                        Exit Sub
                    End If

                    ' saave takes its own next number from the table, so the number shown in
                    ' ToolStripTextBox1 is not what gets stored. The reset afterwards reloads the
                    ' list and proposes the following number.
                    saave()
                    ToolStripButton1_Click(sender, e)
                ElseIf boi = "o" Then
                    ' A card number of zero or less cannot identify a stored unit, so no update is
                    ' attempted.
                    If bba <= 0 Then Exit Sub


                    query3 = "select * from unites where uname = @uname"
                    data_adapter3 = New SqlDataAdapter(query3, CSUD)
                    data_adapter3.SelectCommand.Parameters.AddWithValue("@uname", TextBox1.Text.Trim)
                    data_set3 = New DataSet()
                    data_adapter3.Fill(data_set3)
                    kk3 = data_set3.Tables(0).Rows.Count - 1
                    If kk3 >= 0 Then
                        data_row3 = data_set3.Tables(0).Rows(kk3)
                        ' Only the last matching row is compared. If that row has the loaded
                        ' serial, the name is the unit's own unchanged name and the save may go
                        ' on.
                        If lode_unet_ser <> data_row3.Item("serial") Then
                            MsgBox("الرجاء التحقق من اسم الوحدة لانه مستخدم", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
                            Exit Sub
                        End If
                    End If

                    query3 = "select * from unites where uname1 = @uname1"
                    data_adapter3 = New SqlDataAdapter(query3, CSUD)
                    data_adapter3.SelectCommand.Parameters.AddWithValue("@uname1", TextBox2.Text.Trim)
                    data_set3 = New DataSet()
                    data_adapter3.Fill(data_set3)
                    kk3 = data_set3.Tables(0).Rows.Count - 1
                    If kk3 >= 0 Then
                        data_row3 = data_set3.Tables(0).Rows(kk3)
                        If lode_unet_ser <> data_row3.Item("serial") Then
                            MsgBox("الرجاء التحقق من اسم الوحدة الاجنبي لانه مستخدم", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
                            Exit Sub
                        End If
                    End If
                    ' Updating by serial rather than unumber means the row is found even though
                    ' the card number itself is never changed by an update.
                    updatee(lode_unet_ser)
                End If
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4207")
        End Try
    End Sub

    ''' <summary>
    ''' Inserts the card as a new unit whose unumber is one above the current highest. For example,
    ''' a highest unumber of 12 stores 13, and an empty table stores 1.
    ''' </summary>
    Sub saave()
        Try
            strSQL2 = "select top 1 * from unites order by unumber DESC"
            data_adapter2 = New SqlDataAdapter(strSQL2, CSUD)
            data_set2 = New DataSet()
            data_adapter2.Fill(data_set2)
            kk2 = data_set2.Tables(0).Rows.Count - 1
            Dim taab1 As String
            If kk2 >= 0 Then
                data_row2 = data_set2.Tables(0).Rows(kk2)
                taab1 = Val(data_row2.Item("unumber"))
                taab1 = taab1 + 1
            Else
                taab1 = 1
            End If
            ' The values go in table column order: unumber, uname, uname1, the current user, then
            ' three empty strings for the remaining columns. insert_record001 names no columns, so
            ' this order must match the table.
            insert_record001("unites", taab1, TextBox1.Text.Trim, TextBox2.Text.Trim, user_name, "", "", "")
            MsgBox("تم اضافة الوحدة بنجاح", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4208")
        End Try
    End Sub

    ''' <summary>
    ''' Runs a positional seven-value insert on a fresh connection. The table name is joined into
    ''' the SQL text, while every value is passed as a parameter. The connection is closed in
    ''' Finally whether or not the insert succeeds.
    ''' </summary>
    Sub insert_record001(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String, ByVal t5 As String, ByVal t6 As String, ByVal t7 As String)
        ' oCmd only carries the connection here; the statement itself runs through insert_comm,
        ' which shares that connection.
        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSUD)
        Dim insert_comm As New SqlCommand("", oCmd.Connection)
        Try
            oCmd.Connection.Open()
            insert_comm.CommandText = "insert into " & table_name & " values ( @t1, @t2, @t3, @t4, @t5, @t6, @t7)"
            insert_comm.Parameters.AddWithValue("@t1", t1)
            insert_comm.Parameters.AddWithValue("@t2", t2)
            insert_comm.Parameters.AddWithValue("@t3", t3)
            insert_comm.Parameters.AddWithValue("@t4", t4)
            insert_comm.Parameters.AddWithValue("@t5", t5)
            insert_comm.Parameters.AddWithValue("@t6", t6)
            insert_comm.Parameters.AddWithValue("@t7", t7)
            insert_comm.ExecuteNonQuery()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4209")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Writes the edited names for serial t1 and then refills the list. The card stays loaded in
    ''' mode "o", so a further save updates the same unit again.
    ''' </summary>
    Sub updatee(ByVal t1 As Integer)
        Try
            ' uname2 is overwritten with the current user, so it records who last edited the unit
            ' and is shown in ToolStripLabel4 when the card is loaded.
            update_record1("unites", TextBox1.Text.Trim, TextBox2.Text.Trim, user_name, t1)
            MsgBox("تم تعديل الوحدة بنجاح", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
            strSQL1 = "select * from unites order by unumber ASC"
            data_adapter1 = New SqlDataAdapter(strSQL1, CSUD)
            data_set1 = New DataSet()
            data_adapter1.Fill(data_set1)
            kk1 = data_set1.Tables(0).Rows.Count - 1
            ListView1.Items.Clear()
            For ty As Integer = 0 To kk1 Step 1
                data_row1 = data_set1.Tables(0).Rows(ty)
                Item = ListView1.Items.Add(data_row1.Item("unumber"))
                Item.SubItems.Add(data_row1.Item("uname"))
                Item.SubItems.Add(data_row1.Item("uname1"))
            Next
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4211")
        End Try
    End Sub

    ''' <summary>
    ''' Updates uname, uname1 and uname2 of the row whose serial equals t4 on its own connection.
    ''' The integer serial arrives here as a string parameter.
    ''' </summary>
    Sub update_record1(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String)
        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSUD)
        Dim query As String
        query = "update " & table_name & " set uname = @t1, uname1 = @t2, uname2 = @t3 where serial = @t4"
        Dim sSQL As New SqlCommand(query, oCmd.Connection)
        sSQL.Parameters.AddWithValue("@t1", t1)
        sSQL.Parameters.AddWithValue("@t2", t2)
        sSQL.Parameters.AddWithValue("@t3", t3)
        sSQL.Parameters.AddWithValue("@t4", t4)
        Try
            oCmd.Connection.Open()
            sSQL.ExecuteNonQuery()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4415")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Deletes rows where column t1 equals t2. The column name is joined into the SQL text and the
    ''' value is passed as a parameter, so a serial matches exactly one row only if serials are
    ''' unique.
    ''' </summary>
    Sub delet_record1(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String)
        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSUD)
        Dim query As String
        query = "delete from " & table_name & " where " & t1 & " = @t2 "

        Dim sSQL As New SqlCommand(query, oCmd.Connection)
        sSQL.Parameters.AddWithValue("@t2", t2)
        Try
            oCmd.Connection.Open()
            sSQL.ExecuteNonQuery()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4210")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Shows the unit numbered t1, switching to mode "o". If no unit has that number, a blank new
    ''' card with that number is prepared instead.
    ''' </summary>
    Sub lod_card(ByVal t1 As Integer)
        Try
            ' Numbers below 1 are raised to 1, so Previous on card 1 (1 - 1 = 0) reloads card 1,
            ' and text that Val reads as 0 also lands on 1.
            If t1 <= 0 Then t1 = 1
            boi = "o"
            strSQL3 = "select * from unites where unumber = '" & t1 & "' "
            data_adapter3 = New SqlDataAdapter(strSQL3, CSUD)
            data_set3 = New DataSet()
            data_adapter3.Fill(data_set3)
            kk3 = data_set3.Tables(0).Rows.Count - 1
            If kk3 >= 0 Then
                data_row3 = data_set3.Tables(0).Rows(kk3)
                ToolStripTextBox1.Text = Val(data_row3.Item("unumber"))
                bba = ToolStripTextBox1.Text
                ' The serial is kept so that save can tell the unit's own names apart from another
                ' unit's and update or delete this exact row.
                lode_unet_ser = data_row3.Item("serial")
                ToolStripLabel4.Text = data_row3.Item("uname2")
                ToolStripLabel5.Visible = False

                TextBox1.Text = data_row3.Item("uname")
                TextBox2.Text = data_row3.Item("uname1")

            Else
                ' No unit has this number: the card is cleared, the red notice is shown, serial 0
                ' is kept and boi goes back to "n", so a save stores the card as a new unit.
                boi = "n"
                lode_unet_ser = 0
                ToolStripTextBox1.Text = t1
                bba = ToolStripTextBox1.Text
                ToolStripLabel4.Text = user_name
                ToolStripLabel5.Visible = True
                TextBox1.Text = ""
                TextBox2.Text = ""

            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4212")
        End Try
    End Sub

    ''' <summary>
    ''' First button: loads row 0 of the ascending list, which is the lowest unumber. With no units
    ''' it falls back to a blank new card.
    ''' </summary>
    Private Sub ToolStripButton6_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripButton6.Click
        Try
            strSQL4 = "select * from unites order by unumber"
            data_adapter4 = New SqlDataAdapter(strSQL4, CSUD)
            data_set4 = New DataSet()
            data_adapter4.Fill(data_set4)
            kk4 = data_set4.Tables(0).Rows.Count - 1
            If kk4 >= 0 Then
                data_row4 = data_set4.Tables(0).Rows(0)
                Dim taab1 As Integer
                taab1 = data_row4.Item("unumber")
                lod_card(taab1)
            Else
                ToolStripButton1_Click(sender, e)
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4213")
        End Try
    End Sub

    ''' <summary>
    ''' Last button: loads the final row of the ascending list, which is the highest unumber. With
    ''' no units it falls back to a blank new card.
    ''' </summary>
    Private Sub ToolStripButton9_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripButton9.Click
        Try
            strSQL4 = "select * from unites order by unumber"
            data_adapter4 = New SqlDataAdapter(strSQL4, CSUD)
            data_set4 = New DataSet()
            data_adapter4.Fill(data_set4)
            kk4 = data_set4.Tables(0).Rows.Count - 1
            If kk4 >= 0 Then
                data_row4 = data_set4.Tables(0).Rows(kk4)
                Dim taab1 As Integer
                taab1 = data_row4.Item("unumber")
                lod_card(taab1)
            Else
                ToolStripButton1_Click(sender, e)
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4214")
        End Try
    End Sub

    ''' <summary>
    ''' Previous steps back by exactly one number, so a gap left by a deleted unit opens a blank new
    ''' card with that number rather than skipping to the next stored one.
    ''' </summary>
    Private Sub ToolStripButton7_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripButton7.Click
        lod_card(Val(ToolStripTextBox1.Text.Trim) - 1)
    End Sub

    ''' <summary>
    ''' Next steps forward by one but reads the highest unumber first. For example, with a highest
    ''' of 10, card 9 moves to 10 while card 10 stays put.
    ''' </summary>
    Private Sub ToolStripButton8_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripButton8.Click
        Try
            Dim taab1 As Integer
            strSQL4 = "select * from unites order by unumber"
            data_adapter4 = New SqlDataAdapter(strSQL4, CSUD)
            data_set4 = New DataSet()
            data_adapter4.Fill(data_set4)
            kk4 = data_set4.Tables(0).Rows.Count - 1
            If kk4 >= 0 Then
                data_row4 = data_set4.Tables(0).Rows(kk4)

                taab1 = Val(data_row4.Item("unumber"))
            End If
            ' Next moves only while the following number does not exceed the largest unumber; with
            ' no rows taab1 stays 0 and the click does nothing.
            If taab1 >= Val(ToolStripTextBox1.Text.Trim) + 1 Then
                lod_card(Val(ToolStripTextBox1.Text.Trim) + 1)
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4215")
        End Try
    End Sub

    ''' <summary>
    ''' Delete button: removes the loaded unit by serial after confirmation and refills the list.
    ''' </summary>
    Private Sub ToolStripButton3_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripButton3.Click
        Try
            ' A fresh card (serial 0) has no stored unit to delete.
            If lode_unet_ser = 0 Then Exit Sub
            If MessageBox.Show("هل تريد حذف البطاقة بالتأكيد", "تنبيه", MessageBoxButtons.OKCancel, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign) = DialogResult.OK Then

                delet_record1("unites", "serial", lode_unet_ser)
                MsgBox("تم حذف الوحدة بنجاح", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
                ' Only the list is refreshed here; the text boxes and lode_unet_ser still show the
                ' deleted unit until another card is loaded or the form is reset.
                strSQL1 = "select * from unites order by unumber ASC"
                data_adapter1 = New SqlDataAdapter(strSQL1, CSUD)
                data_set1 = New DataSet()
                data_adapter1.Fill(data_set1)
                kk1 = data_set1.Tables(0).Rows.Count - 1
                ListView1.Items.Clear()
                For ty As Integer = 0 To kk1 Step 1
                    data_row1 = data_set1.Tables(0).Rows(ty)
                    Item = ListView1.Items.Add(data_row1.Item("unumber"))
                    Item.SubItems.Add(data_row1.Item("uname"))
                    Item.SubItems.Add(data_row1.Item("uname1"))
                Next
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4216")
        End Try
    End Sub

    Private Sub ToolStripTextBox1_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripTextBox1.Click

    End Sub

    ''' <summary>
    ''' Enter (character 13) in the number box loads the typed card. Leaving the box does the same,
    ''' so a number typed and tabbed away from is loaded too.
    ''' </summary>
    Private Sub ToolStripTextBox1_KeyPress(sender As System.Object, e As System.Windows.Forms.KeyPressEventArgs) Handles ToolStripTextBox1.KeyPress
        If e.KeyChar = Chr(13) Then
            lod_card(Val(ToolStripTextBox1.Text.Trim))
        End If
    End Sub

    Private Sub ToolStripTextBox1_Leave(sender As Object, e As System.EventArgs) Handles ToolStripTextBox1.Leave
        lod_card(Val(ToolStripTextBox1.Text.Trim))
    End Sub

    ''' <summary>
    ''' Loads the clicked list item as the current card. It reads both names from sub-items 1 and 2,
    ''' then finds the stored row matching both to get its number, serial and uname2.
    ''' </summary>
    Private Sub ListView1_Click(sender As Object, e As EventArgs) Handles ListView1.Click
        Try
            ' With single selection the loop runs once; if several items are selected, the last
            ' one's names win.
            For Each Item1 As ListViewItem In ListView1.SelectedItems
                TextBox1.Text = Item1.SubItems.Item(1).Text.Trim
                TextBox2.Text = Item1.SubItems.Item(2).Text.Trim
            Next
            strSQL3 = "select * from unites where uname = @uname and uname1 = @uname1"
            data_adapter3 = New SqlDataAdapter(strSQL3, CSUD)
            data_adapter3.SelectCommand.Parameters.AddWithValue("@uname", TextBox1.Text.Trim)
            data_adapter3.SelectCommand.Parameters.AddWithValue("@uname1", TextBox2.Text.Trim)
            data_set3 = New DataSet()
            data_adapter3.Fill(data_set3)
            kk3 = data_set3.Tables(0).Rows.Count - 1
            ' When no row matches both names, the text boxes keep the clicked names but the number
            ' and serial are left as they were.
            If kk3 >= 0 Then
                data_row3 = data_set3.Tables(0).Rows(kk3)
                ToolStripTextBox1.Text = Val(data_row3.Item("unumber"))
                bba = ToolStripTextBox1.Text
                lode_unet_ser = data_row3.Item("serial")
                ToolStripLabel4.Text = data_row3.Item("uname2")
                ToolStripLabel5.Visible = False
                TextBox1.Text = data_row3.Item("uname")
                TextBox2.Text = data_row3.Item("uname1")
            End If
            ' Mode is set to "o" even when no row matched, so the next save is treated as an
            ' update of whatever serial is held.
            boi = "o"
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4416")
        End Try
    End Sub

End Class
