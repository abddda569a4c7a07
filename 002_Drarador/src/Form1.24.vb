' Creates SQL Server tables of fixed shapes and inserts rows of text values into them, all through
' the connection string CSUD. Each table method follows one pattern: it puts a fresh command with
' a new connection into the shared oCmd field, opens that connection, runs one CREATE TABLE on a
' second command sharing it, and closes it in Finally. The insert_record methods gather their
' arguments into an array, build an INSERT with the placeholders @p0, @p1 and so on, and bind each
' value as a parameter. Errors never reach the caller: each method shows a message box whose
' caption joins main_title with its own code, so a caller cannot tell success from failure. Two
' handlers on TextBox13 route the Enter and Escape keys to the ButtonX2 and ButtonX3 click
' handlers.
Imports DevComponents.DotNetBar
Imports System.Data.SqlClient
Imports System.Data.OleDb
Imports forms3 = System.Windows.Forms
Imports System.DateTime
Imports Drarador.ReportMaterialtotal
Imports Drarador.ReportEmployee
Imports ZXing
Imports ZXing.QrCode

Imports System.Drawing.Image
Imports System.Drawing.Imaging
Imports System.Windows.Forms.DataVisualization
Imports System.Windows.Forms.DataVisualization.Charting


Imports System.Security.Permissions

Imports AxSHDocVw
Imports System.Drawing.Drawing2D
Imports System.Math
Imports System.Management

Imports AForge

Imports AForge.Video
Imports AForge.Video.DirectShow
Imports QRCoder

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

