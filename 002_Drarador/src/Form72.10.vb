' Writes values back to SQL Server rows through UPDATE helpers that differ only in which columns
' they set and how they pick the target rows. Each call replaces the shared oCmd with a new
' command whose connection is built from CSUD. It then builds a second SqlCommand on that
' connection to carry the SQL, binds each value as a parameter with Nothing turned into an empty
' string, opens, executes once, and closes in Finally. Update_record19, 7, 9, 18 and 3 set fixed
' columns on rows whose uname equals t100. The other methods take column names as odd-numbered
' arguments, their values as even-numbered ones, and a key column tt1 with value tt2. No method
' returns a result, and any failure ends in a message box whose caption carries a code.
Imports System.Data.SqlClient

Partial Public Class Form72
    Inherits Form

    ''' <summary>
    ''' Sets the single column bas651 to t1 on every row of table_name whose uname equals t100; zero
    ''' matching rows is not treated as an error.
    ''' </summary>
    Public Sub Update_record19(ByVal table_name As String, ByVal t100 As String, ByVal t1 As String)

        ' oCmd only holds the connection; the statement itself runs through comm, which borrows
        ' oCmd.Connection, so closing oCmd.Connection in Finally also ends comm's work.
        oCmd = New SqlCommand()
        oCmd.Connection = New SqlConnection(CSUD)
        Try

            ' The connection is opened before the SQL text is built, so in this method even a
            ' failure while building or binding is caught and shown.
            oCmd.Connection.Open()

            Dim MyString As String = "update " & table_name & " set bas651 = @t1 where uname = @t100"
            Dim comm As New SqlCommand(MyString, oCmd.Connection)
            ' If(t1, "") sends an empty string rather than DBNull when the argument is Nothing, so
            ' these helpers cannot write NULL to a column.
            comm.Parameters.AddWithValue("@t1", If(t1, ""))
            comm.Parameters.AddWithValue("@t100", If(t100, ""))
            ' The affected-row count is discarded, so the caller cannot tell whether any row
            ' matched uname.
            comm.ExecuteNonQuery()

        Catch myerror As Exception
            ' Every exception, including connection and SQL errors, ends here; the user sees the
            ' message under a caption with a code, and the caller carries on as if the update had
            ' run.
            MsgBox(myerror.Message, MsgBoxStyle.Exclamation, "DorroRio - A4787")
        Finally
            ' Runs on success and failure alike; if Open itself failed, closing the never-opened
            ' SqlConnection raises no further error.
            oCmd.Connection.Close()
        End Try

    End Sub
    ''' <summary>
    ''' Generic update of 29 column/value pairs: t1, t3, ..., t57 are column names pasted into the
    ''' SQL text, and t2, t4, ..., t58 are their values bound as parameters. tt1 names the key
    ''' column and tt2 supplies its value.
    ''' </summary>
    Public Sub Update_record23(ByVal table_name As String, ByVal tt1 As String, ByVal tt2 As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String, ByVal t5 As String, ByVal t6 As String, ByVal t7 As String, ByVal t8 As String, ByVal t9 As String, ByVal t10 As String, ByVal t11 As String, ByVal t12 As String, ByVal t13 As String, ByVal t14 As String, ByVal t15 As String, ByVal t16 As String, ByVal t17 As String, ByVal t18 As String, ByVal t19 As String, ByVal t20 As String, ByVal t21 As String, ByVal t22 As String, ByVal t23 As String, ByVal t24 As String, ByVal t25 As String, ByVal t26 As String, ByVal t27 As String, ByVal t28 As String, ByVal t29 As String, ByVal t30 As String, ByVal t31 As String, ByVal t32 As String, ByVal t33 As String, ByVal t34 As String, ByVal t35 As String, ByVal t36 As String, ByVal t37 As String, ByVal t38 As String, ByVal t39 As String, ByVal t40 As String, ByVal t41 As String, ByVal t42 As String, ByVal t43 As String, ByVal t44 As String, ByVal t45 As String, ByVal t46 As String, ByVal t47 As String, ByVal t48 As String, ByVal t49 As String, ByVal t50 As String, ByVal t51 As String, ByVal t52 As String, ByVal t53 As String, ByVal t54 As String, ByVal t55 As String, ByVal t56 As String, ByVal t57 As String, ByVal t58 As String)

        oCmd = New SqlCommand()
        oCmd.Connection = New SqlConnection(CSUD)



        ' Column and table names are concatenated as text, so each must already be a valid
        ' identifier; a Nothing name concatenates as empty, gives text like "set  = @t2", and
        ' fails on execution, which the Catch below reports.
        Dim MyString As String = "update " & table_name & " set " & t1 & " = @t2, " & t3 & " = @t4 ," & t5 & " = @t6," & t7 & " = @t8," & t9 & " = @t10," & t11 & " = @t12," & t13 & " = @t14," & t15 & " = @t16," & t17 & " = @t18," & t19 & " = @t20," & t21 & " = @t22," & t23 & " = @t24," & t25 & " = @t26," & t27 & " = @t28," & t29 & " = @t30," & t31 & " = @t32," & t33 & " = @t34," & t35 & " = @t36," & t37 & " = @t38," & t39 & " = @t40," & t41 & " = @t42," & t43 & " = @t44," & t45 & " = @t46," & t47 & " = @t48," & t49 & " = @t50," & t51 & " = @t52," & t53 & " = @t54," & t55 & " = @t56," & t57 & " = @t58 where " & tt1 & " = @tt2"
        Dim comm As New SqlCommand(MyString, oCmd.Connection)
        ' The array holds only the even-numbered arguments, in order, so index i corresponds to
        ' parameter @t((i+1)*2).
        Dim values() As String = {t2, t4, t6, t8, t10, t12, t14, t16, t18, t20, t22, t24, t26, t28, t30, t32, t34, t36, t38, t40, t42, t44, t46, t48, t50, t52, t54, t56, t58}
        For i As Integer = 0 To values.Length - 1
            ' Worked mapping: i = 0 gives @t2 (value t2), i = 1 gives @t4, and the last index 28
            ' gives (28+1)*2 = 58, i.e. @t58; the names must match the placeholders in MyString
            ' exactly.
            comm.Parameters.AddWithValue("@t" & ((i + 1) * 2), If(values(i), ""))
        Next
        ' The WHERE value is bound separately because its placeholder @tt2 does not follow the @t
        ' numbering.
        comm.Parameters.AddWithValue("@tt2", If(tt2, ""))

        Try

            ' Unlike Update_record19, the SQL text and parameters are built before the Try, so
            ' only opening and executing are covered by the Catch.
            oCmd.Connection.Open()

            comm.ExecuteNonQuery()

        Catch myerror As Exception
            ' This caption code is also used by Update_record24, so the caption alone does not
            ' tell the two apart.
            MsgBox(myerror.Message, MsgBoxStyle.Exclamation, "DorroRio - A5075")
        Finally
            oCmd.Connection.Close()
        End Try

    End Sub
    ''' <summary>
    ''' Same pattern as Update_record23, narrowed to 13 column/value pairs (t1..t26) plus the key
    ''' column tt1 and its value tt2.
    ''' </summary>
    Public Sub Update_record24(ByVal table_name As String, ByVal tt1 As String, ByVal tt2 As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String, ByVal t5 As String, ByVal t6 As String, ByVal t7 As String, ByVal t8 As String, ByVal t9 As String, ByVal t10 As String, ByVal t11 As String, ByVal t12 As String, ByVal t13 As String, ByVal t14 As String, ByVal t15 As String, ByVal t16 As String, ByVal t17 As String, ByVal t18 As String, ByVal t19 As String, ByVal t20 As String, ByVal t21 As String, ByVal t22 As String, ByVal t23 As String, ByVal t24 As String, ByVal t25 As String, ByVal t26 As String)

        oCmd = New SqlCommand()
        oCmd.Connection = New SqlConnection(CSUD)



        Dim MyString As String = "update " & table_name & " set " & t1 & " = @t2, " & t3 & " = @t4, " & t5 & " = @t6, " & t7 & " = @t8, " & t9 & " = @t10, " & t11 & " = @t12, " & t13 & " = @t14, " & t15 & " = @t16, " & t17 & " = @t18, " & t19 & " = @t20, " & t21 & " = @t22, " & t23 & " = @t24, " & t25 & " = @t26 where " & tt1 & " = @tt2"
        Dim comm As New SqlCommand(MyString, oCmd.Connection)
        ' Thirteen values give indices 0..12; the last index maps to (12+1)*2 = 26, matching the
        ' final placeholder @t26.
        Dim values() As String = {t2, t4, t6, t8, t10, t12, t14, t16, t18, t20, t22, t24, t26}
        For i As Integer = 0 To values.Length - 1
            comm.Parameters.AddWithValue("@t" & ((i + 1) * 2), If(values(i), ""))
        Next
        comm.Parameters.AddWithValue("@tt2", If(tt2, ""))

        Try

            oCmd.Connection.Open()

            comm.ExecuteNonQuery()

        Catch myerror As Exception
            MsgBox(myerror.Message, MsgBoxStyle.Exclamation, "DorroRio - A5075")
        Finally
            oCmd.Connection.Close()
        End Try

    End Sub
    ''' <summary>
    ''' Same pattern with 9 column/value pairs (t1..t18) and the key pair tt1/tt2.
    ''' </summary>
    Public Sub Update_record25(ByVal table_name As String, ByVal tt1 As String, ByVal tt2 As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String, ByVal t5 As String, ByVal t6 As String, ByVal t7 As String, ByVal t8 As String, ByVal t9 As String, ByVal t10 As String, ByVal t11 As String, ByVal t12 As String, ByVal t13 As String, ByVal t14 As String, ByVal t15 As String, ByVal t16 As String, ByVal t17 As String, ByVal t18 As String)

        oCmd = New SqlCommand()
        oCmd.Connection = New SqlConnection(CSUD)



        Dim MyString As String = "update " & table_name & " set " & t1 & " = @t2, " & t3 & " = @t4, " & t5 & " = @t6, " & t7 & " = @t8, " & t9 & " = @t10, " & t11 & " = @t12, " & t13 & " = @t14, " & t15 & " = @t16, " & t17 & " = @t18 where " & tt1 & " = @tt2"
        Dim comm As New SqlCommand(MyString, oCmd.Connection)
        ' Nine entries: index 8 becomes @t18, the last placeholder in the SET list.
        Dim values() As String = {t2, t4, t6, t8, t10, t12, t14, t16, t18}
        For i As Integer = 0 To values.Length - 1
            comm.Parameters.AddWithValue("@t" & ((i + 1) * 2), If(values(i), ""))
        Next
        comm.Parameters.AddWithValue("@tt2", If(tt2, ""))

        Try

            oCmd.Connection.Open()

            comm.ExecuteNonQuery()

        Catch myerror As Exception
            MsgBox(myerror.Message, MsgBoxStyle.Exclamation, "DorroRio - A5086")
        Finally
            oCmd.Connection.Close()
        End Try

    End Sub
    ''' <summary>
    ''' Three column/value pairs (t1..t6) and a key pair, with each parameter bound explicitly
    ''' instead of through a values array.
    ''' </summary>
    Public Sub Update_record211(ByVal table_name As String, ByVal tt1 As String, ByVal tt2 As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String, ByVal t5 As String, ByVal t6 As String)

        oCmd = New SqlCommand()
        oCmd.Connection = New SqlConnection(CSUD)



        ' For example, ("T", "id", "7", "a", "x", "b", "y", "c", "z") produces "update T set a =
        ' @t2, b = @t4, c = @t6 where id = @tt2", with @tt2 bound to "7".
        Dim MyString As String = "update " & table_name & " set " & t1 & " = @t2, " & t3 & " = @t4, " & t5 & " = @t6 where " & tt1 & " = @tt2"
        Dim comm As New SqlCommand(MyString, oCmd.Connection)
        comm.Parameters.AddWithValue("@t2", If(t2, ""))
        comm.Parameters.AddWithValue("@t4", If(t4, ""))
        comm.Parameters.AddWithValue("@t6", If(t6, ""))
        comm.Parameters.AddWithValue("@tt2", If(tt2, ""))

        Try

            oCmd.Connection.Open()

            comm.ExecuteNonQuery()

        Catch myerror As Exception
            MsgBox(myerror.Message, MsgBoxStyle.Exclamation, "DorroRio - A5443")
        Finally
            oCmd.Connection.Close()
        End Try

    End Sub
    ''' <summary>
    ''' Updates one column t1 to t2 on the rows where column tt1 equals tt2.
    ''' </summary>
    Public Sub Update_record26(ByVal table_name As String, ByVal tt1 As String, ByVal tt2 As String, ByVal t1 As String, ByVal t2 As String)

        oCmd = New SqlCommand()
        oCmd.Connection = New SqlConnection(CSUD)



        ' For example, Update_record26("T", "id", "7", "name", "x") runs "update T set name = @t2
        ' where id = @tt2" with @t2 = "x" and @tt2 = "7"; every row with id 7 changes.
        Dim MyString As String = "update " & table_name & " set " & t1 & " = @t2 where " & tt1 & " = @tt2"
        Dim comm As New SqlCommand(MyString, oCmd.Connection)
        comm.Parameters.AddWithValue("@t2", If(t2, ""))
        comm.Parameters.AddWithValue("@tt2", If(tt2, ""))

        Try

            oCmd.Connection.Open()

            comm.ExecuteNonQuery()

        Catch myerror As Exception
            MsgBox(myerror.Message, MsgBoxStyle.Exclamation, "DorroRio - A5234")
        Finally
            oCmd.Connection.Close()
        End Try

    End Sub
    ''' <summary>
    ''' Four column/value pairs (t1..t8) and a key pair; values are bound through the same
    ''' even-number mapping as the larger generic methods.
    ''' </summary>
    Public Sub Update_record27(ByVal table_name As String, ByVal tt1 As String, ByVal tt2 As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String, ByVal t5 As String, ByVal t6 As String, ByVal t7 As String, ByVal t8 As String)

        oCmd = New SqlCommand()
        oCmd.Connection = New SqlConnection(CSUD)



        Dim MyString As String = "update " & table_name & " set " & t1 & " = @t2, " & t3 & " = @t4, " & t5 & " = @t6, " & t7 & " = @t8 where " & tt1 & " = @tt2"
        Dim comm As New SqlCommand(MyString, oCmd.Connection)
        ' Index 3 maps to (3+1)*2 = 8, the @t8 placeholder.
        Dim values() As String = {t2, t4, t6, t8}
        For i As Integer = 0 To values.Length - 1
            comm.Parameters.AddWithValue("@t" & ((i + 1) * 2), If(values(i), ""))
        Next
        comm.Parameters.AddWithValue("@tt2", If(tt2, ""))

        Try

            oCmd.Connection.Open()

            comm.ExecuteNonQuery()

        Catch myerror As Exception
            MsgBox(myerror.Message, MsgBoxStyle.Exclamation, "DorroRio - A5479")
        Finally
            oCmd.Connection.Close()
        End Try

    End Sub
    ''' <summary>
    ''' Builds the same single-column statement as Update_record26; only the caption code shown on
    ''' failure differs.
    ''' </summary>
    Public Sub Update_record20(ByVal table_name As String, ByVal tt1 As String, ByVal tt2 As String, ByVal t1 As String, ByVal t2 As String)

        oCmd = New SqlCommand()
        oCmd.Connection = New SqlConnection(CSUD)



        Dim MyString As String = "update " & table_name & " set " & t1 & " = @t2 where " & tt1 & " = @tt2"
        Dim comm As New SqlCommand(MyString, oCmd.Connection)
        comm.Parameters.AddWithValue("@t2", If(t2, ""))
        comm.Parameters.AddWithValue("@tt2", If(tt2, ""))

        Try

            oCmd.Connection.Open()

            comm.ExecuteNonQuery()

        Catch myerror As Exception
            MsgBox(myerror.Message, MsgBoxStyle.Exclamation, "DorroRio - A4844")
        Finally
            oCmd.Connection.Close()
        End Try

    End Sub

    ''' <summary>
    ''' Writes 43 values into the consecutive columns bas91..bas133 for rows whose uname equals
    ''' t100; argument tN lands in column bas(90+N), so t43 goes to bas133.
    ''' </summary>
    Public Sub Update_record7(ByVal table_name As String, ByVal t100 As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As Integer, ByVal t5 As String, ByVal t6 As String, ByVal t7 As String, ByVal t8 As String, ByVal t9 As String, ByVal t10 As String, ByVal t11 As String, ByVal t12 As String, ByVal t13 As String, ByVal t14 As String, ByVal t15 As String, ByVal t16 As String, ByVal t17 As String, ByVal t18 As String, ByVal t19 As String, ByVal t20 As String, ByVal t21 As String, ByVal t22 As String, ByVal t23 As String, ByVal t24 As String, ByVal t25 As String, ByVal t26 As String, ByVal t27 As String, ByVal t28 As String, ByVal t29 As String, ByVal t30 As String, ByVal t31 As String, ByVal t32 As String, ByVal t33 As String, ByVal t34 As String, ByVal t35 As String, ByVal t36 As String, ByVal t37 As String, ByVal t38 As String, ByVal t39 As String, ByVal t40 As String, ByVal t41 As String, ByVal t42 As String, ByVal t43 As String)

        oCmd = New SqlCommand()
        oCmd.Connection = New SqlConnection(CSUD)

        Try

            oCmd.Connection.Open()

            ' The column list is fixed in the text, so the position of an argument alone decides
            ' its column; inserting or removing a column here shifts every later parameter.
            Dim MyString As String = "update " & table_name & " set bas91 = @t1, bas92 = @t2, bas93 = @t3, bas94 = @t4, bas95 = @t5, bas96 = @t6, bas97 = @t7, bas98 = @t8, bas99 = @t9, bas100 = @t10, bas101 = @t11, bas102 = @t12, bas103 = @t13, bas104 = @t14, bas105 = @t15, bas106 = @t16, bas107 = @t17, bas108 = @t18, bas109 = @t19, bas110 = @t20, bas111 = @t21, bas112 = @t22, bas113 = @t23, bas114 = @t24, bas115 = @t25, bas116 = @t26, bas117 = @t27, bas118 = @t28, bas119 = @t29, bas120 = @t30, bas121 = @t31, bas122 = @t32, bas123 = @t33, bas124 = @t34, bas125 = @t35, bas126 = @t36, bas127 = @t37, bas128 = @t38, bas129 = @t39, bas130 = @t40, bas131 = @t41, bas132 = @t42, bas133 = @t43 where uname = @t100"
            Dim comm As New SqlCommand(MyString, oCmd.Connection)
            ' t4 is the only Integer argument; CStr turns it into text (for example 5 becomes
            ' "5"), so it is sent like every other value, as a string that the server converts to
            ' bas94's type.
            Dim values() As String = {t1, t2, t3, CStr(t4), t5, t6, t7, t8, t9, t10, t11, t12, t13, t14, t15, t16, t17, t18, t19, t20, t21, t22, t23, t24, t25, t26, t27, t28, t29, t30, t31, t32, t33, t34, t35, t36, t37, t38, t39, t40, t41, t42, t43}
            For i As Integer = 0 To values.Length - 1
                ' Here placeholders are numbered consecutively, so index i becomes @t(i+1): index
                ' 0 is @t1 and index 42 is @t43.
                comm.Parameters.AddWithValue("@t" & (i + 1), If(values(i), ""))
            Next
            ' @t100 is bound last and separately; its number lies outside the 1..43 range, so it
            ' cannot collide with a value parameter.
            comm.Parameters.AddWithValue("@t100", If(t100, ""))
            comm.ExecuteNonQuery()

        Catch myerror As Exception

            MsgBox(myerror.Message, MsgBoxStyle.Exclamation, "DorroRio - A2769")

        Finally
            oCmd.Connection.Close()
        End Try

    End Sub

    ''' <summary>
    ''' Writes 95 values for rows whose uname equals t100 into a fixed list of bas columns, plus
    ''' reselbox.
    ''' </summary>
    Public Sub Update_record9(ByVal table_name As String, ByVal t100 As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String, ByVal t5 As String, ByVal t6 As String, ByVal t7 As String, ByVal t8 As String, ByVal t9 As String, ByVal t10 As String, ByVal t11 As String, ByVal t12 As String, ByVal t13 As String, ByVal t14 As String, ByVal t15 As String, ByVal t16 As String, ByVal t17 As String, ByVal t18 As String, ByVal t19 As String, ByVal t20 As String, ByVal t21 As String, ByVal t22 As String, ByVal t23 As String, ByVal t24 As String, ByVal t25 As String, ByVal t26 As String, ByVal t27 As String, ByVal t28 As String, ByVal t29 As String, ByVal t30 As String, ByVal t31 As String, ByVal t32 As String, ByVal t33 As String, ByVal t34 As String, ByVal t35 As String, ByVal t36 As String, ByVal t37 As String, ByVal t38 As String, ByVal t39 As String, ByVal t40 As String, ByVal t41 As String, ByVal t42 As String, ByVal t43 As String, ByVal t44 As String, ByVal t45 As String, ByVal t46 As String, ByVal t47 As String, ByVal t48 As String, ByVal t49 As String, ByVal t50 As String, ByVal t51 As String, ByVal t52 As String, ByVal t53 As String, ByVal t54 As String, ByVal t55 As String, ByVal t56 As String, ByVal t57 As String, ByVal t58 As String, ByVal t59 As String, ByVal t60 As String, ByVal t61 As String, ByVal t62 As String, ByVal t63 As String, ByVal t64 As String, ByVal t65 As String, ByVal t66 As String, ByVal t67 As String, ByVal t68 As String, ByVal t69 As String, ByVal t70 As String, ByVal t71 As String, ByVal t72 As String, ByVal t73 As String, ByVal t74 As String, ByVal t75 As String, ByVal t76 As String, ByVal t77 As String, ByVal t78 As String, ByVal t79 As String, ByVal t80 As String, ByVal t81 As String, ByVal t82 As String, ByVal t83 As String, ByVal t84 As String, ByVal t85 As String, ByVal t86 As String, ByVal t87 As String, ByVal t88 As String, ByVal t89 As String, ByVal t90 As String, ByVal t91 As String, ByVal t92 As String, ByVal t93 As String, ByVal t94 As String, ByVal t95 As String)

        oCmd = New SqlCommand()
        oCmd.Connection = New SqlConnection(CSUD)

        Try

            oCmd.Connection.Open()

            ' Arguments follow this SET list, not the column numbers. t1..t12 fill bas147..bas158
            ' and t13..t31 fill bas164..bas182, but t32 goes to bas163, t35 to bas162, t40 to
            ' bas160 and t44 to bas161. t79 goes to bas238, t92 to bas239, t93 to bas137, t94 to
            ' bas16 and t95 to reselbox.
            Dim MyString As String = "update " & table_name & " set bas147 = @t1, bas148 = @t2, bas149 = @t3, bas150 = @t4, bas151 = @t5, bas152 = @t6, bas153 = @t7, bas154 = @t8, bas155 = @t9, bas156 = @t10, bas157 = @t11, bas158 = @t12 , bas164 = @t13, bas165 = @t14, bas166 = @t15, bas167 = @t16, bas168 = @t17, bas169 = @t18, bas170 = @t19, bas171 = @t20, bas172 = @t21, bas173 = @t22, bas174 = @t23, bas175 = @t24, bas176 = @t25, bas177 = @t26, bas178 = @t27, bas179 = @t28, bas180 = @t29, bas181 = @t30, bas182 = @t31, bas163 = @t32, bas183 = @t33, bas184 = @t34, bas162 = @t35, bas185 = @t36, bas186 = @t37, bas187 = @t38, bas188 = @t39, bas160 = @t40, bas189 = @t41, bas190 = @t42, bas191 = @t43, bas161 = @t44, bas192 = @t45, bas193 = @t46, bas194 = @t47, bas195 = @t48, bas196 = @t49, bas197 = @t50, bas198 = @t51, bas199 = @t52, bas200 = @t53, bas201 = @t54, bas202 = @t55, bas203 = @t56, bas204 = @t57, bas205 = @t58, bas206 = @t59, bas207 = @t60, bas208 = @t61, bas209 = @t62, bas210 = @t63, bas211 = @t64, bas212 = @t65, bas213 = @t66, bas214 = @t67, bas215 = @t68, bas216 = @t69, bas217 = @t70, bas218 = @t71, bas219 = @t72, bas220 = @t73, bas221 = @t74, bas222 = @t75, bas223 = @t76, bas224 = @t77, bas225 = @t78, bas238 = @t79, bas226 = @t80, bas227 = @t81, bas228 = @t82, bas229 = @t83, bas230 = @t84, bas231 = @t85, bas232 = @t86, bas233 = @t87, bas234 = @t88, bas235 = @t89, bas236 = @t90, bas237 = @t91, bas239 = @t92, bas137 = @t93, bas16 = @t94, reselbox = @t95 where uname = @t100"
            Dim comm As New SqlCommand(MyString, oCmd.Connection)
            ' The array order must match t1..t95 exactly, because index i is bound to @t(i+1) and
            ' the SET list above decides which column each placeholder feeds.
            Dim values() As String = {t1, t2, t3, t4, t5, t6, t7, t8, t9, t10, t11, t12, t13, t14, t15, t16, t17, t18, t19, t20, t21, t22, t23, t24, t25, t26, t27, t28, t29, t30, t31, t32, t33, t34, t35, t36, t37, t38, t39, t40, t41, t42, t43, t44, t45, t46, t47, t48, t49, t50, t51, t52, t53, t54, t55, t56, t57, t58, t59, t60, t61, t62, t63, t64, t65, t66, t67, t68, t69, t70, t71, t72, t73, t74, t75, t76, t77, t78, t79, t80, t81, t82, t83, t84, t85, t86, t87, t88, t89, t90, t91, t92, t93, t94, t95}
            For i As Integer = 0 To values.Length - 1
                comm.Parameters.AddWithValue("@t" & (i + 1), If(values(i), ""))
            Next
            ' Bound after the 95 values; @t100 does not clash with them because they stop at @t95.
            comm.Parameters.AddWithValue("@t100", If(t100, ""))
            comm.ExecuteNonQuery()

        Catch myerror As Exception

            MsgBox(myerror.Message, MsgBoxStyle.Exclamation, "DorroRio - A3057")

        Finally
            oCmd.Connection.Close()
        End Try

    End Sub


    ''' <summary>
    ''' Writes 13 values into a fixed, non-consecutive set of bas columns on rows whose uname equals
    ''' t100.
    ''' </summary>
    Public Sub Update_record18(ByVal table_name As String, ByVal t100 As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String, ByVal t5 As String, ByVal t6 As String, ByVal t7 As String, ByVal t8 As String, ByVal t9 As String, ByVal t10 As String, ByVal t11 As String, ByVal t12 As String, ByVal t13 As String)

        oCmd = New SqlCommand()
        oCmd.Connection = New SqlConnection(CSUD)

        Try

            oCmd.Connection.Open()

            ' The mapping is positional: t1 goes to bas414, t5 to bas581, and t6 to bas579, so
            ' argument order does not follow column numbers.
            Dim MyString As String = "update " & table_name & " set bas414 = @t1 , bas574 = @t2 , bas575 = @t3, bas576 = @t4, bas581 = @t5, bas579 = @t6, bas582 = @t7, bas583 = @t8, bas585 = @t9, bas646 = @t10, bas652 = @t11, bas548 = @t12, bas595 = @t13 where uname = @t100"
            Dim comm As New SqlCommand(MyString, oCmd.Connection)
            ' Thirteen entries give @t1..@t13 through the i+1 numbering below; a missing entry
            ' would leave a placeholder unbound and the execute would fail into the Catch.
            Dim values() As String = {t1, t2, t3, t4, t5, t6, t7, t8, t9, t10, t11, t12, t13}
            For i As Integer = 0 To values.Length - 1
                comm.Parameters.AddWithValue("@t" & (i + 1), If(values(i), ""))
            Next
            comm.Parameters.AddWithValue("@t100", If(t100, ""))
            comm.ExecuteNonQuery()

        Catch myerror As Exception

            MsgBox(myerror.Message, MsgBoxStyle.Exclamation, "DorroRio - A4165")

        Finally
            oCmd.Connection.Close()
        End Try

    End Sub
    ''' <summary>
    ''' Writes 25 named settings columns on rows whose uname equals t100; t4 is taken as an Integer
    ''' and goes to rbbar.
    ''' </summary>
    Public Sub Update_record3(ByVal table_name As String, ByVal t100 As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As Integer, ByVal t5 As String, ByVal t6 As String, ByVal t7 As String, ByVal t8 As String, ByVal t9 As String, ByVal t10 As String, ByVal t11 As String, ByVal t12 As String, ByVal t13 As String, ByVal t14 As String, ByVal t15 As String, ByVal t16 As String, ByVal t17 As String, ByVal t18 As String, ByVal t19 As String, ByVal t20 As String, ByVal t21 As String, ByVal t22 As String, ByVal t23 As String, ByVal t24 As String, ByVal t25 As String)

        oCmd = New SqlCommand()
        oCmd.Connection = New SqlConnection(CSUD)

        Try

            oCmd.Connection.Open()

            ' Each placeholder @tN is tied to one named column here; for example t9 goes to
            ' fibname, t11 to bas23, and t25 to rbbname.
            Dim MyString As String = "update " & table_name & " set repayp = @t1, repayw = @t2, repaybox = @t3, rbbar = @t4, rpmony = @t5, rbdis = @t6, rbnshow = @t7, rbnscub = @t8, fibname = @t9, rb_not = @t10, bas23 = @t11, m_rebuy = @t12, m_fdis_r = @t13, m_tran_rb = @t14, rbbashow = @t15, rbpshow = @t16, rbdshow = @t17, rbunshow = @t18, rbdnshow = @t19, rbushow = @t20, rbsshow = @t21, bas40 = @t22, s_not = @t23, fnumshow = @t24, rbbname = @t25 where uname = @t100"
            Dim comm As New SqlCommand(MyString, oCmd.Connection)
            ' CStr(t4) makes the integer a string so it fits the String array; the value reaches
            ' rbbar as text and relies on the server's conversion.
            Dim values() As String = {t1, t2, t3, CStr(t4), t5, t6, t7, t8, t9, t10, t11, t12, t13, t14, t15, t16, t17, t18, t19, t20, t21, t22, t23, t24, t25}
            For i As Integer = 0 To values.Length - 1
                ' Index 0 becomes @t1 and index 24 becomes @t25, matching the last placeholder in
                ' the SET list.
                comm.Parameters.AddWithValue("@t" & (i + 1), If(values(i), ""))
            Next
            comm.Parameters.AddWithValue("@t100", If(t100, ""))
            comm.ExecuteNonQuery()

        Catch myerror As Exception

            MsgBox(myerror.Message, MsgBoxStyle.Exclamation, "DorroRio - A1334")

        Finally
            oCmd.Connection.Close()
        End Try

    End Sub
    ''' <summary>
    ''' The largest generic update: 44 column/value pairs (t1..t88) plus the key column tt1 and its
    ''' value tt2.
    ''' </summary>
    Public Sub Update_record12(ByVal table_name As String, ByVal tt1 As String, ByVal tt2 As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String, ByVal t5 As String, ByVal t6 As String, ByVal t7 As String, ByVal t8 As String, ByVal t9 As String, ByVal t10 As String, ByVal t11 As String, ByVal t12 As String, ByVal t13 As String, ByVal t14 As String, ByVal t15 As String, ByVal t16 As String, ByVal t17 As String, ByVal t18 As String, ByVal t19 As String, ByVal t20 As String, ByVal t21 As String, ByVal t22 As String, ByVal t23 As String, ByVal t24 As String, ByVal t25 As String, ByVal t26 As String, ByVal t27 As String, ByVal t28 As String, ByVal t29 As String, ByVal t30 As String, ByVal t31 As String, ByVal t32 As String, ByVal t33 As String, ByVal t34 As String, ByVal t35 As String, ByVal t36 As String, ByVal t37 As String, ByVal t38 As String, ByVal t39 As String, ByVal t40 As String, ByVal t41 As String, ByVal t42 As String, ByVal t43 As String, ByVal t44 As String, ByVal t45 As String, ByVal t46 As String, ByVal t47 As String, ByVal t48 As String, ByVal t49 As String, ByVal t50 As String, ByVal t51 As String, ByVal t52 As String, ByVal t53 As String, ByVal t54 As String, ByVal t55 As String, ByVal t56 As String, ByVal t57 As String, ByVal t58 As String, ByVal t59 As String, ByVal t60 As String, ByVal t61 As String, ByVal t62 As String, ByVal t63 As String, ByVal t64 As String, ByVal t65 As String, ByVal t66 As String, ByVal t67 As String, ByVal t68 As String, ByVal t69 As String, ByVal t70 As String, ByVal t71 As String, ByVal t72 As String, ByVal t73 As String, ByVal t74 As String, ByVal t75 As String, ByVal t76 As String, ByVal t77 As String, ByVal t78 As String, ByVal t79 As String, ByVal t80 As String, ByVal t81 As String, ByVal t82 As String, ByVal t83 As String, ByVal t84 As String, ByVal t85 As String, ByVal t86 As String, ByVal t87 As String, ByVal t88 As String)

        oCmd = New SqlCommand()
        oCmd.Connection = New SqlConnection(CSUD)



        ' The odd-numbered arguments become column names through plain concatenation, so the
        ' number of pairs is fixed by this signature; an update with fewer columns needs one of
        ' the smaller overloads.
        Dim MyString As String = "update " & table_name & " set " & t1 & " = @t2, " & t3 & " = @t4 ," & t5 & " = @t6," & t7 & " = @t8," & t9 & " = @t10," & t11 & " = @t12," & t13 & " = @t14," & t15 & " = @t16," & t17 & " = @t18," & t19 & " = @t20," & t21 & " = @t22," & t23 & " = @t24," & t25 & " = @t26," & t27 & " = @t28," & t29 & " = @t30," & t31 & " = @t32," & t33 & " = @t34," & t35 & " = @t36," & t37 & " = @t38," & t39 & " = @t40," & t41 & " = @t42," & t43 & " = @t44," & t45 & " = @t46," & t47 & " = @t48," & t49 & " = @t50," & t51 & " = @t52," & t53 & " = @t54," & t55 & " = @t56," & t57 & " = @t58," & t59 & " = @t60," & t61 & " = @t62," & t63 & " = @t64," & t65 & " = @t66," & t67 & " = @t68," & t69 & " = @t70," & t71 & " = @t72," & t73 & " = @t74," & t75 & " = @t76," & t77 & " = @t78," & t79 & " = @t80," & t81 & " = @t82," & t83 & " = @t84," & t85 & " = @t86," & t87 & " = @t88 where " & tt1 & " = @tt2"
        Dim comm As New SqlCommand(MyString, oCmd.Connection)
        ' Forty-four entries: index 43 maps to (43+1)*2 = 88, the final @t88 placeholder.
        Dim values() As String = {t2, t4, t6, t8, t10, t12, t14, t16, t18, t20, t22, t24, t26, t28, t30, t32, t34, t36, t38, t40, t42, t44, t46, t48, t50, t52, t54, t56, t58, t60, t62, t64, t66, t68, t70, t72, t74, t76, t78, t80, t82, t84, t86, t88}
        For i As Integer = 0 To values.Length - 1
            comm.Parameters.AddWithValue("@t" & ((i + 1) * 2), If(values(i), ""))
        Next
        comm.Parameters.AddWithValue("@tt2", If(tt2, ""))

        Try

            oCmd.Connection.Open()

            comm.ExecuteNonQuery()

        Catch myerror As Exception
            ' Shares this caption code with Update_record15.
            MsgBox(myerror.Message, MsgBoxStyle.Exclamation, "DorroRio - A4160")
        Finally
            oCmd.Connection.Close()
        End Try

    End Sub


    ''' <summary>
    ''' Two column/value pairs (t1..t4) and a key pair, each bound explicitly.
    ''' </summary>
    Public Sub Update_record17(ByVal table_name As String, ByVal tt1 As String, ByVal tt2 As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String)

        oCmd = New SqlCommand()
        oCmd.Connection = New SqlConnection(CSUD)

        ' For example, ("T", "id", "7", "a", "x", "b", "y") gives "update T set a = @t2, b = @t4
        ' where id = @tt2".
        Dim MyString As String = "update " & table_name & " set " & t1 & " = @t2, " & t3 & " = @t4 where " & tt1 & " = @tt2"
        Dim comm As New SqlCommand(MyString, oCmd.Connection)
        comm.Parameters.AddWithValue("@t2", If(t2, ""))
        comm.Parameters.AddWithValue("@t4", If(t4, ""))
        comm.Parameters.AddWithValue("@tt2", If(tt2, ""))

        Try

            oCmd.Connection.Open()

            comm.ExecuteNonQuery()

        Catch myerror As Exception
            MsgBox(myerror.Message, MsgBoxStyle.Exclamation, "DorroRio - A4457")
        Finally
            oCmd.Connection.Close()
        End Try

    End Sub
    ''' <summary>
    ''' Generic update of 35 column/value pairs (t1..t70) with key column tt1 and its value tt2.
    ''' </summary>
    Public Sub Update_record15(ByVal table_name As String, ByVal tt1 As String, ByVal tt2 As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String, ByVal t5 As String, ByVal t6 As String, ByVal t7 As String, ByVal t8 As String, ByVal t9 As String, ByVal t10 As String, ByVal t11 As String, ByVal t12 As String, ByVal t13 As String, ByVal t14 As String, ByVal t15 As String, ByVal t16 As String, ByVal t17 As String, ByVal t18 As String, ByVal t19 As String, ByVal t20 As String, ByVal t21 As String, ByVal t22 As String, ByVal t23 As String, ByVal t24 As String, ByVal t25 As String, ByVal t26 As String, ByVal t27 As String, ByVal t28 As String, ByVal t29 As String, ByVal t30 As String, ByVal t31 As String, ByVal t32 As String, ByVal t33 As String, ByVal t34 As String, ByVal t35 As String, ByVal t36 As String, ByVal t37 As String, ByVal t38 As String, ByVal t39 As String, ByVal t40 As String, ByVal t41 As String, ByVal t42 As String, ByVal t43 As String, ByVal t44 As String, ByVal t45 As String, ByVal t46 As String, ByVal t47 As String, ByVal t48 As String, ByVal t49 As String, ByVal t50 As String, ByVal t51 As String, ByVal t52 As String, ByVal t53 As String, ByVal t54 As String, ByVal t55 As String, ByVal t56 As String, ByVal t57 As String, ByVal t58 As String, ByVal t59 As String, ByVal t60 As String, ByVal t61 As String, ByVal t62 As String, ByVal t63 As String, ByVal t64 As String, ByVal t65 As String, ByVal t66 As String, ByVal t67 As String, ByVal t68 As String, ByVal t69 As String, ByVal t70 As String)

        oCmd = New SqlCommand()
        oCmd.Connection = New SqlConnection(CSUD)



        ' The spacing around commas differs between pairs, but SQL Server ignores this whitespace,
        ' so it does not change the statement.
        Dim MyString As String = "update " & table_name & " set " & t1 & " = @t2, " & t3 & " = @t4 ," & t5 & " = @t6," & t7 & " = @t8," & t9 & " = @t10," & t11 & " = @t12," & t13 & " = @t14," & t15 & " = @t16," & t17 & " = @t18," & t19 & " = @t20," & t21 & " = @t22," & t23 & " = @t24," & t25 & " = @t26," & t27 & " = @t28," & t29 & " = @t30," & t31 & " = @t32," & t33 & " = @t34," & t35 & " = @t36," & t37 & " = @t38," & t39 & " = @t40," & t41 & " = @t42," & t43 & " = @t44," & t45 & " = @t46," & t47 & " = @t48," & t49 & " = @t50," & t51 & " = @t52," & t53 & " = @t54," & t55 & " = @t56," & t57 & " = @t58," & t59 & " = @t60," & t61 & " = @t62," & t63 & " = @t64," & t65 & " = @t66," & t67 & " = @t68," & t69 & " = @t70 where " & tt1 & " = @tt2"
        Dim comm As New SqlCommand(MyString, oCmd.Connection)
        ' Thirty-five values: index 34 maps to (34+1)*2 = 70, the last placeholder @t70.
        Dim values() As String = {t2, t4, t6, t8, t10, t12, t14, t16, t18, t20, t22, t24, t26, t28, t30, t32, t34, t36, t38, t40, t42, t44, t46, t48, t50, t52, t54, t56, t58, t60, t62, t64, t66, t68, t70}
        For i As Integer = 0 To values.Length - 1
            comm.Parameters.AddWithValue("@t" & ((i + 1) * 2), If(values(i), ""))
        Next
        ' The key value is coalesced like the others, so a Nothing key matches rows whose key
        ' column holds an empty string, not rows where it is NULL.
        comm.Parameters.AddWithValue("@tt2", If(tt2, ""))

        Try

            oCmd.Connection.Open()

            comm.ExecuteNonQuery()

        Catch myerror As Exception
            ' Failures report the same code as Update_record12; execution resumes in the caller
            ' with no indication that the update did not happen.
            MsgBox(myerror.Message, MsgBoxStyle.Exclamation, "DorroRio - A4160")
        Finally
            oCmd.Connection.Close()
        End Try

    End Sub

End Class
