' Loads stored settings into this form's controls and writes settings back to the database through
' a family of UPDATE helpers. On load, values held outside the form (bas*, use_valid, aml, flat1,
' flat2, bnshow and others) are copied into check boxes, radio buttons, text boxes and date
' pickers, with fixed defaults for empty, zero or too-small values. Two currency combo boxes are
' filled from the currency table over CSUD. ff_lodd1 is 2 while loading and 1 afterwards. Each
' update helper builds its own statement from column-name and value pairs, binds the values as
' @p0, @p1 and so on, and opens and closes its own connection.
Imports System.IO.Ports
Imports System.Windows.Forms.DataVisualization.Charting
Imports System.Data.SqlClient
Imports System.Security.Cryptography
Imports System.Drawing.Drawing2D
Imports System.Drawing.Printing

Partial Public Class Form10
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Passed to the tool strip renderer as its color table, so MenuColoring must convert to
    ''' ProfessionalColorTable or the cast in Form10_Load throws.
    ''' </summary>
    Dim mnuColoring As New MenuColoring
    ''' <summary>
    ''' Scratch objects used only by the currency query in Form10_Load; they are reassigned on every
    ''' load.
    ''' </summary>
    Dim data_adapter2 As SqlDataAdapter
    Dim data_set2 As DataSet
    Dim data_row2 As DataRow
    Dim strSQL2 As String
    Dim kk2 As Integer
    ''' <summary>
    ''' Load-state marker: set to 2 at the start of Form10_Load and back to 1 in its Finally block,
    ''' even when loading fails partway.
    ''' </summary>
    Public ff_lodd1 As Integer

    ''' <summary>
    ''' Records whether bas788 was empty when the form loaded: an empty string if it was, otherwise
    ''' "1" (the integer 1 assigned to a String).
    ''' </summary>
    Public L_bas788 As String

    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox2 As System.Windows.Forms.CheckBox
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents DateTimePicker1 As System.Windows.Forms.DateTimePicker
    Friend WithEvents CheckBox4 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox3 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox5 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox6 As System.Windows.Forms.CheckBox
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents ToolStripLabel1 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents ComboBox3 As System.Windows.Forms.ComboBox
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents RadioButton1 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton2 As System.Windows.Forms.RadioButton
    Friend WithEvents CheckBox7 As System.Windows.Forms.CheckBox
    Friend WithEvents TextBox3 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox4 As System.Windows.Forms.TextBox
    Friend WithEvents ComboBox1 As System.Windows.Forms.ComboBox
    Friend WithEvents TextBox5 As System.Windows.Forms.TextBox
    Friend WithEvents RadioButton4 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton3 As System.Windows.Forms.RadioButton
    Friend WithEvents TextBox6 As System.Windows.Forms.TextBox
    Friend WithEvents CheckBox8 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox9 As System.Windows.Forms.CheckBox
    Friend WithEvents DateTimePicker2 As System.Windows.Forms.DateTimePicker
    Friend WithEvents RadioButton5 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton6 As System.Windows.Forms.RadioButton
    Friend WithEvents CheckBox10 As System.Windows.Forms.CheckBox
    Friend WithEvents TextBox7 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox8 As System.Windows.Forms.TextBox
    Friend WithEvents DateTimePicker3 As System.Windows.Forms.DateTimePicker
    Friend WithEvents DateTimePicker4 As System.Windows.Forms.DateTimePicker

    Private Sub Form10_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load

        Try
            ' Set before any control is touched, so the flag already reads 2 while the control
            ' values below change.
            ff_lodd1 = 2
            ' If this cast fails, the outer Catch skips every setting below, but the Finally block
            ' still resets ff_lodd1.
            ToolStrip1.Renderer = New ToolStripProfessionalRenderer(CType(mnuColoring, ProfessionalColorTable))
            ToolStripLabel1.Text = comp_name
            DateTimePicker1.Value = ffdate
            ' Val reads only the leading numeric part of the text, so non-numeric or empty input
            ' becomes 0.
            TextBox1.Text = Val(f_count)

            ' Non-positive counts fall back to 1: "" gives 0, which shows "1"; "-3" shows "1"; "4"
            ' shows "4". The same rule fills TextBox18 to TextBox21 below.
            If Val(bas444) <= 0 Then
                TextBox2.Text = "1"
            Else
                TextBox2.Text = Val(bas444)
            End If

            If Val(bas781) <= 0 Then
                TextBox18.Text = "1"
            Else
                TextBox18.Text = Val(bas781)
            End If

            If Val(bas782) <= 0 Then
                TextBox19.Text = "1"
            Else
                TextBox19.Text = Val(bas782)
            End If

            If Val(bas783) <= 0 Then
                TextBox20.Text = "1"
            Else
                TextBox20.Text = Val(bas783)
            End If

            If Val(bas784) <= 0 Then
                TextBox21.Text = "1"
            Else
                TextBox21.Text = Val(bas784)
            End If

            ' Any non-zero value checks the box. Only 0 leaves it unchecked.
            If use_valid = 0 Then
                CheckBox2.Checked = False
            Else
                CheckBox2.Checked = True
            End If

            If aml = 0 Then
                CheckBox1.Checked = False
            Else
                CheckBox1.Checked = True
            End If

            If bas28 = 0 Then
                CheckBox4.Checked = False
            Else
                CheckBox4.Checked = True
            End If

            ' Checked only for the exact pair flat1 = 1 and flat2 = 0; any other combination
            ' clears it.
            If flat1 = 1 And flat2 = 0 Then
                CheckBox3.Checked = True
            Else
                CheckBox3.Checked = False
            End If

            ' The mapping is inverted: "1" clears the box and "0" checks it. Any other value
            ' leaves the box in its designer state.
            If bnshow = "1" Then
                CheckBox6.Checked = False
            ElseIf bnshow = "0" Then
                CheckBox6.Checked = True
            End If


            ' The empty test comes first. Both empty and 0 check the box, and any other number
            ' clears it.
            If bas63 = "" Then
                CheckBox5.Checked = True
            ElseIf bas63 = 0 Then
                CheckBox5.Checked = True
            Else
                CheckBox5.Checked = False
            End If


            ' Only the value 1 selects RadioButton2; empty or any other value selects
            ' RadioButton1.
            If bas565 = "" Then
                RadioButton1.Checked = True
            ElseIf bas565 = 1 Then
                RadioButton2.Checked = True
            Else
                RadioButton1.Checked = True
            End If

            ' Only "2" selects RadioButton5; "1", empty or anything else selects RadioButton6.
            If bas191 = "1" Then
                RadioButton6.Checked = True
            ElseIf bas191 = "2" Then
                RadioButton5.Checked = True
            Else
                RadioButton6.Checked = True
            End If

            If bas566 = "" Then
                CheckBox7.Checked = False
            ElseIf bas566 = 1 Then
                CheckBox7.Checked = True
            Else
                CheckBox7.Checked = False
            End If

            TextBox3.Text = bas578
            TextBox4.Text = bas584

            ' Values of 10 or less, including empty (Val gives 0), show 400. For example, "8"
            ' shows 400 and "12" shows "12". The else branch writes the raw text, not the Val
            ' result.
            If Val(bas647) <= 10 Then
                TextBox5.Text = 400
            Else
                TextBox5.Text = bas647
            End If
            If Val(bas408) = 1 Then
                CheckBox9.Checked = True
            Else
                CheckBox9.Checked = False
            End If

            ' An empty value leaves the picker at its current value. Otherwise the text is
            ' converted to a Date, and text that cannot convert throws into the outer Catch.
            If bas419 = "" Then
            Else
                DateTimePicker2.Value = bas419
            End If


            If bas788 = "" Then
                RadioButton10.Checked = True
                L_bas788 = ""
            Else
                RadioButton9.Checked = True
                L_bas788 = 1
            End If


            TextBox22.Text = bas789

            ' This inner Try lets a failed currency query show its own message while the rest of
            ' the settings still load.
            Try
                ComboBox3.Items.Clear()
                ComboBox1.Items.Clear()
                strSQL2 = "select * from currency order by csymbol"
                data_adapter2 = New SqlDataAdapter(strSQL2, CSUD)
                data_set2 = New DataSet
                data_adapter2.Fill(data_set2)
                ' Upper index of the loop. With no rows it becomes -1, so the loop does not run
                ' and both lists stay empty.
                kk2 = data_set2.Tables(0).Rows.Count - 1
                For l As Integer = 0 To kk2
                    data_row2 = data_set2.Tables(0).Rows(l)
                    ' Both lists are filled from the same row in the same pass, so index i in
                    ' ComboBox3 and index i in ComboBox1 belong to the same currency row.
                    ComboBox3.Items.Add(data_row2("cname"))
                    ComboBox1.Items.Add(data_row2("unite"))
                Next
                ' Set after the lists are filled. A stored name that is not among the items still
                ' appears as free text.
                ComboBox3.Text = bas42
                ComboBox1.Text = bas159
            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4735")
            End Try


            ' Only "1" selects RadioButton4; any other value selects RadioButton3.
            If bas649 = "" Then
                RadioButton3.Checked = True
            ElseIf bas649 = "1" Then
                RadioButton4.Checked = True
            Else
                RadioButton3.Checked = True
            End If

            ' Empty is replaced by 0 here; bas654_empty keeps TextBox6's default of 15 further down.
            Dim bas654_empty As Boolean = (bas654 = "")
            If bas654 = "" Then
                ' This overwrites the shared value itself, so code outside this form will
                ' afterwards see 0 instead of an empty string.
                bas654 = 0
            End If

            If bas618 = "1" Then
                CheckBox10.Checked = True
            Else
                CheckBox10.Checked = False
            End If

            If bas749 = "" Then
                ' An empty value falls back to a fixed Arabic default label; TextBox16 and
                ' TextBox12 below follow the same pattern.
                TextBox15.Text = "ضريبة التبغ"
            Else
                TextBox15.Text = bas749
            End If
            ' Val makes this box show 0 for empty or non-numeric stored text, unlike TextBox8,
            ' which shows the raw text.
            TextBox7.Text = Val(bas619)
            TextBox8.Text = bas631

            If bas750 = "1" Then
                CheckBox11.Checked = True
            Else
                CheckBox11.Checked = False
            End If

            If bas751 = "" Then
                TextBox16.Text = "ضريبة خصم المنبع"

            Else
                TextBox16.Text = bas751
            End If
            TextBox14.Text = Val(bas752)
            TextBox13.Text = bas753


            If bas653 = "1" Then
                CheckBox8.Checked = True
            Else
                CheckBox8.Checked = False
            End If
            ' Called directly because setting Checked to a value it already has does not raise
            ' CheckedChanged. This way the handler runs once with the loaded state in either case.
            CheckBox8_CheckedChanged(sender, e)


            If bas718 = "" Then
                ' Each default is built as a Date in the current year. The four quarters default
                ' to 01/01–03/31, 04/01–06/30, 07/01–09/30 and 10/01–12/31, each paired with a
                ' count box that defaults to 15.
                DateTimePicker3.Value = New Date(Now.Year, 1, 1)
            Else
                DateTimePicker3.Value = bas718
            End If

            If bas719 = "" Then
                DateTimePicker4.Value = New Date(Now.Year, 3, 31)
            Else
                DateTimePicker4.Value = bas719
            End If

            If bas654_empty Then
                TextBox6.Text = 15
            Else
                TextBox6.Text = bas654
            End If

            If bas721 = "" Then
                DateTimePicker6.Value = New Date(Now.Year, 4, 1)
            Else
                DateTimePicker6.Value = bas721
            End If
            If bas722 = "" Then
                DateTimePicker5.Value = New Date(Now.Year, 6, 30)
            Else
                DateTimePicker5.Value = bas722
            End If
            If bas720 = "" Then
                TextBox9.Text = 15
            Else
                TextBox9.Text = bas720
            End If

            If bas724 = "" Then
                DateTimePicker8.Value = New Date(Now.Year, 7, 1)
            Else
                DateTimePicker8.Value = bas724
            End If
            If bas725 = "" Then
                DateTimePicker7.Value = New Date(Now.Year, 9, 30)
            Else
                DateTimePicker7.Value = bas725
            End If
            If bas723 = "" Then
                TextBox10.Text = 15
            Else
                TextBox10.Text = bas723
            End If

            If bas727 = "" Then
                DateTimePicker10.Value = New Date(Now.Year, 10, 1)
            Else
                DateTimePicker10.Value = bas727
            End If
            If bas728 = "" Then
                DateTimePicker9.Value = New Date(Now.Year, 12, 31)
            Else
                DateTimePicker9.Value = bas728
            End If
            If bas726 = "" Then
                TextBox11.Text = 15
            Else
                TextBox11.Text = bas726
            End If

            If bas730 = "" Then
                TextBox12.Text = "المندوب"
            Else
                TextBox12.Text = bas730
            End If

            ' Empty and "1" both select RadioButton8; every other value selects RadioButton7.
            If bas738 = "" Or bas738 = "1" Then
                RadioButton8.Checked = True
            Else
                RadioButton7.Checked = True
            End If


            TextBox17.Text = bas786

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1345")
        Finally
            ' Runs on both success and failure, so the flag always returns to 1 once loading ends.
            ff_lodd1 = 1
        End Try

    End Sub


    Public Sub update_record3(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String)

        ' The shared oCmd only holds the new connection; the statement itself runs through oCmd1
        ' on that same connection.
        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSUD)
        Dim strSQL As String = "update " & table_name & " set " & t1 & " = @p0 where " & t3 & " = @p1"
        Dim oCmd1 As New SqlClient.SqlCommand(strSQL, oCmd.Connection)
        Dim values() As String = {t2, t4}
        For i As Integer = 0 To values.Length - 1
            ' A Nothing value is sent as an empty string, so every placeholder always has a value
            ' bound.
            oCmd1.Parameters.AddWithValue("@p" & i, If(values(i), ""))
        Next

        Try
            oCmd.Connection.Open()
            oCmd1.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4835")
        Finally
            oCmd.Connection.Close()
        End Try

    End Sub
    ''' <summary>
    ''' Writes t1 into column sys6 of the row whose serial is 1. It uses the CSDD connection string,
    ''' not the CSUD used by the other helpers.
    ''' </summary>
    Public Sub update_record2(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String)

        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSDD)
        Dim strSQL As String = "update " & table_name & " set  sys6 = @p0 where serial = 1 "
        Dim oCmd1 As New SqlClient.SqlCommand(strSQL, oCmd.Connection)
        oCmd1.Parameters.AddWithValue("@p0", If(t1, ""))

        Try
            oCmd.Connection.Open()
            oCmd1.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1064")
        Finally
            oCmd.Connection.Close()
        End Try

    End Sub
    Public Sub update_record(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String, ByVal t5 As String, ByVal t6 As String, ByVal t7 As String, ByVal t8 As String, ByVal t9 As String, ByVal t10 As String, ByVal t11 As String, ByVal t12 As String, ByVal t13 As String, ByVal t14 As String, ByVal t15 As String, ByVal t16 As String, ByVal t17 As String, ByVal t18 As String, ByVal t19 As String, ByVal t20 As String, ByVal t21 As String, ByVal t22 As String, ByVal t23 As String, ByVal t24 As String, ByVal t25 As String, ByVal t26 As String, ByVal t27 As String, ByVal t28 As String)

        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSUD)
        Dim strSQL As String = "update " & table_name & " set  " & t1 & " = @p0 ," & t3 & " = @p1," & t5 & " = @p2," & t7 & " = @p3," & t9 & " = @p4," & t11 & " = @p5," & t13 & " = @p6," & t15 & " = @p7," & t17 & " = @p8," & t19 & " = @p9," & t21 & " = @p10," & t23 & " = @p11," & t25 & " = @p12," & t27 & " = @p13  "
        Dim oCmd1 As New SqlClient.SqlCommand(strSQL, oCmd.Connection)
        ' The array order must match the order of the columns in strSQL: values(i) is bound to
        ' @p{i}, which follows column t(2i+1).
        Dim values() As String = {t2, t4, t6, t8, t10, t12, t14, t16, t18, t20, t22, t24, t26, t28}
        For i As Integer = 0 To values.Length - 1
            oCmd1.Parameters.AddWithValue("@p" & i, If(values(i), ""))
        Next

        Try
            oCmd.Connection.Open()
            oCmd1.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1347")
        Finally
            oCmd.Connection.Close()
        End Try

    End Sub

    ''' <summary>
    ''' Builds the same 14-pair statement as update_record, without the trailing spaces, and applies
    ''' it to every row of the table. The two helpers differ only in the error code they show.
    ''' </summary>
    Public Sub update_record1(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String, ByVal t5 As String, ByVal t6 As String, ByVal t7 As String, ByVal t8 As String, ByVal t9 As String, ByVal t10 As String, ByVal t11 As String, ByVal t12 As String, ByVal t13 As String, ByVal t14 As String, ByVal t15 As String, ByVal t16 As String, ByVal t17 As String, ByVal t18 As String, ByVal t19 As String, ByVal t20 As String, ByVal t21 As String, ByVal t22 As String, ByVal t23 As String, ByVal t24 As String, ByVal t25 As String, ByVal t26 As String, ByVal t27 As String, ByVal t28 As String)

        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSUD)
        Dim strSQL As String = "update " & table_name & " set  " & t1 & " = @p0 ," & t3 & " = @p1," & t5 & " = @p2," & t7 & " = @p3," & t9 & " = @p4," & t11 & " = @p5," & t13 & " = @p6," & t15 & " = @p7," & t17 & " = @p8," & t19 & " = @p9," & t21 & " = @p10," & t23 & " = @p11," & t25 & " = @p12," & t27 & " = @p13"
        Dim oCmd1 As New SqlClient.SqlCommand(strSQL, oCmd.Connection)
        Dim values() As String = {t2, t4, t6, t8, t10, t12, t14, t16, t18, t20, t22, t24, t26, t28}
        For i As Integer = 0 To values.Length - 1
            oCmd1.Parameters.AddWithValue("@p" & i, If(values(i), ""))
        Next

        Try
            oCmd.Connection.Open()
            oCmd1.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4577")
        Finally
            oCmd.Connection.Close()
        End Try

    End Sub


    Public Sub update_record4(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String, ByVal t5 As String, ByVal t6 As String, ByVal t7 As String, ByVal t8 As String, ByVal t9 As String, ByVal t10 As String, ByVal t11 As String, ByVal t12 As String, ByVal t13 As String, ByVal t14 As String, ByVal t15 As String, ByVal t16 As String, ByVal t17 As String, ByVal t18 As String, ByVal t19 As String, ByVal t20 As String, ByVal t21 As String, ByVal t22 As String, ByVal t23 As String, ByVal t24 As String, ByVal t25 As String, ByVal t26 As String, ByVal t27 As String, ByVal t28 As String, ByVal t29 As String, ByVal t30 As String, ByVal t31 As String, ByVal t32 As String, ByVal t33 As String, ByVal t34 As String, ByVal t35 As String, ByVal t36 As String, ByVal t37 As String, ByVal t38 As String, ByVal t39 As String, ByVal t40 As String, ByVal t41 As String, ByVal t42 As String, ByVal t43 As String, ByVal t44 As String, ByVal t45 As String, ByVal t46 As String, ByVal t47 As String, ByVal t48 As String, ByVal t49 As String, ByVal t50 As String, ByVal t51 As String, ByVal t52 As String)

        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSUD)
        Dim strSQL As String = "update " & table_name & " set  " & t1 & " = @p0 ," & t3 & " = @p1," & t5 & " = @p2," & t7 & " = @p3," & t9 & " = @p4," & t11 & " = @p5," & t13 & " = @p6," & t15 & " = @p7," & t17 & " = @p8," & t19 & " = @p9," & t21 & " = @p10," & t23 & " = @p11," & t25 & " = @p12," & t27 & " = @p13," & t29 & " = @p14," & t31 & " = @p15," & t33 & " = @p16," & t35 & " = @p17," & t37 & " = @p18," & t39 & " = @p19," & t41 & " = @p20," & t43 & " = @p21," & t45 & " = @p22," & t47 & " = @p23," & t49 & " = @p24," & t51 & " = @p25"
        Dim oCmd1 As New SqlClient.SqlCommand(strSQL, oCmd.Connection)
        ' Holds the 26 values in the same order as the columns in strSQL. Adding or removing a
        ' pair means changing both the statement text and this array.
        Dim values() As String = {t2, t4, t6, t8, t10, t12, t14, t16, t18, t20, t22, t24, t26, t28, t30, t32, t34, t36, t38, t40, t42, t44, t46, t48, t50, t52}
        For i As Integer = 0 To values.Length - 1
            oCmd1.Parameters.AddWithValue("@p" & i, If(values(i), ""))
        Next

        ' Open and execute share one Try, so a failed connection and a failed statement both show
        ' the same message. The Finally block closes the connection in either case.
        Try
            oCmd.Connection.Open()
            oCmd1.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A5094")
        Finally
            oCmd.Connection.Close()
        End Try

    End Sub

    ''' <summary>
    ''' Closes the form without writing anything back; values changed in the controls are saved only
    ''' through the update helpers.
    ''' </summary>
    Private Sub ToolStripButton5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton5.Click
        Me.Close()
    End Sub


End Class
