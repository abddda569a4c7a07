' Sets up Form72's settings screen on load. It syncs two switches with stored flags, fills the
' user list, fills many combo boxes from the currency, drarador026, drarador029 and treetable
' tables, shows a stored picture, and sets the order-mode controls. Each loader reads through
' SqlDataAdapter with the connection string CSUD into class-level adapter, data set and row
' fields, so the loaders overwrite one another's results and run one after another, as Form72_Load
' calls them. When a combo's stored value is empty, the loaders fall back to bas42 for currencies
' or to the row flagged taa03 = '1'. Errors are caught in each method and shown in a message box
' with a code, which leaves the rest of that method undone.
Imports System.IO
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports DevComponents.DotNetBar
Imports System.Drawing.Drawing2D
Imports System.Drawing.Bitmap
Imports System.Drawing.Imaging
Imports System.Drawing

Partial Public Class Form72
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fills four combo boxes with the same acom list, taken from treetable rows whose aend is '3'
    ''' or '2' and sorted by acom, so all four share one order.
    ''' </summary>
    Private Sub La_aco()
        ' The string "0" converts to Integer 0, and the row count minus one replaces it below.
        Dim qureey As Integer = "0"
        ComboBox25.Items.Clear()
        ComboBox24.Items.Clear()
        ComboBox45.Items.Clear()
        ComboBox65.Items.Clear()
        strSQL2 = "select * from treetable where aend ='3' or aend ='2' order by acom "
        data_adapter2 = New SqlDataAdapter(strSQL2, CSUD)
        data_set2 = New DataSet
        data_adapter2.Fill(data_set2)
        qureey = data_set2.Tables(0).Rows.Count - 1
        ' An empty result gives qureey = -1, so the loop is skipped and the four lists stay empty
        ' after the Clear calls.
        If qureey >= 0 Then
            For i = "0" To qureey
                data_row = data_set2.Tables(0).Rows(i)
                ComboBox25.Items.Add(data_row("acom"))
                ComboBox24.Items.Add(data_row("acom"))
                ComboBox45.Items.Add(data_row("acom"))
                ComboBox65.Items.Add(data_row("acom"))
            Next
        End If
    End Sub
    ''' <summary>
    ''' Writes t2 into column t1 of table_name. The statement has no WHERE clause, so every row of
    ''' that table receives the value; the callers here pass basics1 and basics2.
    ''' </summary>
    Public Sub Update_record22(ByVal table_name As String,
               ByVal t1 As String,
               ByVal t2 As String)
        Dim oSQL As String
        Try
            oCmd = New SqlClient.SqlCommand
            oCmd.Connection = New SqlClient.SqlConnection(CSUD)
            ' Table and column names are joined into the SQL text because parameters can carry
            ' only values; only the value goes through @value.
            oSQL = "update " & table_name & " set " &
                            t1 & " = @value"

            Dim updateCmd As New SqlClient.SqlCommand(oSQL, oCmd.Connection)
            ' A Nothing t2 is stored as an empty string. Callers here pass numbers such as 37 and
            ' 0, which the String parameter receives as "37" and "0".
            updateCmd.Parameters.AddWithValue("@value", If(t2, ""))
            ' The connection is opened only after the command is built, and the Finally block
            ' closes it whether ExecuteNonQuery succeeds or throws. An error is shown with code
            ' A4817 and not rethrown, so Form72_Load still sets its in-memory value afterwards.
            oCmd.Connection.Open()
            updateCmd.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4817")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Order matters: the two flag checks write defaults first, the lists are filled next, and the
    ''' bas652 block at the end reads the value that may have been set at the top. An exception
    ''' anywhere, such as selecting in an empty list, jumps to the single Catch and skips every
    ''' later step.
    ''' </summary>
    Private Sub Form72_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try

            ' When bas16 is "1" and bas652 has no value yet, 37 is written both to basics1 and to
            ' the in-memory bas652, so the block at the end of this method takes the "37" branch.
            If bas16 = "1" And bas652 = Nothing Then
                Update_record22("basics1", "bas652", 37)
                bas652 = 37
                SwitchButton1.Value = True
            End If

            ' An empty or "0" bas785 is normalised to 0 and saved to basics2 with the switch off.
            ' "1" turns the switch on without a write, and any other value leaves SwitchButton2
            ' unchanged.
            If bas785 = "0" Or bas785 = "" Then
                bas785 = 0
                Update_record22("basics2", "bas785", bas785)
                SwitchButton2.Value = False
            ElseIf bas785 = "1" Then
                bas785 = 1
                SwitchButton2.Value = True
            End If

            ListBox1.Items.Clear()
            ' Lists every uname from user_gaid in ListBox1, sorted by uname.
            strSQL2 = "select * from user_gaid order by uname"
            data_adapter2 = New SqlDataAdapter(strSQL2, CSUD)
            data_set2 = New DataSet
            data_adapter2.Fill(data_set2)
            kk = data_set2.Tables(0).Rows.Count - 1
            ' With no users kk is -1 and the loop does not run, but SetSelected(0) below then
            ' throws and ends the load.
            For i = "0" To kk
                data_row2 = data_set2.Tables(0).Rows(i)
                li = data_row2("uname")
                ListBox1.Items.Add(li)
            Next

            ' These loaders share the strSQL10, data_adapter10, data_set10 and kk10 fields, so
            ' each must finish before the next starts; each one clears and refills only its own
            ' combos.
            Call Lod_c1()
            Call Lod_c23()
            Call Lod_c26()
            Call Lod_c31()
            Call Lod_c32()
            Call Lod_c40()
            Call Lod_c46()
            Call Lod_c56()
            Call Lod_c69()

            Call La_aco()
            ' Selects the first entry of each list. ListBox6 is not filled in this method, so it
            ' must already hold an item or this line throws.
            ListBox1.SetSelected(0, True)

            ListBox6.SetSelected(0, True)

            ' Looks up the picture stored on the hamzaph row whose txt is 'POS'.
            strSQL11 = "select * from hamzaph where txt = 'POS' "
            data_adapter11 = New SqlDataAdapter(strSQL11, CSUD)
            data_set11 = New DataSet
            data_adapter11.Fill(data_set11)
            kk11 = data_set11.Tables(0).Rows.Count - 1
            ' kk11 = 0 means exactly one row, whose photo bytes are decoded through a MemoryStream
            ' into PictureBox1. With no row, or with several, the box is cleared instead.
            If kk11 = "0" Then
                Dim image As Byte() = DirectCast(data_set11.Tables(0).Rows(kk11)("photo"), Byte())
                Dim ms As New MemoryStream(image)
                PictureBox1.Image = System.Drawing.Image.FromStream(ms)
            Else
                PictureBox1.Image = Nothing
                ' pi1 becomes the assembly path minus its last 14 characters, plus wph.jpg; for
                ' example, D:\x\abcdefghij.exe becomes D:\x\wph.jpg.
                pi1 = System.Reflection.Assembly.GetExecutingAssembly().Location
                pi1 = pi1.Substring(0, pi1.Length - 14)
                pi1 = pi1 & "wph.jpg"
            End If
            ' Refills Column2's six choices in a fixed order, so each item keeps the same index on
            ' every load.
            Column2.Items.Clear()
            Column2.Items.Add("مستهلك")
            Column2.Items.Add("مفرق")
            Column2.Items.Add("تصدير")
            Column2.Items.Add("موزع")
            Column2.Items.Add("1/2جملة")
            Column2.Items.Add("جملة")

            ' bas652 chooses between two modes. "37" shows DataGridView7 and Label274 and labels
            ' CheckBox48 for the order-number system; any other value hides both and labels it for
            ' the queue system.
            If bas652 = "37" Then
                SwitchButton1.Value = True
                DataGridView7.Visible = True
                Label274.Visible = True
                CheckBox48.Text = "استخدام نظام رقم الطلب"
                ' Right-aligns CheckBox48 with CheckBox234 after the text change. With CheckBox234
                ' at Left 100 and Width 200, and CheckBox48 150 wide, Left becomes 150 and both
                ' end at 300.
                CheckBox48.Left = CheckBox234.Left + CheckBox234.Width - CheckBox48.Width
            Else
                ' An empty bas652 becomes "67" in memory only; nothing is written to the database
                ' here.
                If bas652 = "" Then bas652 = "67"
                SwitchButton1.Value = False
                DataGridView7.Visible = False
                Label274.Visible = False
                CheckBox48.Text = "استخدام نظام الدور"
                CheckBox48.Left = CheckBox234.Left + CheckBox234.Width - CheckBox48.Width
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1134")
        End Try
    End Sub
    ''' <summary>
    ''' Lists every currency cname in ComboBox23 and shows bas61, or bas42 when bas61 is empty. The
    ''' other currency loaders below follow this pattern, each with its own combo, setting field and
    ''' error code.
    ''' </summary>
    Public Sub Lod_c23()
        Try
            ComboBox23.Items.Clear()
            strSQL10 = "select * from currency "
            data_adapter10 = New SqlDataAdapter(strSQL10, CSUD)
            data_set10 = New DataSet
            data_adapter10.Fill(data_set10)
            kk10 = data_set10.Tables(0).Rows.Count - 1
            ' An empty currency table gives kk10 = -1, so nothing is added and only the text is
            ' set.
            For i As Integer = "0" To kk10
                data_row10 = data_set10.Tables(0).Rows(i)
                ComboBox23.Items.Add(data_row10("cname"))
            Next
            If bas61 = "" Then
                ComboBox23.Text = bas42
            Else
                ComboBox23.Text = bas61
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2513")

        End Try
    End Sub
    ''' <summary>
    ''' Same currency fill for ComboBox46, showing bas418 or, when it is empty, bas42.
    ''' </summary>
    Public Sub Lod_c46()
        Try
            ComboBox46.Items.Clear()
            strSQL10 = "select * from currency "
            data_adapter10 = New SqlDataAdapter(strSQL10, CSUD)
            data_set10 = New DataSet
            data_adapter10.Fill(data_set10)
            kk10 = data_set10.Tables(0).Rows.Count - 1
            For i As Integer = "0" To kk10
                data_row10 = data_set10.Tables(0).Rows(i)
                ComboBox46.Items.Add(data_row10("cname"))
            Next
            If bas418 = "" Then
                ComboBox46.Text = bas42
            Else
                ComboBox46.Text = bas418
            End If
        Catch ex As Exception
            ' Reports the same code, A2513, as Lod_c23 and Lod_c1.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2513")

        End Try
    End Sub
    ''' <summary>
    ''' Fills thirteen combo boxes from drarador026 and two from drarador029, taking taa01 when
    ''' close_lan is "1" or "3" and taa02 when it is "2". It then sets the text of ComboBox1, 38, 3
    ''' and 27 from their stored fields or, when a field is empty, from the table's taa03 = '1' row.
    ''' </summary>
    Public Sub Lod_c1()
        Try
            ComboBox13.Items.Clear()
            ComboBox14.Items.Clear()
            ComboBox50.Items.Clear()
            ComboBox51.Items.Clear()
            ComboBox1.Items.Clear()
            ComboBox44.Items.Clear()
            ComboBox52.Items.Clear()
            ComboBox38.Items.Clear()
            ComboBox54.Items.Clear()
            ComboBox57.Items.Clear()
            ComboBox19.Items.Clear()
            ComboBox58.Items.Clear()
            ComboBox61.Items.Clear()

            strSQL10 = "select * from drarador026 "
            data_adapter10 = New SqlDataAdapter(strSQL10, CSUD)
            data_set10 = New DataSet
            data_adapter10.Fill(data_set10)
            kk10 = data_set10.Tables(0).Rows.Count - 1
            For i As Integer = "0" To kk10
                data_row10 = data_set10.Tables(0).Rows(i)
                ' close_lan is checked per row. For any value other than "1", "2" or "3", no
                ' branch runs and the thirteen lists stay empty.
                If close_lan = "1" Or close_lan = "3" Then
                    ComboBox13.Items.Add(data_row10("taa01"))
                    ComboBox14.Items.Add(data_row10("taa01"))
                    ComboBox50.Items.Add(data_row10("taa01"))
                    ComboBox51.Items.Add(data_row10("taa01"))
                    ComboBox1.Items.Add(data_row10("taa01"))
                    ComboBox44.Items.Add(data_row10("taa01"))
                    ComboBox52.Items.Add(data_row10("taa01"))
                    ComboBox38.Items.Add(data_row10("taa01"))
                    ComboBox54.Items.Add(data_row10("taa01"))
                    ComboBox57.Items.Add(data_row10("taa01"))
                    ComboBox19.Items.Add(data_row10("taa01"))
                    ComboBox61.Items.Add(data_row10("taa01"))
                    ComboBox58.Items.Add(data_row10("taa01"))
                ElseIf close_lan = "2" Then
                    ComboBox13.Items.Add(data_row10("taa02"))
                    ComboBox14.Items.Add(data_row10("taa02"))
                    ComboBox50.Items.Add(data_row10("taa02"))
                    ComboBox51.Items.Add(data_row10("taa02"))
                    ComboBox1.Items.Add(data_row10("taa02"))
                    ComboBox44.Items.Add(data_row10("taa02"))
                    ComboBox52.Items.Add(data_row10("taa02"))
                    ComboBox38.Items.Add(data_row10("taa02"))
                    ComboBox54.Items.Add(data_row10("taa02"))
                    ComboBox57.Items.Add(data_row10("taa02"))
                    ComboBox19.Items.Add(data_row10("taa02"))
                    ComboBox61.Items.Add(data_row10("taa02"))
                    ComboBox58.Items.Add(data_row10("taa02"))
                End If
            Next
            ' A non-empty bas245 becomes ComboBox1's text directly; only an empty one triggers the
            ' flagged-row lookup.
            If bas245 = "" Then
                query13 = "select * from drarador026 where taa03 ='1'"
                data_adapter13 = New SqlDataAdapter(query13, CSUD)
                data_set13 = New DataSet
                data_adapter13.Fill(data_set13)
                kk13 = data_set13.Tables(0).Rows.Count - 1
                ' kk13 = 0 means exactly one flagged row. With none or several, ComboBox1 is left
                ' without a selection.
                If kk13 = 0 Then
                    data_row13 = data_set13.Tables(0).Rows(kk13)
                    If close_lan = "1" Or close_lan = "3" Then
                        ComboBox1.Text = data_row13("taa01")
                    ElseIf close_lan = "2" Then
                        ComboBox1.Text = data_row13("taa02")
                    End If
                End If
            Else
                ComboBox1.Text = bas245
            End If
            ' ComboBox38 repeats the same lookup with bas350, so data_set13 is fetched again
            ' rather than reused.
            If bas350 = "" Then
                query13 = "select * from drarador026 where taa03 ='1'"
                data_adapter13 = New SqlDataAdapter(query13, CSUD)
                data_set13 = New DataSet
                data_adapter13.Fill(data_set13)
                kk13 = data_set13.Tables(0).Rows.Count - 1
                If kk13 = 0 Then
                    data_row13 = data_set13.Tables(0).Rows(kk13)
                    If close_lan = "1" Or close_lan = "3" Then
                        ComboBox38.Text = data_row13("taa01")
                    ElseIf close_lan = "2" Then
                        ComboBox38.Text = data_row13("taa02")
                    End If
                End If
            Else
                ComboBox38.Text = bas350
            End If

            ' ComboBox3 and ComboBox27 are cleared here, just before their drarador029 refill,
            ' rather than at the top with the other combos.
            ComboBox3.Items.Clear()
            ComboBox27.Items.Clear()
            strSQL10 = "select * from drarador029 "
            data_adapter10 = New SqlDataAdapter(strSQL10, CSUD)
            data_set10 = New DataSet
            data_adapter10.Fill(data_set10)
            kk10 = data_set10.Tables(0).Rows.Count - 1
            For i As Integer = "0" To kk10
                data_row10 = data_set10.Tables(0).Rows(i)
                If close_lan = "1" Or close_lan = "3" Then
                    ComboBox3.Items.Add(data_row10("taa01"))
                    ComboBox27.Items.Add(data_row10("taa01"))
                ElseIf close_lan = "2" Then
                    ComboBox3.Items.Add(data_row10("taa02"))
                    ComboBox27.Items.Add(data_row10("taa02"))
                End If

            Next
            ' Same fallback as above for the drarador029 lists: the flagged row becomes the
            ' list's text.
            If bas253 = "" Then
                query13 = "select * from drarador029 where taa03 ='1'"
                data_adapter13 = New SqlDataAdapter(query13, CSUD)
                data_set13 = New DataSet
                data_adapter13.Fill(data_set13)
                kk13 = data_set13.Tables(0).Rows.Count - 1
                If kk13 = 0 Then
                    data_row13 = data_set13.Tables(0).Rows(kk13)
                    If close_lan = "1" Or close_lan = "3" Then
                        ComboBox3.Text = data_row13("taa01")
                    ElseIf close_lan = "2" Then
                        ComboBox3.Text = data_row13("taa02")
                    End If
                End If
            Else
                ComboBox3.Text = bas253
            End If

            ' ComboBox27 repeats the flagged-row lookup, using bas254.
            If bas254 = "" Then
                query13 = "select * from drarador029 where taa03 ='1'"
                data_adapter13 = New SqlDataAdapter(query13, CSUD)
                data_set13 = New DataSet
                data_adapter13.Fill(data_set13)
                kk13 = data_set13.Tables(0).Rows.Count - 1
                If kk13 = 0 Then
                    data_row13 = data_set13.Tables(0).Rows(kk13)
                    If close_lan = "1" Or close_lan = "3" Then
                        ComboBox27.Text = data_row13("taa01")
                    ElseIf close_lan = "2" Then
                        ComboBox27.Text = data_row13("taa02")
                    End If
                End If
            Else
                ComboBox27.Text = bas254
            End If

        Catch ex As Exception
            ' A failure anywhere in this method skips every later step; for example, an error on
            ' drarador026 leaves ComboBox3 and ComboBox27 untouched.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2513")

        End Try
    End Sub
    ''' <summary>
    ''' Same currency fill for ComboBox32, showing bas189 or, when it is empty, bas42.
    ''' </summary>
    Public Sub Lod_c32()
        Try
            ComboBox32.Items.Clear()
            strSQL10 = "select * from currency "
            data_adapter10 = New SqlDataAdapter(strSQL10, CSUD)
            data_set10 = New DataSet
            data_adapter10.Fill(data_set10)
            kk10 = data_set10.Tables(0).Rows.Count - 1
            For i As Integer = "0" To kk10
                data_row10 = data_set10.Tables(0).Rows(i)
                ComboBox32.Items.Add(data_row10("cname"))
            Next
            If bas189 = "" Then
                ComboBox32.Text = bas42
            Else
                ComboBox32.Text = bas189
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2513")

        End Try
    End Sub
    ''' <summary>
    ''' Same currency fill for ComboBox26 with bas44, reporting R1130 on error.
    ''' </summary>
    Public Sub Lod_c26()
        Try
            ComboBox26.Items.Clear()
            strSQL10 = "select * from currency "
            data_adapter10 = New SqlDataAdapter(strSQL10, CSUD)
            data_set10 = New DataSet
            data_adapter10.Fill(data_set10)
            kk10 = data_set10.Tables(0).Rows.Count - 1
            For i As Integer = "0" To kk10
                data_row10 = data_set10.Tables(0).Rows(i)
                ComboBox26.Items.Add(data_row10("cname"))
            Next
            If bas44 = "" Then
                ComboBox26.Text = bas42
            Else
                ComboBox26.Text = bas44
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - R1130")

        End Try
    End Sub
    ''' <summary>
    ''' Same currency fill for ComboBox69, using s_not as the stored value.
    ''' </summary>
    Public Sub Lod_c69()
        Try
            ComboBox69.Items.Clear()
            strSQL10 = "select * from currency "
            data_adapter10 = New SqlDataAdapter(strSQL10, CSUD)
            data_set10 = New DataSet
            data_adapter10.Fill(data_set10)
            kk10 = data_set10.Tables(0).Rows.Count - 1
            For i As Integer = "0" To kk10
                data_row10 = data_set10.Tables(0).Rows(i)
                ComboBox69.Items.Add(data_row10("cname"))
            Next
            If s_not = "" Then
                ComboBox69.Text = bas42
            Else
                ComboBox69.Text = s_not
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A5235")

        End Try

    End Sub
    ''' <summary>
    ''' Same currency fill for ComboBox40, showing bas354 or, when it is empty, bas42.
    ''' </summary>
    Public Sub Lod_c40()
        Try
            ComboBox40.Items.Clear()
            strSQL10 = "select * from currency "
            data_adapter10 = New SqlDataAdapter(strSQL10, CSUD)
            data_set10 = New DataSet
            data_adapter10.Fill(data_set10)
            kk10 = data_set10.Tables(0).Rows.Count - 1
            For i As Integer = "0" To kk10
                data_row10 = data_set10.Tables(0).Rows(i)
                ComboBox40.Items.Add(data_row10("cname"))
            Next
            If bas354 = "" Then
                ComboBox40.Text = bas42
            Else
                ComboBox40.Text = bas354
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4164")

        End Try
    End Sub
    ''' <summary>
    ''' Same currency fill for ComboBox31 with bas102. Form72_Load calls it before La_aco.
    ''' </summary>
    Public Sub Lod_c31()
        Try
            ComboBox31.Items.Clear()
            strSQL10 = "select * from currency "
            data_adapter10 = New SqlDataAdapter(strSQL10, CSUD)
            data_set10 = New DataSet
            data_adapter10.Fill(data_set10)
            kk10 = data_set10.Tables(0).Rows.Count - 1
            For i As Integer = "0" To kk10
                data_row10 = data_set10.Tables(0).Rows(i)
                ComboBox31.Items.Add(data_row10("cname"))
            Next
            If bas102 = "" Then
                ComboBox31.Text = bas42
            Else
                ComboBox31.Text = bas102
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2768")
        End Try

    End Sub
End Class