#Region "Methods Programmers"

    ''' <summary>
    ''' Creates a table whose first column, serial, is an identity primary key that starts at 1 and
    ''' steps by 1, followed by five varchar columns. An insert with no column list skips the
    ''' identity column, so a row here needs exactly five values, in the order debt, credit, acount,
    ''' declaration, bkind.
    ''' </summary>
    Public Sub insert_table56(ByVal table_name As String) 'create table function name

        ' oCmd is a form-level field, so each call replaces the command it held before; after
        ' return it still refers to this command, whose connection is closed.
        oCmd = New SqlCommand

        ' A new connection per call means none stays open between calls; cmd2 is bound to the same
        ' connection, so opening oCmd.Connection also opens the one cmd2 runs on.
        oCmd.Connection = New SqlConnection(CSUD)
        Dim cmd2 As SqlCommand
        cmd2 = New SqlCommand("", oCmd.Connection)

        Try
            ' Opening inside the Try means an unreachable server or a bad connection string is
            ' also reported through the message box rather than thrown to the caller.
            oCmd.Connection.Open()
            ' A table name cannot be sent as a SQL parameter, so it is spliced into the text after
            ' passing through QuoteTableName; if a table of that name already exists, SQL Server
            ' rejects the statement and control moves to the Catch.
            cmd2.CommandText = "create table " & QuoteTableName(table_name) & "(serial int not null Identity (1,1) primary key,debt varchar (20),credit varchar (20),acount varchar (100),declaration varchar (300),bkind varchar (10))"

            cmd2.ExecuteNonQuery()
        Catch ex As Exception

            ' The exception is shown and swallowed, so the caller goes on as if the table had been
            ' made. The caption code is different in every method, so a box points back to the
            ' method that raised it.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, main_title & " - " & "A1224")

        Finally
            ' Runs after success and after failure, even when Open itself threw; closing a
            ' SqlConnection that never opened does not raise.
            oCmd.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Same pattern, with five non-identity columns: acount as varchar(100), then bal1, round, bal2
    ''' and round_a as varchar(20). A row needs five values in that order.
    ''' </summary>
    Public Sub insert_table57(ByVal table_name As String) 'create table function name

        oCmd = New SqlCommand

        oCmd.Connection = New SqlConnection(CSUD)
        Dim cmd2 As SqlCommand
        cmd2 = New SqlCommand("", oCmd.Connection)

        Try
            oCmd.Connection.Open()
            cmd2.CommandText = "create table " & QuoteTableName(table_name) & "(serial int not null Identity (1,1) primary key,acount varchar (100),bal1 varchar (20),round varchar (20),bal2 varchar (20),round_a varchar (20))"

            cmd2.ExecuteNonQuery()
        Catch ex As Exception

            MsgBox(ex.Message, MsgBoxStyle.Exclamation, main_title & " - " & "A1225")

        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Twelve non-identity columns. flength and schek are int, so text bound to them must convert
    ''' to an integer on the server; the other ten are varchar of 50 to 150 characters.
    ''' </summary>
    Public Sub insert_table58(ByVal table_name As String) 'create table function name

        oCmd = New SqlCommand

        oCmd.Connection = New SqlConnection(CSUD)
        Dim cmd2 As SqlCommand
        cmd2 = New SqlCommand("", oCmd.Connection)

        Try
            oCmd.Connection.Open()
            cmd2.CommandText = "create table " & QuoteTableName(table_name) & "(serial int not null Identity (1,1) primary key,snumber varchar (50),sname varchar (100),sprim varchar (150),scom varchar (150),sfraction varchar (50),flength int,schek int,cost_cen varchar (150),cost_cen3 varchar (50),cost_cen4 varchar (50), stor_in varchar (50),stor_out varchar (50))"

            cmd2.ExecuteNonQuery()
        Catch ex As Exception

            MsgBox(ex.Message, MsgBoxStyle.Exclamation, main_title & " - " & "A1226")

        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Eleven non-identity columns. carde is varchar(MAX), so its length is not capped; dedate
    ''' holds at most 10 characters, and brank is int.
    ''' </summary>
    Public Sub insert_table59(ByVal table_name As String) 'create table function name

        oCmd = New SqlCommand

        oCmd.Connection = New SqlConnection(CSUD)
        Dim cmd2 As SqlCommand
        cmd2 = New SqlCommand("", oCmd.Connection)

        Try
            oCmd.Connection.Open()
            cmd2.CommandText = "create table " & QuoteTableName(table_name) & "(serial int not null Identity (1,1) primary key,rname varchar (150),rd varchar (50), rnumber varchar (50),declaration varchar (300),rsum varchar (50),ramo varchar (50),dedate varchar (10),rmade varchar (50),carde varchar(MAX),bname varchar (50),brank int)"

            cmd2.ExecuteNonQuery()
        Catch ex As Exception

            MsgBox(ex.Message, MsgBoxStyle.Exclamation, main_title & " - " & "A1227")

        Finally
            oCmd.Connection.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Nine non-identity columns, ending with the int column snum. insert_record22 binds nine
    ''' values, so its values would land in material, amo, unite, med, ssum, stor, gen_sum, scom and
    ''' snum, in that order.
    ''' </summary>
    Public Sub insert_table60(ByVal table_name As String) 'create table function name

        oCmd = New SqlCommand

        oCmd.Connection = New SqlConnection(CSUD)
        Dim cmd2 As SqlCommand
        cmd2 = New SqlCommand("", oCmd.Connection)

        Try
            oCmd.Connection.Open()
            cmd2.CommandText = "create table " & QuoteTableName(table_name) & "(serial int not null Identity (1,1) primary key ,material varchar (150),amo varchar (50),unite varchar (50),med varchar (50),ssum varchar (50), stor varchar (50),gen_sum varchar (50),scom varchar (150),snum int)"

            cmd2.ExecuteNonQuery()
        Catch ex As Exception

            MsgBox(ex.Message, MsgBoxStyle.Exclamation, main_title & " - " & "A1228")

        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Same as insert_table60 with bnumber varchar(30) added after snum, giving ten non-identity
    ''' columns, so a row here needs one value more than a row there.
    ''' </summary>
    Public Sub insert_table606(ByVal table_name As String) 'create table function name

        oCmd = New SqlCommand

        oCmd.Connection = New SqlConnection(CSUD)
        Dim cmd2 As SqlCommand
        cmd2 = New SqlCommand("", oCmd.Connection)

        Try
            oCmd.Connection.Open()
            cmd2.CommandText = "create table " & QuoteTableName(table_name) & "(serial int not null Identity (1,1) primary key ,material varchar (150),amo varchar (50),unite varchar (50),med varchar (50),ssum varchar (50), stor varchar (50),gen_sum varchar (50),scom varchar (150), snum int , bnumber varchar (30))"

            cmd2.ExecuteNonQuery()
        Catch ex As Exception

            MsgBox(ex.Message, MsgBoxStyle.Exclamation, main_title & " - " & "A1229")

        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Six non-identity columns, with snum the only int. insert_table161 builds the same schema;
    ''' the two differ only in the caption code they show on failure.
    ''' </summary>
    Public Sub insert_table61(ByVal table_name As String) 'create table function name

        oCmd = New SqlCommand

        oCmd.Connection = New SqlConnection(CSUD)
        Dim cmd2 As SqlCommand
        cmd2 = New SqlCommand("", oCmd.Connection)

        Try
            oCmd.Connection.Open()
            cmd2.CommandText = "create table " & QuoteTableName(table_name) & "(serial int not null Identity (1,1) primary key,deb varchar (50),acount varchar (150),decl varchar (300),gsum varchar (50),scom varchar (150),snum int)"

            cmd2.ExecuteNonQuery()
        Catch ex As Exception

            MsgBox(ex.Message, MsgBoxStyle.Exclamation, main_title & " - " & "A1230")

        Finally
            oCmd.Connection.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Extends the insert_table61 shape with bnumber, kind and mrk, giving nine non-identity
    ''' columns in all, the same count as the values insert_record22 binds.
    ''' </summary>
    Public Sub insert_table611(ByVal table_name As String) 'create table function name

        oCmd = New SqlCommand

        oCmd.Connection = New SqlConnection(CSUD)
        Dim cmd2 As SqlCommand
        cmd2 = New SqlCommand("", oCmd.Connection)

        Try
            oCmd.Connection.Open()
            cmd2.CommandText = "create table " & QuoteTableName(table_name) & "(serial int not null Identity (1,1) primary key,deb varchar (50),acount varchar (150),decl varchar (300),gsum varchar (50),scom varchar (150),snum int,bnumber varchar (30),kind varchar (50), mrk varchar (50))"

            cmd2.ExecuteNonQuery()
        Catch ex As Exception

            MsgBox(ex.Message, MsgBoxStyle.Exclamation, main_title & " - " & "A1231")

        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Same columns as insert_table61; it shows A1232 instead of A1230 when creation fails.
    ''' </summary>
    Public Sub insert_table161(ByVal table_name As String) 'create table function name

        oCmd = New SqlCommand

        oCmd.Connection = New SqlConnection(CSUD)
        Dim cmd2 As SqlCommand
        cmd2 = New SqlCommand("", oCmd.Connection)

        Try
            oCmd.Connection.Open()
            cmd2.CommandText = "create table " & QuoteTableName(table_name) & "(serial int not null Identity (1,1) primary key,deb varchar (50),acount varchar (150),decl varchar (300),gsum varchar (50),scom varchar (150),snum int)"

            cmd2.ExecuteNonQuery()
        Catch ex As Exception

            MsgBox(ex.Message, MsgBoxStyle.Exclamation, main_title & " - " & "A1232")

        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Twenty non-identity columns, mklfa1 to mklfa20. mklfa1 and mklfa3 are int, and the other
    ''' eighteen are varchar(350).
    ''' </summary>
    Public Sub insert_table64(ByVal table_name As String) 'create table function name

        oCmd = New SqlCommand

        oCmd.Connection = New SqlConnection(CSUD)
        Dim cmd2 As SqlCommand
        cmd2 = New SqlCommand("", oCmd.Connection)

        Try
            oCmd.Connection.Open()
            cmd2.CommandText = "create table " & QuoteTableName(table_name) & "(serial int not null Identity (1,1) primary key,mklfa1 int, mklfa2 varchar (350),mklfa3 int,mklfa4 varchar (350),mklfa5 varchar (350),mklfa6 varchar (350),mklfa7 varchar (350),mklfa8 varchar (350),mklfa9 varchar (350),mklfa10 varchar (350),mklfa11 varchar (350),mklfa12 varchar (350),mklfa13 varchar (350),mklfa14 varchar (350),mklfa15 varchar (350),mklfa16 varchar (350),mklfa17 varchar (350),mklfa18 varchar (350),mklfa19 varchar (350),mklfa20 varchar (350))"

            cmd2.ExecuteNonQuery()
        Catch ex As Exception

            MsgBox(ex.Message, MsgBoxStyle.Exclamation, main_title & " - " & "A1977")

        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Ten non-identity columns: bar is int and the other nine are varchar(1200).
    ''' </summary>
    Public Sub insert_table163(ByVal table_name As String) 'create table function name

        oCmd = New SqlCommand

        oCmd.Connection = New SqlConnection(CSUD)
        Dim cmd2 As SqlCommand
        cmd2 = New SqlCommand("", oCmd.Connection)

        Try
            oCmd.Connection.Open()
            cmd2.CommandText = "create table " & QuoteTableName(table_name) & "(serial int not null Identity (1,1) primary key,bar int, name varchar (1200),number varchar (1200),employee varchar (1200),bname varchar (1200),gname varchar (1200),name1 varchar (1200),kind_m varchar (1200),hist01 varchar (1200),hist02 varchar (1200))"

            cmd2.ExecuteNonQuery()
        Catch ex As Exception

            MsgBox(ex.Message, MsgBoxStyle.Exclamation, main_title & " - " & "A1233")

        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Ten non-identity columns with the _pro names; per_amo sits between unite_pro and med_pro,
    ''' and the int column snum comes last.
    ''' </summary>
    Public Sub insert_table62(ByVal table_name As String) 'create table function name

        oCmd = New SqlCommand

        oCmd.Connection = New SqlConnection(CSUD)
        Dim cmd2 As SqlCommand
        cmd2 = New SqlCommand("", oCmd.Connection)

        Try
            oCmd.Connection.Open()
            cmd2.CommandText = "create table " & QuoteTableName(table_name) & "(serial int not null Identity (1,1) primary key ,mat_pro varchar (150),amo_pro varchar (50),unite_pro varchar (50),per_amo varchar (50),med_pro varchar (50),sum_pro varchar (50), stor_pro varchar (50),gsum_pro varchar (50),scom varchar (150),snum int)"

            cmd2.ExecuteNonQuery()
        Catch ex As Exception

            MsgBox(ex.Message, MsgBoxStyle.Exclamation, main_title & " - " & "A1234")

        Finally
            oCmd.Connection.Close()
        End Try
    End Sub

    ''' <summary>
    ''' The insert_table62 shape with bnumber varchar(30) added, giving eleven non-identity columns.
    ''' </summary>
    Public Sub insert_table622(ByVal table_name As String) 'create table function name

        oCmd = New SqlCommand

        oCmd.Connection = New SqlConnection(CSUD)
        Dim cmd2 As SqlCommand
        cmd2 = New SqlCommand("", oCmd.Connection)

        Try
            oCmd.Connection.Open()
            cmd2.CommandText = "create table " & QuoteTableName(table_name) & "(serial int not null Identity (1,1) primary key ,mat_pro varchar (150),amo_pro varchar (50),unite_pro varchar (50),per_amo varchar (50),med_pro varchar (50),sum_pro varchar (50), stor_pro varchar (50),gsum_pro varchar (50),scom varchar (150),snum int, bnumber varchar (30))"

            cmd2.ExecuteNonQuery()
        Catch ex As Exception

            MsgBox(ex.Message, MsgBoxStyle.Exclamation, main_title & " - " & "A1235")

        Finally
            oCmd.Connection.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Four varchar(300) columns, tot1 to tot4, after the identity column.
    ''' </summary>
    Public Sub insert_table623(ByVal table_name As String) 'create table function name

        oCmd = New SqlCommand

        oCmd.Connection = New SqlConnection(CSUD)
        Dim cmd2 As SqlCommand
        cmd2 = New SqlCommand("", oCmd.Connection)

        Try
            oCmd.Connection.Open()
            cmd2.CommandText = "create table " & QuoteTableName(table_name) & "(serial int not null Identity (1,1) primary key ,tot1 varchar (300),tot2 varchar (300),tot3 varchar (300),tot4 varchar (300))"

            cmd2.ExecuteNonQuery()
        Catch ex As Exception

            MsgBox(ex.Message, MsgBoxStyle.Exclamation, main_title & " - " & "A1236")

        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
    Sub insert_record1(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String, ByVal t5 As String, ByVal t6 As String, ByVal t7 As String, ByVal t8 As String, ByVal t9 As String, ByVal t10 As String, ByVal t11 As String, ByVal t12 As String, ByVal t13 As String, ByVal t14 As String, ByVal t15 As String, ByVal t16 As String, ByVal t17 As String, ByVal t18 As String, ByVal t19 As String, ByVal t20 As String, ByVal t21 As String, ByVal t22 As String, ByVal t23 As String, ByVal t24 As String, ByVal t25 As String, ByVal t26 As String, ByVal t27 As String, ByVal t28 As String, ByVal t29 As String, ByVal t30 As String, ByVal t31 As String, ByVal t32 As String, ByVal t33 As String, ByVal t34 As String, ByVal t35 As String, ByVal t36 As String, ByVal t37 As String, ByVal t38 As String, ByVal t39 As String, ByVal t40 As String, ByVal t41 As String, ByVal t42 As String, ByVal t43 As String, ByVal t44 As String, ByVal t45 As String, ByVal t46 As String, ByVal t47 As String, ByVal t48 As String, ByVal t49 As String, ByVal t50 As String, ByVal t51 As String, ByVal t52 As String, ByVal t53 As String, ByVal t54 As String)
        'insert record function 

        'create object 
        oCmd = New SqlCommand

        oCmd.Connection = New SqlConnection(CSUD)
        Dim str As String
        ' Gathering the arguments into one array lets the two loops below build the placeholder
        ' names and bind the values by the same index i, so each name stays paired with its value.
        Dim vals() As String = {t1, t2, t3, t4, t5, t6, t7, t8, t9, t10, t11, t12, t13, t14, t15, t16, t17, t18, t19, t20, t21, t22, t23, t24, t25, t26, t27, t28, t29, t30, t31, t32, t33, t34, t35, t36, t37, t38, t39, t40, t41, t42, t43, t44, t45, t46, t47, t48, t49, t50, t51, t52, t53, t54}
        Dim names As New List(Of String)
        For i As Integer = 0 To vals.Length - 1
            ' Worked example: for three values the list holds @p0, @p1 and @p2, which the next
            ' line joins into "@p0,@p1,@p2".
            names.Add("@p" & i)
        Next
        ' Only the table name is spliced into the text. Every value travels as a parameter, so a
        ' quote or comma inside a value is stored as written.
        str = "insert into " & QuoteTableName(table_name) & " values ( " & String.Join(",", names) & ")"


        Dim cmd1 As SqlCommand
        cmd1 = New SqlCommand(str, oCmd.Connection)
        For i As Integer = 0 To vals.Length - 1
            ' If(vals(i), "") turns a Nothing argument into an empty string, so no column is given
            ' NULL. AddWithValue types each parameter from the String, and the server converts it
            ' for int columns: an empty string becomes 0, and non-numeric text raises a conversion
            ' error. Text longer than a varchar column's length also makes the insert fail.
            cmd1.Parameters.AddWithValue("@p" & i, If(vals(i), ""))
        Next


        Try
            oCmd.Connection.Open()
            ' The whole row goes in one statement, so when it fails nothing from this call is
            ' stored.
            cmd1.ExecuteNonQuery()

        Catch ex As Exception


            ' As with table creation, the error is shown and not rethrown, so the caller cannot
            ' tell that the row is missing.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, main_title & " - " & "A1238")


        Finally
            oCmd.Connection.Close()

        End Try

    End Sub
    ''' <summary>
    ''' Seven-value form of insert_record1. The target needs exactly seven non-identity columns, and
    ''' a failure shows A4702.
    ''' </summary>
    Sub insert_record8(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String, ByVal t5 As String, ByVal t6 As String, ByVal t7 As String)
        'insert record function 

        'create object 
        oCmd = New SqlCommand

        oCmd.Connection = New SqlConnection(CSUD)
        Dim str As String
        Dim vals() As String = {t1, t2, t3, t4, t5, t6, t7}
        Dim names As New List(Of String)
        For i As Integer = 0 To vals.Length - 1
            names.Add("@p" & i)
        Next
        str = "insert into " & QuoteTableName(table_name) & " values ( " & String.Join(",", names) & ")"




        Dim cmd1 As SqlCommand
        cmd1 = New SqlCommand(str, oCmd.Connection)
        For i As Integer = 0 To vals.Length - 1
            cmd1.Parameters.AddWithValue("@p" & i, If(vals(i), ""))
        Next


        Try
            oCmd.Connection.Open()
            cmd1.ExecuteNonQuery()

        Catch ex As Exception


            MsgBox(ex.Message, MsgBoxStyle.Exclamation, main_title & " - " & "A4702")


        Finally
            oCmd.Connection.Close()

        End Try

    End Sub
    ''' <summary>
    ''' Lets the keyboard drive two buttons: e.KeyChar is compared with the characters for Enter
    ''' (13) and Escape (27), and the KeyPress arguments are passed on as the click handlers'
    ''' EventArgs.
    ''' </summary>
    Private Sub TextBox13_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox13.KeyPress


        ' Enter acts like a click on ButtonX2. The two checks are separate Ifs, but one key press
        ' can match only one of them.
        If e.KeyChar = ChrW(Keys.Enter) Then
            ButtonX2_Click(sender, e)
        End If
        If e.KeyChar = ChrW(Keys.Escape) Then
            ButtonX3_Click(sender, e)
        End If
    End Sub

    ''' <summary>
    ''' Any edit turns ButtonX2 back on, including one that clears the box; nothing in this handler
    ''' turns it off.
    ''' </summary>
    Private Sub TextBox13_TextChanged(sender As Object, e As EventArgs) Handles TextBox13.TextChanged
        ButtonX2.Enabled = True
    End Sub
    ''' <summary>
    ''' Nine-value form. The nine values fit the shapes built by insert_table60 and insert_table611,
    ''' and a failure shows A2350.
    ''' </summary>
    Sub insert_record22(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String, ByVal t5 As String, ByVal t6 As String, ByVal t7 As String, ByVal t8 As String, ByVal t9 As String)
        'insert record function 

        'create object 
        oCmd = New SqlCommand

        oCmd.Connection = New SqlConnection(CSUD)
        Dim str As String
        Dim vals() As String = {t1, t2, t3, t4, t5, t6, t7, t8, t9}
        Dim names As New List(Of String)
        For i As Integer = 0 To vals.Length - 1
            names.Add("@p" & i)
        Next
        str = "insert into " & QuoteTableName(table_name) & " values ( " & String.Join(",", names) & ")"




        Dim cmd1 As SqlCommand
        cmd1 = New SqlCommand(str, oCmd.Connection)
        For i As Integer = 0 To vals.Length - 1
            cmd1.Parameters.AddWithValue("@p" & i, If(vals(i), ""))
        Next


        Try
            oCmd.Connection.Open()
            cmd1.ExecuteNonQuery()

        Catch ex As Exception


            MsgBox(ex.Message, MsgBoxStyle.Exclamation, main_title & " - " & "A2350")


        Finally
            oCmd.Connection.Close()

        End Try

    End Sub
    ''' <summary>
    ''' Fifteen-value form. The same nulls-to-empty rule and type conversion apply, and a failure
    ''' shows A3171.
    ''' </summary>
    Sub insert_record15(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String, ByVal t5 As String, ByVal t6 As String, ByVal t7 As String, ByVal t8 As String, ByVal t9 As String, ByVal t10 As String, ByVal t11 As String, ByVal t12 As String, ByVal t13 As String, ByVal t14 As String, ByVal t15 As String)
        'insert record function 

        'create object 
        oCmd = New SqlCommand

        oCmd.Connection = New SqlConnection(CSUD)
        Dim str As String
        Dim vals() As String = {t1, t2, t3, t4, t5, t6, t7, t8, t9, t10, t11, t12, t13, t14, t15}
        Dim names As New List(Of String)
        For i As Integer = 0 To vals.Length - 1
            names.Add("@p" & i)
        Next
        str = "insert into " & QuoteTableName(table_name) & " values ( " & String.Join(",", names) & ")"

        Dim cmd1 As SqlCommand
        cmd1 = New SqlCommand(str, oCmd.Connection)
        For i As Integer = 0 To vals.Length - 1
            cmd1.Parameters.AddWithValue("@p" & i, If(vals(i), ""))
        Next


        Try
            oCmd.Connection.Open()
            cmd1.ExecuteNonQuery()

        Catch ex As Exception


            MsgBox(ex.Message, MsgBoxStyle.Exclamation, main_title & " - " & "A3171")


        Finally
            oCmd.Connection.Close()

        End Try

    End Sub
    ''' <summary>
    ''' Creates a table with an image column, photo, for binary picture data and a varchar(1200)
    ''' text column, txt, giving two non-identity columns after serial.
    ''' </summary>
    Public Sub insert_photo(ByVal table_name As String) 'create table function name

        oCmd = New SqlCommand

        oCmd.Connection = New SqlConnection(CSUD)
        Dim cmd2 As SqlCommand
        cmd2 = New SqlCommand("", oCmd.Connection)

        Try
            oCmd.Connection.Open()
            cmd2.CommandText = "create table " & QuoteTableName(table_name) & "(serial int not null Identity (1,1) primary key, photo image, txt varchar (1200))"

            cmd2.ExecuteNonQuery()
        Catch ex As Exception

            MsgBox(ex.Message, MsgBoxStyle.Exclamation, main_title & " - " & "A2105")

        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Builds the same schema as insert_photo; only the caption code R1002 differs.
    ''' </summary>
    Public Sub insert_photo_r(ByVal table_name As String) 'create table function name

        oCmd = New SqlCommand

        oCmd.Connection = New SqlConnection(CSUD)
        Dim cmd2 As SqlCommand
        cmd2 = New SqlCommand("", oCmd.Connection)

        Try
            oCmd.Connection.Open()
            cmd2.CommandText = "create table " & QuoteTableName(table_name) & "(serial int not null Identity (1,1) primary key, photo image , txt varchar (1200))"

            cmd2.ExecuteNonQuery()
        Catch ex As Exception

            MsgBox(ex.Message, MsgBoxStyle.Exclamation, main_title & " - " & "R1002")

        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Adds a second text column, txtx, to the photo shape, for three non-identity columns.
    ''' insert_table_phaka builds an identical table.
    ''' </summary>
    Public Sub insert_table_phcar(ByVal table_name As String) 'create table function name

        oCmd = New SqlCommand

        oCmd.Connection = New SqlConnection(CSUD)
        Dim cmd2 As SqlCommand
        cmd2 = New SqlCommand("", oCmd.Connection)

        Try
            oCmd.Connection.Open()
            cmd2.CommandText = "create table " & QuoteTableName(table_name) & "(serial int not null Identity (1,1) primary key, photo image , txt varchar (1200), txtx varchar (1200))"

            cmd2.ExecuteNonQuery()
        Catch ex As Exception

            MsgBox(ex.Message, MsgBoxStyle.Exclamation, main_title & " - " & "A2274")

        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Same schema as insert_table_phcar; it reports A2275 on failure.
    ''' </summary>
    Public Sub insert_table_phaka(ByVal table_name As String) 'create table function name

        oCmd = New SqlCommand

        oCmd.Connection = New SqlConnection(CSUD)
        Dim cmd2 As SqlCommand
        cmd2 = New SqlCommand("", oCmd.Connection)

        Try
            oCmd.Connection.Open()
            cmd2.CommandText = "create table " & QuoteTableName(table_name) & "(serial int not null Identity (1,1) primary key, photo image , txt varchar (1200), txtx varchar (1200))"

            cmd2.ExecuteNonQuery()
        Catch ex As Exception

            MsgBox(ex.Message, MsgBoxStyle.Exclamation, main_title & " - " & "A2275")

        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' The smallest shape: the identity column plus a single image column, photo, so a row holds
    ''' one binary value.
    ''' </summary>
    Public Sub insert_photop(ByVal table_name As String) 'create table function name

        oCmd = New SqlCommand

        oCmd.Connection = New SqlConnection(CSUD)
        Dim cmd2 As SqlCommand
        cmd2 = New SqlCommand("", oCmd.Connection)

        Try
            oCmd.Connection.Open()
            cmd2.CommandText = "create table " & QuoteTableName(table_name) & "(serial int not null Identity (1,1) primary key, photo image)"

            cmd2.ExecuteNonQuery()
        Catch ex As Exception

            MsgBox(ex.Message, MsgBoxStyle.Exclamation, main_title & " - " & "A2110")

        Finally
            oCmd.Connection.Close()
        End Try
    End Sub




#End Region
End Class
