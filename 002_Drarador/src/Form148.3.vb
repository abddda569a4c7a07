' Fills the manufacturing form's selection lists from the database and then opens a bill, using
' values that other code leaves in shared variables. Load fills both store combo boxes from
' stores1, ComboBox3 from drarador026 and ComboBox4 from drarador029. It then either starts a new
' bill or loads the one whose number was passed in through `number`. The helper routines run
' one-off INSERT and DELETE statements. Each helper opens its own connection and closes it in a
' Finally block.
Imports System.Data.SqlClient

Partial Public Class Form148
    Inherits System.Windows.Forms.Form

    Private Sub Form148_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        ' When mt_fa is 1, activating the form resets it to 0, unless shr1 is 1.
        If mt_fa = 1 AndAlso shr1 <> 1 Then mt_fa = 0
    End Sub

    Private Sub Form148_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Click
        ' Clicking the form's own surface hides both list boxes.
        ListBox11.Visible = False

        ListBox2.Visible = False
    End Sub

    Private Sub Form148_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load


        Try


            ' Both tool strips are drawn with the same mnuColoring color table.
            ToolStrip1.Renderer = New ToolStripProfessionalRenderer(mnuColoring)

            ToolStrip2.Renderer = New ToolStripProfessionalRenderer(mnuColoring)
            Me.Cursor = Cursors.WaitCursor

            cler_datagrid()

            ComboBox1.Items.Clear()

            ComboBox2.Items.Clear()

            ' Rows come back sorted by sdef ascending, so row kk2 is the store with the highest
            ' sdef. For example, with sdef values 1, 2 and 3, kk2 is 2 and that last row's sname
            ' becomes the fallback default.
            strSQL2 = "select * from stores1 order by sdef asc"

            data_adapter2 = New SqlClient.SqlDataAdapter(strSQL2, CSUD)

            data_set2 = New DataSet()

            data_adapter2.Fill(data_set2)

            kk2 = data_set2.Tables(0).Rows.Count - 1


            ' With no stores defined, a message is shown, stor is set to 1 and Form62 is shown in
            ' place of this form.
            If kk2 < 0 Then

                Call MsgBox("عذراً يجب تعريف مستودعات قبل البدء بعملية التصنيع", MsgBoxStyle.MsgBoxRight Or MsgBoxStyle.Information, "تنبيه")

                Dim f = New Form62

                Me.Close()

                stor = 1

                f.Show()

                Exit Sub

            End If


            For i = 0 To kk2

                data_row2 = data_set2.Tables(0).Rows(i)

                ComboBox1.Items.Add(data_row2("sname"))
                ComboBox2.Items.Add(data_row2("sname"))
            Next


            data_row2 = data_set2.Tables(0).Rows(kk2)

            str22 = data_row2("sname")


            ' A saved default of "0" or an empty string counts as unset, so the last store by sdef
            ' is used instead.
            If bas35 = "0" Or bas35 = "" Then

                ComboBox1.Text = str22

            Else

                ComboBox1.Text = bas35

            End If


            If bas36 = "0" Or bas36 = "" Then

                ComboBox2.Text = str22

            Else

                ComboBox2.Text = bas36

            End If

            ' An empty `number` is treated as 0. The value is copied into now_number_bill and then
            ' cleared, so it is read only once here.
            If number = "" Then

                number = 0

            End If

            now_number_bill = number

            number = ""


            ComboBox3.Items.Clear()

            strSQL1 = "select * from drarador026 "

            data_adapter1 = New SqlClient.SqlDataAdapter(strSQL1, CSUD)

            data_set1 = New DataSet()

            data_adapter1.Fill(data_set1)

            kk1 = data_set1.Tables(0).Rows.Count - 1

            ' If drarador026 is empty, Load ends here. ComboBox4 stays unfilled and no bill is
            ' opened.
            If kk1 < 0 Then
                Me.Cursor = Cursors.Default
                Exit Sub
            End If

            For i = 0 To kk1

                data_row1 = data_set1.Tables(0).Rows(i)

                ' close_lan "1" or "3" lists the taa01 column and "2" lists taa02. Any other value
                ' adds nothing, leaving ComboBox3 empty.
                If close_lan = "1" Or close_lan = "3" Then

                    ComboBox3.Items.Add(data_row1("taa01"))

                ElseIf close_lan = "2" Then

                    ComboBox3.Items.Add(data_row1("taa02"))

                End If

            Next


            ComboBox4.Items.Clear()

            strSQL1 = "select * from drarador029 "

            data_adapter1 = New SqlClient.SqlDataAdapter(strSQL1, CSUD)

            data_set1 = New DataSet()

            data_adapter1.Fill(data_set1)

            kk1 = data_set1.Tables(0).Rows.Count - 1

            ' If drarador029 is empty, Load ends here and no bill is opened.
            If kk1 < 0 Then
                Me.Cursor = Cursors.Default
                Exit Sub
            End If

            For i = 0 To kk1

                data_row1 = data_set1.Tables(0).Rows(i)

                ComboBox4.Items.Add(data_row1("taa01"))

            Next

            ComboBox4.Text = bas253

            ' When uc36 is 1, the bas253 value is shown but cannot be changed.
            If uc36 = 1 Then

                ComboBox4.Enabled = False
            Else

                ComboBox4.Enabled = True

            End If

            ' A value of 0 starts a new bill through the first button's handler. A positive number
            ' is placed in the text box and loaded by running its Leave handler. A negative value
            ' does neither.
            If now_number_bill = 0 Then
                ToolStripButton1_Click(sender, e)
            ElseIf now_number_bill > 0 Then
                ToolStripTextBox1.Text = now_number_bill
                ToolStripTextBox1_Leave(sender, e)
            End If
            Me.Cursor = Cursors.Default
        Catch ex As Exception

            ' Any failure while loading restores the cursor and shows the exception text.
            Me.Cursor = Cursors.Default

            Call MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2010")

        End Try

    End Sub

    ''' <summary>
    ''' Inserts one row of ten string values by position, since no column list is given, so the
    ''' table must have exactly ten columns in matching order.
    ''' </summary>
    Sub insert_record101(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String,
                        ByVal t5 As String, ByVal t6 As String, ByVal t7 As String, ByVal t8 As String, ByVal t9 As String, ByVal t10 As String)

        oCmd = New SqlClient.SqlCommand

        oCmd.Connection = New SqlClient.SqlConnection(CSUD)

        Dim s_tring As String

        s_tring = "insert into " & table_name & " values (@t1,@t2,@t3,@t4,@t5,@t6,@t7,@t8,@t9,@t10)"

        Dim Command_ As New SqlCommand(s_tring, oCmd.Connection)

        Dim values() As String = {t1, t2, t3, t4, t5, t6, t7, t8, t9, t10}
        For n As Integer = 0 To values.Length - 1
            ' Parameter names are built from the index, so n = 0 gives "@t1" and n = 9 gives
            ' "@t10". Nothing-valued arguments are stored as empty strings.
            Command_.Parameters.AddWithValue("@t" & (n + 1), If(values(n), ""))
        Next

        Try

            oCmd.Connection.Open()

            Command_.ExecuteNonQuery()
        Catch ex As Exception

            ' Errors from opening the connection or running the insert are shown to the user
            ' instead of being passed to the caller.
            Call MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2930")

        Finally

            oCmd.Connection.Close()

        End Try

    End Sub

    Sub delet_record100(ByVal table_name As String)

        oCmd = New SqlClient.SqlCommand

        oCmd.Connection = New SqlClient.SqlConnection(CSUD)

        Dim s_tring As String

        ' There is no WHERE clause, so every row in the named table is removed.
        s_tring = "delete from " & table_name

        Dim Command_ As New SqlClient.SqlCommand(s_tring, oCmd.Connection)

        Try

            oCmd.Connection.Open()

            Command_.ExecuteNonQuery()
        Catch ex As Exception

            Call MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2001")

        Finally

            oCmd.Connection.Close()

        End Try

    End Sub

    Sub insert_record100(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String,
                        ByVal t5 As String, ByVal t6 As String, ByVal t7 As String, ByVal t8 As String, ByVal t9 As String, ByVal t10 As String,
                         ByVal t11 As String, ByVal t12 As String)

        oCmd = New SqlClient.SqlCommand

        oCmd.Connection = New SqlClient.SqlConnection(CSUD)

        Dim s_tring As String

        s_tring = "insert into " & table_name & " values (@t1,@t2,@t3,@t4,@t5,@t6,@t7,@t8,@t9,@t10,@t11,@t12)"

        Dim Command_ As New SqlCommand(s_tring, oCmd.Connection)

        Dim values() As String = {t1, t2, t3, t4, t5, t6, t7, t8, t9, t10, t11, t12}
        For n As Integer = 0 To values.Length - 1
            Command_.Parameters.AddWithValue("@t" & (n + 1), If(values(n), ""))
        Next

        Try

            oCmd.Connection.Open()

            Command_.ExecuteNonQuery()
        Catch ex As Exception

            Call MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2003")

        Finally

            oCmd.Connection.Close()

        End Try

    End Sub


End Class
