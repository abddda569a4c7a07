' Database helpers and a grid handler for Form113. The methods run SQL built at run time against
' the connection string CSUD. They delete rows or drop a table, total the debt and credit of a
' table into an acounts row, load the last matching addres row into form fields, and insert 33
' values into a table. The field oCmd is shared: each delete method gives it a new connection, and
' insert_record3 opens whatever connection it already holds, so oCmd must be set before that call.
' Double-clicking a grid row stores the row's number in number and opens a form chosen by the
' row's type text.
Imports System.Data.SqlClient
Imports System.Data
Imports System.Drawing.Printing.PrinterSettings
Imports System.Drawing.Printing
Imports JbsaPrintDataGridView

Partial Public Class Form113
    Inherits System.Windows.Forms.Form

    Friend WithEvents Column19 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column12 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column6 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column7 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    Friend WithEvents TextBox29 As System.Windows.Forms.TextBox
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents ToolStripDropDownButton1 As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents ToolStripMenuItem9 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem05 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents ListView1 As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader2 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader3 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader4 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader5 As System.Windows.Forms.ColumnHeader
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents Button5 As System.Windows.Forms.Button
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents TextBox31 As System.Windows.Forms.TextBox
    Friend WithEvents ListBox1 As System.Windows.Forms.ListBox
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents Button6 As System.Windows.Forms.Button
    Friend WithEvents ProgressBar2 As System.Windows.Forms.ProgressBar
    Friend WithEvents Label38 As System.Windows.Forms.Label
    Friend WithEvents Button7 As System.Windows.Forms.Button
    Friend WithEvents Label39 As System.Windows.Forms.Label
    Friend WithEvents ComboBox5 As System.Windows.Forms.ComboBox
    Friend WithEvents TextBox32 As System.Windows.Forms.TextBox
    Friend WithEvents Label40 As System.Windows.Forms.Label

    ''' <summary>
    ''' Replaced by each delete method with a command on a new connection; insert_record3 reuses its
    ''' Connection instead of making one.
    ''' </summary>
    Private oCmd As SqlCommand
    ''' <summary>
    ''' xrr and the fields after it hold the last row read by new_acounts1; they keep their old
    ''' values when that lookup finds nothing. data_row is also reused by new_acounts as its loop
    ''' cursor.
    ''' </summary>
    Dim xrr As Integer
    Dim num1 As Integer
    Dim len1 As Integer
    Dim en1 As String
    Dim fi1 As String
    Dim em11 As String
    Dim em21 As String
    Dim pro As String
    Dim adate1 As String
    Dim d As String
    Dim serial As Integer
    Dim data_row As DataRow
    Dim fffra1 As String

    ''' <summary>
    ''' Removes every row of the named table. The name is pasted into the SQL text, so it must be a
    ''' valid table name. Errors are shown in a message box rather than raised to the caller.
    ''' </summary>
    Public Sub delet_record(ByVal table_name As String)

        ' وظيفة لحذف بيانات جدول
        oCmd = New SqlCommand()
        ' الحصول على قاعدة البيانات
        oCmd.Connection = New SqlConnection(CSUD)
        ' فتح قاعده البيانات للتعامل معها
        oCmd.Connection.Open()
        Dim mySQL As String
        ' استعلام
        mySQL = "delete from " & table_name
        ' The statement runs on the connection opened above, which the Finally block closes
        ' whether or not the delete succeeds.
        Dim sqlComm01 As SqlCommand = New SqlCommand(mySQL, oCmd.Connection)
        Try
            sqlComm01.ExecuteNonQuery()
        Catch myerror As Exception
            MsgBox(myerror.Message, vbExclamation, "DorroRio - A1460")
        Finally
            oCmd.Connection.Close()          ' close database
        End Try
    End Sub
    Public Sub delet_record1(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String)
        oCmd = New SqlCommand()
        oCmd.Connection = New SqlConnection(CSUD)
        oCmd.Connection.Open()
        Dim mySQL As String
        ' Only the value is a parameter; the column name t1 is pasted into the text. For example,
        ' ("x", "serial", "5") runs "delete from x where serial = @t2" with @t2 = "5".
        mySQL = "delete from " & table_name & " where " & t1 & " = @t2 "
        Dim sqlComm01 As SqlCommand = New SqlCommand(mySQL, oCmd.Connection)
        ' A Nothing value is sent as an empty string, so it matches empty text, not NULL.
        sqlComm01.Parameters.AddWithValue("@t2", If(t2, ""))
        Try
            sqlComm01.ExecuteNonQuery()
        Catch myerror As Exception
            MsgBox(myerror.Message, vbExclamation, "DorroRio - A4133")
        Finally
            oCmd.Connection.Close()          ' close database
        End Try
    End Sub
    Public Sub delet_table(ByVal table_name As String)
        Try
            oCmd = New SqlCommand()
            oCmd.Connection = New SqlConnection(CSUD)
            Dim mySQL As String
            ' Trim removes stray spaces around the name before it is pasted after "drop table".
            mySQL = "drop table " & table_name.Trim
            Dim sqlComm01 As SqlCommand = New SqlCommand(mySQL, oCmd.Connection)
            ' The connection is opened inside the Try, so a failure to connect is reported by the
            ' same message box, and the Finally block still calls Close.
            oCmd.Connection.Open()
            sqlComm01.ExecuteNonQuery()
        Catch myerror As Exception
            MsgBox(myerror.Message, vbExclamation, "DorroRio - A1463")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Totals the debt and credit columns over all rows of table names and hands the sums to
    ''' insert_record1 for the acounts table under name1. For example, rows with debt 100, 50, 0 and
    ''' credit 0, 20, 30 give deb 150 and crd 50. An empty table passes zeros.
    ''' </summary>
    Public Sub new_acounts(ByVal names As String, ByVal name1 As String)
        Dim dsAccounts As New DataSet
        Dim mySQL As String
        mySQL = "select * from " & names
        Dim cn1 As New SqlConnection(CSUD)
        ' The open and immediate close have no effect except throwing when the server can't be
        ' reached. No Try surrounds them, so that error goes to the caller.
        cn1.Open()
        cn1.Close()
        Dim dadpt As New SqlDataAdapter(mySQL, CSUD)
        dsAccounts = New DataSet
        dadpt.Fill(dsAccounts)  ' تنفيذ الأمر
        Dim nameaccount As String
        Dim deb As Decimal
        Dim crd As Decimal
        ' count1 is -1 when the table has no rows, which sends control to the zero insert.
        Dim count1 As Integer = dsAccounts.Tables(0).Rows.Count - 1
        If count1 < 0 Then
            insert_record1("acounts", name1, 0.0, 0.0)
            Exit Sub
        End If
        nameaccount = name1
        For c = 0 To count1
            data_row = dsAccounts.Tables(0).Rows(c)
            ' Each value is converted implicitly to Decimal, so a NULL debt or credit cell throws
            ' here.
            deb += data_row("debt")
            crd += data_row("credit")
        Next
        insert_record1("acounts", nameaccount, deb, crd)
    End Sub
    ''' <summary>
    ''' Reads every addres row whose acom equals names and copies only the last returned row into
    ''' the form fields. Without an ORDER BY, which row comes last depends on the order the server
    ''' returns.
    ''' </summary>
    Public Sub new_acounts1(ByVal names As String)
        Dim mySQL As String
        Dim dsAccounts As New DataSet
        mySQL = "select * from addres where acom = @acom"
        Dim cn1 As New SqlConnection(CSUD)
        cn1.Open()
        cn1.Close()
        Dim dadpt As New SqlDataAdapter(mySQL, CSUD)
        dadpt.SelectCommand.Parameters.AddWithValue("@acom", If(names, ""))
        dsAccounts = New DataSet
        dadpt.Fill(dsAccounts)  ' تنفيذ الأمر
        ' xrr is -1 when nothing matches, and then every field keeps the value from an earlier
        ' call.
        xrr = dsAccounts.Tables(0).Rows.Count - 1
        If xrr >= 0 Then
            data_row = dsAccounts.Tables(0).Rows(xrr)
            ' The implicit conversions throw if a selected column holds NULL or a value that
            ' doesn't fit the field's type.
            num1 = data_row("serial")
            fffra1 = data_row("fraction")
            pro = data_row("aprim")
            len1 = data_row("chek")
            en1 = data_row("webs")
            fi1 = data_row("email1")
            em11 = data_row("addr")
            em21 = data_row("box")
            adate1 = data_row("note")
        End If
    End Sub
    ''' <summary>
    ''' Inserts one row of exactly 33 values. There is no column list, so the table must have 33
    ''' columns, and t1 to t33 are matched to them in the table's column order.
    ''' </summary>
    Public Sub insert_record3(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String, ByVal t5 As String, ByVal t6 As String, ByVal t7 As String, ByVal t8 As String, ByVal t9 As String, ByVal t10 As String, ByVal t11 As String, ByVal t12 As String, ByVal t13 As String, ByVal t14 As String, ByVal t15 As String, ByVal t16 As String, ByVal t17 As String, ByVal t18 As String, ByVal t19 As String, ByVal t20 As String, ByVal t21 As String, ByVal t22 As String, ByVal t23 As String, ByVal t24 As String, ByVal t25 As String, ByVal t26 As String, ByVal t27 As String, ByVal t28 As String, ByVal t29 As String, ByVal t30 As String, ByVal t31 As String, ByVal t32 As String, ByVal t33 As String)
        Dim mySQL As String
        Dim values() As String = {t1, t2, t3, t4, t5, t6, t7, t8, t9, t10, t11, t12, t13, t14, t15, t16, t17, t18, t19, t20, t21, t22, t23, t24, t25, t26, t27, t28, t29, t30, t31, t32, t33}
        Dim paramNames(32) As String
        For i As Integer = 0 To 32
            ' Builds the names @p1 to @p33, used both in the SQL text and for the parameters, so
            ' the two always line up.
            paramNames(i) = "@p" & (i + 1).ToString()
        Next
        mySQL = "insert into " & table_name & " values ( " & String.Join(",", paramNames) & ")"
        Dim cm01 As SqlCommand = New SqlCommand(mySQL, oCmd.Connection)
        For i As Integer = 0 To 32
            ' Nothing values are sent as empty strings.
            cm01.Parameters.AddWithValue(paramNames(i), If(values(i), ""))
        Next
        Try
            ' Opens the connection left in oCmd by an earlier call; if oCmd was never set, the
            ' exception raised here falls outside the Catch.
            oCmd.Connection.Open()
            cm01.ExecuteNonQuery()
        Catch sqlerror As Exception
            MsgBox(sqlerror.Message, vbExclamation, "DorroRio - A1602")
        Finally
            oCmd.Connection.Close()    ' close database
        End Try
    End Sub
    Private Sub DataGridView1_MouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles DataGridView1.MouseDoubleClick
        Try
            ' The current row, not the row under the mouse pointer, decides what opens.
            Dim rowIndex As Integer = CInt(DataGridView1.CurrentRow.Index.ToString())

            ' Column19 holds the type text, Column12 the number and Column7 a variant code. A
            ' DBNull cell throws on assignment and is swallowed by the empty Catch.
            Dim nam1 As String = DataGridView1.Rows(rowIndex).Cells("Column19").Value
            Dim nam2 As String = DataGridView1.Rows(rowIndex).Cells("Column12").Value
            Dim nam3 As String = DataGridView1.Rows(rowIndex).Cells("Column7").Value

            ' A blank type opens nothing.
            If nam1 = "" Then

            ElseIf nam2 = "" Or nam2 <= 0 Then

            Else
                ' number takes the value from Column12 before any form is created, including for
                ' types that match no branch.
                number = nam2  ' رقم السند
                If nam1 = "دفع" Then
                    Dim fr = New Form6
                    fr.Show()
                ElseIf nam1 = "قبض" Then
                    Dim er = New Form8
                    er.Show()
                ElseIf nam1 = "قيد" Then
                    Dim ve = New Form120
                    ve.Show()
                ElseIf nam1 = "يومية" Then
                    Dim ad = New Form9
                    ad.Show()
                ElseIf nam1 = "ميزانية" Then
                    Dim cs = New Form14
                    cs.Show()
                ElseIf nam1 = "افتتاحي" Then
                    Dim ny = New Form20
                    ny.Show()
                ElseIf nam1 = "أول مدة" Then
                    Dim tr = New Form80
                    tr.Show()
                ElseIf nam1 = "شراء آجل" Then
                    Dim tr1 = New Form115
                    tr1.Show()
                ElseIf nam1 = "مبيع آجل" Or nam1 = "مبيع نقدي" Or nam1 = "مبيع بطاقة" Then

                    Invoice_Branch = Invoice_Branch

                    ' Code "0" or blank opens Form103, "1" Form130, "2" Form67 and "3" Form37. Any
                    ' other code opens nothing.
                    If nam3 = "0" Or nam3 = "" Then
                        number = nam2  ' رقم السند
                        Dim tr2 = New Form103
                        tr2.Show()
                    ElseIf nam3 = "1" Then
                        number = nam2  ' رقم السند
                        Dim tr6 = New Form130
                        tr6.Show()
                    ElseIf nam3 = "2" Then
                        number = nam2  ' رقم السند
                        Dim tr4 = New Form67
                        tr4.Show()
                    ElseIf nam3 = "3" Then
                        number = nam2  ' رقم السند
                        Dim tr3 = New Form37
                        tr3.Show()
                    End If

                ElseIf nam1 = "شراء نقدي" Then

                    ' Both purchase types open Form115, and both transfer types open Form66.
                    Dim tr11 = New Form115
                    tr11.Show()
                ElseIf nam1 = "مناقلة إدخال" Or nam1 = "مناقلة إخراج" Then

                    Dim tr5 = New Form66
                    tr5.Show()
                ElseIf nam1 = "مرتجع شراء آجل" Then

                    ' The two purchase return types share Form241, and the two sale return types
                    ' share Form176.
                    Dim tr7 = New Form241
                    tr7.Show()
                ElseIf nam1 = "مرتجع مبيع آجل" Then

                    Dim tr8 = New Form176
                    tr8.Show()
                ElseIf nam1 = "مرتجع شراء نقدي" Then

                    Dim tr9 = New Form241
                    tr9.Show()
                ElseIf nam1 = "مرتجع مبيع نقدي" Then

                    Dim tr0 = New Form176
                    tr0.Show()
                End If
            End If
        Catch myerror As Exception
        End Try
    End Sub
End Class
