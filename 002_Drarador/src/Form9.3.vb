' Database helpers for the Form9 partial class. They create a table, insert rows by column
' position, update rows of the account tree and other tables, check a new account against
' treetable for a used number or name, derive a child account's code from its parent, and add new
' mklfa entries to ComboBox19. Values reach the SQL as parameters, while table names are joined
' into the text. insert_table and the two insert methods put a fresh command and connection on the
' shared oCmd, and the update methods reuse that connection, so one of those must run before an
' update. Lookups share form-level adapters, data sets and data_row, and results pass back through
' shared variables such as des, level1, nu and na rather than return values.
Imports Microsoft.VisualBasic
Imports Microsoft.VisualBasic.Compatibility

Imports System
Imports System.Drawing.Printing
Imports System.Data
Imports System.Data.SqlClient
Imports CrystalDecisions.CrystalReports.Engine
Imports System.Environment
Imports CrystalDecisions.Shared
Imports System.Management

Partial Public Class Form9
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Creates a table with the given name. Its first column, serial, is an identity key numbered
    ''' from 1, and its other 33 columns are all varchar(350), so numbers and dates stored here are
    ''' kept as text. The name goes into the SQL text as given because a table name can't be passed
    ''' as a parameter. oCmd is replaced with a fresh command and connection, and that connection is
    ''' what the update methods later reuse.
    ''' </summary>
    Public Sub insert_table(table_name As String)
        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSUD)

        Dim dr As SqlCommand = New SqlCommand("", oCmd.Connection)

        Try
            oCmd.Connection.Open()

            dr.CommandText = "create table " + table_name + "(serial int not null Identity (1,1) primary key,debt varchar (350),credit varchar (350),acount varchar (350) not null,declaration varchar (350) not null,dedate varchar (350) not null,bnumber varchar (350),bkind varchar (350) not null,bnote varchar (350),carde varchar (350), orderz varchar (350),amo varchar (350), amla  varchar (350), price  varchar (350),acunt1 varchar (350),acunt2 varchar (350),acunt3 varchar (350),acunt4 varchar (350),acunt5 varchar (350),acunt6 varchar (350),acunt7 varchar (350),acunt8 varchar (350),acunt9 varchar (350),acunt10 varchar (350),acunt11 varchar (350),acunt12 varchar (350),acunt13 varchar (350),acunt14 varchar (350),acunt15 varchar (350),acunt16 varchar (350),acunt17 varchar (350),acunt18 varchar (350),acunt19 varchar (350),acunt20 varchar (350))"
            dr.ExecuteNonQuery()
        Catch EX As Exception
            ' Any failure, such as a table that already exists, is shown in a message box and
            ' swallowed, so the caller gets no sign that creation failed.
            MsgBox(EX.Message, MsgBoxStyle.Exclamation, "DorroRio - A1725")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Inserts one row of 54 values into table_name by position, with no column list, so the array
    ''' order must match the table's column order after the identity column. The integer t22 is
    ''' placed right after t6, and t23 and t24 after t21, which is the same order in which
    ''' update_record2 writes flength, depo and credeb.
    ''' </summary>
    Public Sub insert_record8(ByVal table_name As String, t1 As String, t2 As String, t3 As String, t4 As String, t5 As String, t6 As String, t22 As Integer, t7 As String, t8 As Integer, t9 As String, t10 As String, t11 As String, t12 As String, t13 As String, t14 As String, t15 As String, t16 As String, t17 As String, t18 As String, t19 As String, t20 As String, t21 As String, t23 As Integer, t24 As Integer, t25 As String, t26 As String, t27 As String, t28 As String, t29 As String, t30 As String, t31 As String, t32 As String, t33 As String, t34 As String, t35 As String, t36 As String, t37 As String, t38 As String, t39 As String, t40 As String, t41 As String, t42 As String, t43 As String, t44 As String, t45 As String, t46 As String, t47 As String, t48 As String, t49 As String, t50 As String, t51 As String, t52 As String, t53 As String, t54 As String)
        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSUD)

        Dim dr As SqlCommand = New SqlCommand("", oCmd.Connection)

        Try
            oCmd.Connection.Open()

            Dim values() As String = {t1, t2, t3, t4, t5, t6, CStr(t22), t7, CStr(t8), t9, t10, t11, t12, t13, t14, t15, t16, t17, t18, t19, t20, t21, CStr(t23), CStr(t24), t25, t26, t27, t28, t29, t30, t31, t32, t33, t34, t35, t36, t37, t38, t39, t40, t41, t42, t43, t44, t45, t46, t47, t48, t49, t50, t51, t52, t53, t54}
            ' Builds one parameter name per value, @p0 to @p53, and these are later joined into
            ' the VALUES list so names and values can't drift apart when the count changes.
            Dim names(values.Length - 1) As String
            For p As Integer = 0 To values.Length - 1
                names(p) = "@p" & p
                ' A Nothing string is sent as an empty string instead, and integers travel as
                ' text, leaving the server to convert each value to its column's type.
                dr.Parameters.AddWithValue(names(p), If(values(p), ""))
            Next
            dr.CommandText = "insert into " + table_name + " values ( " + String.Join(",", names) + ")"
            dr.ExecuteNonQuery()
        Catch EX As Exception
            MsgBox(EX.Message, MsgBoxStyle.Exclamation, "Drarador 05")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Performs the same positional insert as insert_record8, but for ten text values. Here the
    ''' parameters are bound before the connection opens, so only opening and executing sit inside
    ''' Try.
    ''' </summary>
    Public Sub insert_record101(ByVal table_name As String, t1 As String, t2 As String, t3 As String, t4 As String, t5 As String, t6 As String, t7 As String, t8 As String, t9 As String, t10 As String)
        oCmd = New SqlCommand
        oCmd.Connection = New SqlConnection(CSUD)

        Dim strSQL1 As String

        strSQL1 = "insert into " + table_name + " values ( @p0,@p1,@p2,@p3,@p4,@p5,@p6,@p7,@p8,@p9)"

        Dim dr As SqlCommand = New SqlCommand(strSQL1, oCmd.Connection)
        Dim values() As String = {t1, t2, t3, t4, t5, t6, t7, t8, t9, t10}
        For p As Integer = 0 To values.Length - 1
            dr.Parameters.AddWithValue("@p" & p, If(values(p), ""))
        Next

        Try
            oCmd.Connection.Open()
            dr.ExecuteNonQuery()
        Catch EX As Exception
            MsgBox(EX.Message, MsgBoxStyle.Exclamation, "DorroRio - A2915")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Scans every row of treetable for a clash with a proposed account number or name. The number
    ''' is compared as stored, while the stored name is trimmed first, so trailing spaces in the
    ''' database don't hide a duplicate. Each clash shows GroupBox5 with a warning ending in the
    ''' clashing row's acom, focuses Button10, and sets nu (number) or na (name) to 1. Neither flag
    ''' is reset here, so callers must clear them before calling. When several rows clash, the last
    ''' one's message stays in Label50.
    ''' </summary>
    Public Sub namenum(anumber As String, aname As String)
        Try
            strSQL3 = "select * from treetable"
            data_adapter3 = New SqlDataAdapter(strSQL3, CSUD)
            ' Maps the adapter's default result name "Table" to "treetable", so the filled
            ' DataTable can be looked up by that name.
            data_adapter3.TableMappings.Add("Table", "treetable")
            data_set3 = New DataSet()
            data_adapter3.Fill(data_set3)

            For r As Integer = 0 To data_set3.Tables("treetable").Rows.Count - 1
                data_row = data_set3.Tables("treetable").Rows(r)
                If data_row.Item("anumber") = anumber Then
                    Label50.Text = " الرجاء التأكد من الرقم لأنه مستخدم في الحساب " & data_row.Item("acom")
                    GroupBox5.Visible = True
                    GroupBox5.BringToFront()
                    Button10.Select()
                    nu = 1
                End If

                If data_row.Item("aname").ToString.Trim = aname Then
                    Label50.Text = " الرجاء التأكد من الاسم لأنه مستخدم في الحساب " & data_row.Item("acom")
                    GroupBox5.Visible = True
                    GroupBox5.BringToFront()
                    Button10.Select()
                    na = 1
                End If
            Next
        Catch EX As Exception
            MsgBox(EX.Message, MsgBoxStyle.Exclamation, "DorroRio - A2070")
        Finally
        End Try
    End Sub
    Public Sub update_record2(ByVal table_name As String, t2 As String, t3 As String, t4 As String, t5 As String, t6 As String, t22 As Integer, t7 As String, t8 As Integer, t9 As String, t10 As String, t11 As String, t12 As String, t13 As String, t14 As String, t15 As String, t16 As String, t17 As String, t18 As String, t19 As String, t20 As String, t21 As String, t23 As Integer, t24 As Integer, t1 As String)
        Dim strSQL1 As String

        strSQL1 = "update " + table_name + " set  anumber = @p0, aprim = @p1, acom = @p2, aend = @p3, fraction = @p4, flength = @p5,tdate = @p6, cchek = @p7, firm = @p8, head = @p9, emp1 = @p10, emp2 = @p11, phon1 = @p12, phon2 = @p13, phon3 = @p14, phon4 = @p15, fax1 = @p16, fax2 = @p17, mob1 = @p18, mob2 = @p19, mob3 = @p20, depo = @p21, credeb = @p22 where acom = @p23"


        ' No new connection is made here. This uses the connection left on oCmd by an earlier
        ' call, so one of the methods that build oCmd must have run first.
        Dim dr As SqlCommand = New SqlCommand(strSQL1, oCmd.Connection)
        Dim values() As String = {t2, t3, t4, t5, t6, CStr(t22), t7, CStr(t8), t9, t10, t11, t12, t13, t14, t15, t16, t17, t18, t19, t20, t21, CStr(t23), CStr(t24), t1}
        For p As Integer = 0 To values.Length - 1
            dr.Parameters.AddWithValue("@p" & p, If(values(p), ""))
        Next

        Try
            oCmd.Connection.Open()
            dr.ExecuteNonQuery()
        Catch EX As Exception
            MsgBox(EX.Message, MsgBoxStyle.Exclamation, "Drarador 05")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Updates every row of table_name whose bkind equals t9, with t1 to t8 filling the eight SET
    ''' columns in order. All rows sharing that bkind get the same values.
    ''' </summary>
    Public Sub update_record3(ByVal table_name As String, t1 As String, t2 As String, t3 As String, t4 As String, t5 As String, t6 As String, t7 As String, t8 As String, t9 As String)
        Dim strSQL1 As String

        strSQL1 = "update " + table_name + " set  debt = @p0, credit = @p1, acount1 = @p2, declaration = @p3, dedate = @p4, mony = @p5, bname = @p6, brank = @p7 where bkind = @p8"


        Dim dr As SqlCommand = New SqlCommand(strSQL1, oCmd.Connection)
        Dim values() As String = {t1, t2, t3, t4, t5, t6, t7, t8, t9}
        For p As Integer = 0 To values.Length - 1
            dr.Parameters.AddWithValue("@p" & p, If(values(p), ""))
        Next

        Try
            oCmd.Connection.Open()
            dr.ExecuteNonQuery()
        Catch EX As Exception
            MsgBox(EX.Message, MsgBoxStyle.Exclamation, "Drarador 05")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Sets tdate on the row with the given serial. The integer key is sent as text, relying on the
    ''' server to convert it for the comparison, and like the other updates this reuses oCmd's
    ''' connection.
    ''' </summary>
    Public Sub update_record4(ByVal table_name As String, t1 As String, t2 As Integer)
        Dim strSQL1 As String

        strSQL1 = "update " + table_name + " set  tdate = @p0 where serial = @p1"


        Dim dr As SqlCommand = New SqlCommand(strSQL1, oCmd.Connection)
        dr.Parameters.AddWithValue("@p0", If(t1, ""))
        dr.Parameters.AddWithValue("@p1", CStr(t2))

        Try
            oCmd.Connection.Open()
            dr.ExecuteNonQuery()
        Catch EX As Exception
            MsgBox(EX.Message, MsgBoxStyle.Exclamation, "Drarador 05")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
  ''' <summary>
  ''' Works out the code and depth of a new account under father_name. A top-level account (empty
  ''' father name) gets des = Val(g_number) and level1 = 1. Otherwise the father row's fraction
  ''' becomes a prefix for g_number, and its flength plus one becomes level1. For example, a father
  ''' with fraction "12" and flength 2, with g_number "3", gives des from "123" and level1 3.
  ''' </summary>
  Public   Sub sfraction(father_name As String, g_number As String)
        ' des is cleared first, so if the lookup below fails it is left at 0.
        des = 0
        If father_name = "" Then
            des = Val(g_number)
            level1 = 1
            Return
        End If
        strSQL3 = "select * from treetable where acom = @acom"
        Try
            data_adapter3 = New SqlDataAdapter(strSQL3, CSUD)
            data_adapter3.SelectCommand.Parameters.AddWithValue("@acom", father_name)
            data_adapter3.TableMappings.Add("Table", "treetable")
            data_set3 = New DataSet()
            data_adapter3.Fill(data_set3)

            Dim acount As String
            Dim r3 As Integer = data_set3.Tables("treetable").Rows.Count - 1
            ' Takes the last matching row. When no row has that acom, the index is -1 and the
            ' access throws, so the catch below shows the error with des still 0.
            data_row = data_set3.Tables("treetable").Rows(r3)
            ' Copies the father's fields into shared form variables so other code can use them
            ' after this call.
            num = data_row.Item("anumber")
            pr = data_row.Item("aprim")
            com = data_row.Item("acom")
            en = data_row.Item("aend")
            fffra = data_row.Item("fraction")
            len = data_row.Item("flength")
            adate = data_row.Item("tdate")
            fi = data_row.Item("firm")
            em1 = data_row.Item("head")
            em2 = data_row.Item("emp1")
            em2 = data_row.Item("emp2")
            ph1 = data_row.Item("phon1").ToString
            ph2 = data_row.Item("phon2").ToString
            ph3 = data_row.Item("phon3").ToString
            ph4 = data_row.Item("phon4").ToString
            ph5 = data_row.Item("fax1").ToString
            ph6 = data_row.Item("fax2").ToString
            ph7 = data_row.Item("mob1").ToString
            ph8 = data_row.Item("mob2").ToString
            ph9 = data_row.Item("mob3").ToString
            ' Val reads only the leading number of the text, so a depo or credeb that isn't
            ' numeric gives 0 instead of throwing.
            depo = Val(data_row.Item("depo").ToString)
            fkin = Val(data_row.Item("credeb").ToString)

            acount = data_row.Item("fraction")
            level = data_row.Item("flength")

            level1 = level + 1
            des = acount & g_number

        Catch EX As Exception
            MsgBox(EX.Message, MsgBoxStyle.Exclamation, "DorroRio - A188")
        Finally

        End Try

    End Sub

    ''' <summary>
    ''' Adds the trimmed text typed in ComboBox19 as a new mklfa entry, but only when no row with
    ''' mklfa8 = 1 already has that mklfa2; an existing name does nothing. The new row's number is
    ''' one more than the mklfa1 of the last row in mklfa4 order, or 1 when there are no mklfa3 =
    ''' '1' rows, and its padded form goes in as the fourth value. The combo box is then reloaded
    ''' with all active names sorted, so the new entry appears in it.
    ''' </summary>
    Public   Sub mklfa()
        Dim kefa1 As String
        Dim number As String
        Dim n As String
        Try
            kefa1 = ComboBox19.Text.Trim
            If kefa1 = "" Then
                Exit Sub
            End If

            ' The typed name is bound as a parameter, so quotes or other characters in it are
            ' matched literally.
            strSQL20 = "select * from mklfa where mklfa2 = @mklfa2 and mklfa8 =1"
            data_adapter20 = New SqlDataAdapter(strSQL20, CSUD)
            data_adapter20.SelectCommand.Parameters.AddWithValue("@mklfa2", kefa1)
            data_set20 = New DataSet
            data_adapter20.Fill(data_set20)
            kk20 = data_set20.Tables(0).Rows.Count - 1
            If kk20 < 0 Then
                ' mklfa4 is zero-padded text, so ordering by its length and then by it also orders
                ' by number: "010" sorts after "009", and "1000" after "999".
                strSQL1 = "select * from mklfa where mklfa3 ='1' order by len(mklfa4), mklfa4"
                data_adapter1 = New SqlDataAdapter(strSQL1, CSUD)
                data_set1 = New DataSet
                data_adapter1.Fill(data_set1)
                kk1 = data_set1.Tables(0).Rows.Count - 1
                If kk1 >= 0 Then
                    data_row1 = data_set1.Tables(0).Rows(kk1)
                    ' mklfa1 is added to 1 as a number and the sum is kept as text, so a last
                    ' mklfa1 of 7 gives "8", which is later padded to "008".
                    number = (data_row1("mklfa1") + 1)
                Else
                    number = 1
                End If

                ' Pads the number to three digits, so 5 becomes "005" and 42 becomes "042"; 1000
                ' stays "1000".
                If number <= 9 Then
                    n = "00" + number
                ElseIf number <= 99 Then
                    n = "0" + number

                Else
                    n = number
                End If


                ' The values fill the mklfa columns in table order: the number, the name, 1, the
                ' padded number, 0, an empty value, 1, 1 and two more empty values. The integers
                ' become text through insert_record101's String parameters.
                insert_record101("mklfa", number, kefa1, 1, n, 0, "", 1, 1, "", "")
                strSQL20 = "select * from mklfa where mklfa8 =1 order by mklfa2 asc"
                data_adapter20 = New SqlDataAdapter(strSQL20, CSUD)
                data_set20 = New DataSet
                data_adapter20.Fill(data_set20)
                kk20 = data_set20.Tables(0).Rows.Count - 1
                ComboBox19.Items.Clear()
                ' The blank first item is added only when at least one row comes back, so an empty
                ' result leaves the list with no items at all.
                For i = 0 To kk20
                    data_row20 = data_set20.Tables(0).Rows(i)
                    If i = 0 Then
                        ComboBox19.Items.Add("")
                    End If
                    ComboBox19.Items.Add(data_row20("mklfa2"))
                Next
            End If
        Catch EX As Exception
            ' Errors from any of the queries or the insert are shown and swallowed, so the combo
            ' box may keep its old items.
            MsgBox(EX.Message, MsgBoxStyle.Exclamation, "DorroRio - A2914")
        Finally
        End Try

    End Sub
End Class
