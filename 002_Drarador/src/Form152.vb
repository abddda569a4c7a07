' Builds a dashboard window. On load it shows the weekday and the Gregorian and Hijri dates, and
' fills an employee drop-down from SQL Server. A timer keeps a digital label and an analog clock
' current and centred in PanelEx1, and the bubble buttons each open another form. Loading relies
' on module-level state shared with the rest of the program: the dooaa1 flag, tarkhname, the
' connection CSUD, and the strSQL2, data_adapter2, data_set2, data_row2 and kk2 working variables.
' Two helpers format a DateTime under a fixed US English or Saudi Arabic culture.
Imports DevComponents.DotNetBar
Imports DevComponents.DotNetBar.Controls
Imports DevComponents.Editors
Imports System.IO.Ports
Imports System.Net.Mail
Imports System.Security
Imports System.Security.Cryptography
Imports System.Security.Cryptography.X509Certificates
Imports DesktopSerialIO.Core
Imports System.Globalization

Imports System.Data.SqlClient
Imports System.Diagnostics

Partial Public Class Form152
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Designer-created components. WithEvents lets the form's event handlers attach to them by
    ''' name.
    ''' </summary>
    Friend WithEvents Process1 As System.Diagnostics.Process
    Friend WithEvents ButtonX1 As DevComponents.DotNetBar.ButtonX
    Friend WithEvents ColumnHeader19 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader21 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader20 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader23 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader22 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents ToolStripMenuItem3 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents ColumnHeader24 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ToolStripMenuItem55 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents ListView7 As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader26 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader27 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader28 As System.Windows.Forms.ColumnHeader
    Friend WithEvents Process2 As System.Diagnostics.Process
    Friend WithEvents ColumnHeader25 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader29 As System.Windows.Forms.ColumnHeader
    Friend WithEvents BubbleButton15 As DevComponents.DotNetBar.BubbleButton
    Friend WithEvents BubbleButton16 As DevComponents.DotNetBar.BubbleButton
    Friend WithEvents BubbleButton18 As DevComponents.DotNetBar.BubbleButton
    Friend WithEvents BubbleButton20 As DevComponents.DotNetBar.BubbleButton
    Friend WithEvents BubbleButton21 As DevComponents.DotNetBar.BubbleButton
    Friend WithEvents BubbleButton23 As DevComponents.DotNetBar.BubbleButton
    Friend WithEvents BubbleButton22 As DevComponents.DotNetBar.BubbleButton
    Friend WithEvents ComboBoxEx2 As DevComponents.DotNetBar.Controls.ComboBoxEx
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents ComboItem1 As DevComponents.Editors.ComboItem
    Friend WithEvents ComboItem2 As DevComponents.Editors.ComboItem
    Friend WithEvents ComboItem3 As DevComponents.Editors.ComboItem
    Friend WithEvents ComboItem4 As DevComponents.Editors.ComboItem
    Friend WithEvents Process3 As System.Diagnostics.Process
    Friend WithEvents MonthCalendarAdv1 As DevComponents.Editors.DateTimeAdv.MonthCalendarAdv
    Friend WithEvents BubbleBarTab2 As DevComponents.DotNetBar.BubbleBarTab
    Friend WithEvents BubbleButton25 As DevComponents.DotNetBar.BubbleButton
    Friend WithEvents BubbleButton26 As DevComponents.DotNetBar.BubbleButton
    Friend WithEvents BubbleButton27 As DevComponents.DotNetBar.BubbleButton
    Friend WithEvents BubbleButton24 As DevComponents.DotNetBar.BubbleButton
    Friend WithEvents BubbleButton14 As DevComponents.DotNetBar.BubbleButton

    ''' <summary>
    ''' Each click creates and shows a new modeless instance, so repeated clicks open several
    ''' windows. The other bubble-button handlers below follow the same pattern.
    ''' </summary>
    Private Sub BubbleButton5_Click(ByVal sender As System.Object, ByVal e As DevComponents.DotNetBar.ClickEventArgs) Handles BubbleButton5.Click
        Dim Form151 As New Form151
        Form151.Show()

    End Sub

    Private Sub BubbleButton4_Click(ByVal sender As System.Object, ByVal e As DevComponents.DotNetBar.ClickEventArgs) Handles BubbleButton4.Click
        Dim Form168 As New Form168
        Form168.Show()

    End Sub

    Private Sub BubbleButton3_Click(ByVal sender As System.Object, ByVal e As DevComponents.DotNetBar.ClickEventArgs) Handles BubbleButton3.Click
        Dim Form171 As New Form171
        Form171.Show()


    End Sub

    Private Sub Form152_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try


            ' dooaa1 stays at 2 while loading runs. It is set back to 1 after loading, and again
            ' in Finally, so it returns to 1 even when an exception escapes.
            dooaa1 = 2

            MonthCalendarAdv1.DisplayMonth = Now
            Try

                ' This inner block swallows any error, so a failure in the clock or date labels
                ' never stops the employee list from loading.
                AnalogClockControl1.Left = (PanelEx1.Width / 2) - (AnalogClockControl1.Width / 2)
                Label1.Text = Format(Today, "dddd")
                Label2.Text = Format(Today, "yyyy/MM/dd")
                ' This overwrites the formatted date just assigned. Label2 ends up showing
                ' miladi_date, and Label3 shows Hijri_date.
                Label2.Text = miladi_date

                Label3.Text = Hijri_date


            Catch ex As Exception
            End Try
            Try


                ComboBoxEx1.Items.Clear()


                ' When tarkhname equals one fixed value, the taa60 = '0' condition is dropped, so
                ' every agent '2' employee is listed. In all other cases only those with taa60 =
                ' '0' are listed. Both lists are sorted by nan.
                If tarkhname = "سامي فؤاد نصار" Then
                    strSQL2 = "select * from employee where agent = '2' order by nan"
                Else
                    strSQL2 = "select * from employee where agent = '2' and taa60 = '0' order by nan"
                End If


                data_adapter2 = New SqlDataAdapter(strSQL2, CSUD)
                data_set2 = New DataSet
                data_adapter2.Fill(data_set2)
                ' kk2 is the last row index, so an empty result gives -1. In that case the loop is
                ' skipped, no entries are added and ComboBoxEx1.Text is left unchanged.
                kk2 = data_set2.Tables(0).Rows.Count - 1
                If kk2 >= 0 Then
                    For i = 0 To kk2
                        data_row2 = data_set2.Tables(0).Rows(i)
                        ' The shared catch-all entry is added only before the first row. For
                        ' example, three rows give ComboBoxEx1 four items (the catch-all plus
                        ' three names), while ComboBoxEx2 receives only the catch-all.
                        If i = 0 Then
                            ComboBoxEx1.Items.Add("عرض الكل")
                            ComboBoxEx2.Items.Add("عرض الكل")

                        End If

                        ComboBoxEx1.Items.Add(data_row2("nan"))


                    Next
                    ' This selects the catch-all entry at index 0, so the initial view covers
                    ' every employee.
                    ComboBoxEx1.Text = ComboBoxEx1.Items.Item(0)
                End If
            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4437")
            End Try

            dooaa1 = 1

            ' The Integer 0 is implicitly converted to the text "0".
            Label7.Text = 0

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4440")
        Finally
            dooaa1 = 1
        End Try
    End Sub

    ''' <summary>
    ''' Formats gDate under the en-US culture, so the Gregorian calendar and Latin digits apply
    ''' whatever the machine culture is. A Nothing format falls back to the general "G" pattern.
    ''' </summary>
    Function Todate2(ByVal gDate As DateTime, Optional ByVal format As String = Nothing) As String
        Todate2 = gDate.ToString(format, New System.Globalization.CultureInfo("en-us"))
    End Function
    ''' <summary>
    ''' The ar-SA culture's default calendar is Hijri (Umm al-Qura), so the same DateTime is
    ''' rendered as a Hijri date.
    ''' </summary>
    Function ToHijra(ByVal gDate As DateTime, Optional ByVal format As String = Nothing) As String
        ToHijra = gDate.ToString(format, New System.Globalization.CultureInfo("AR-SA"))
    End Function
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        ' The "tt" designator comes from the current culture, so the AM/PM text follows machine
        ' settings.
        Label4.Text = Format(Now(), "h:mm:ss tt")

        AnalogClockControl1.Value = Now
        ' Controls are re-centred on every tick so they stay centred after the panel is resized.
        ' The Double result is rounded to even when assigned to Left. For example, panel 300 and
        ' clock 101 gives 150 - 50.5 = 99.5, which rounds to 100.
        AnalogClockControl1.Left = (PanelEx1.Width / 2) - (AnalogClockControl1.Width / 2)
        MonthCalendarAdv1.Left = (PanelEx1.Width / 2) - (MonthCalendarAdv1.Width / 2)

        Label1.Left = (PanelEx1.Width / 2) - (Label1.Width / 2)
        Label4.Left = (PanelEx1.Width / 2) - (Label4.Width / 2)
    End Sub

    Private Sub BubbleButton1_Click(ByVal sender As System.Object, ByVal e As DevComponents.DotNetBar.ClickEventArgs) Handles BubbleButton1.Click
        Dim Form172 As New Form172
        Form172.Show()

    End Sub

    Private Sub BubbleButton2_Click(ByVal sender As System.Object, ByVal e As DevComponents.DotNetBar.ClickEventArgs) Handles BubbleButton2.Click
        Dim Form173 As New Form173
        Form173.Show()

    End Sub

    Private Sub BubbleButton7_Click(ByVal sender As System.Object, ByVal e As DevComponents.DotNetBar.ClickEventArgs) Handles BubbleButton7.Click
        Dim Form174 As New Form174
        Form174.Show()

    End Sub

    Private Sub BubbleButton8_Click(ByVal sender As System.Object, ByVal e As DevComponents.DotNetBar.ClickEventArgs) Handles BubbleButton8.Click
        ' This opens Form2 rather than a similarly numbered form, under a local name of its own.
        Dim Select_type As New Form2
        Select_type.Show()

    End Sub

    Private Sub BubbleButton13_Click(ByVal sender As System.Object, ByVal e As DevComponents.DotNetBar.ClickEventArgs) Handles BubbleButton13.Click
        Dim Form196 As New Form196
        Form196.Show()

    End Sub
End Class
