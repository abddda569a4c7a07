' Copies data from a chosen source database into the working database, one table at a time.
' Process1_Exited asks the user to confirm, builds the source connection string CSSD from
' server_name and the source name en2, then runs the import routine for the first checked radio
' button. Routines such as Membership and Customer_Manager fill a DataSet from CSSD, can empty the
' destination table first, and hand each row to a positional insert helper that writes through
' CSUD with one parameter per value. Each insert and create-table helper shown here reassigns the
' shared oCmd field, and opens and closes a fresh connection on every call.
Imports System.Data.SqlClient
Imports CrystalDecisions.CrystalReports.Engine
Imports System.Math
Imports System.Drawing.Printing
Imports System.Drawing.Text
Imports DevComponents.DotNetBar

Partial Public Class Form57
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Inserts one row of 151 string values into table_name by position, with no column list, so
    ''' the values map to the table's columns in declaration order. SQL Server skips an identity
    ''' column in this form, so the table must have exactly 151 other columns or the insert fails.
    ''' The table name is spliced into the SQL text, while every value travels as a parameter.
    ''' Errors are shown in a message box and not rethrown, so the caller carries on as if the row
    ''' had been written.
    ''' </summary>
    Public Sub insert_record4(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String, ByVal t5 As String, ByVal t6 As String, ByVal t7 As String, ByVal t8 As String, ByVal t9 As String, ByVal t10 As String, ByVal t11 As String, ByVal t12 As String, ByVal t13 As String, ByVal t14 As String, ByVal t15 As String, ByVal t16 As String, ByVal t17 As String, ByVal t18 As String, ByVal t19 As String, _
                              ByVal t20 As String, ByVal t21 As String, ByVal t22 As String, ByVal t23 As String, ByVal t24 As String, ByVal t25 As String, ByVal t26 As String, ByVal t27 As String, ByVal t28 As String, ByVal t29 As String, ByVal t30 As String, ByVal t31 As String, ByVal t32 As String, ByVal t33 As String, ByVal t34 As String, ByVal t35 As String, ByVal t36 As String, ByVal t37 As String, ByVal t38 As String, ByVal t39 As String, ByVal t40 As String, _
                              ByVal t41 As String, ByVal t42 As String, ByVal t43 As String, ByVal t44 As String, ByVal t45 As String, ByVal t46 As String, ByVal t47 As String, ByVal t48 As String, ByVal t49 As String, ByVal t50 As String, ByVal t51 As String, ByVal t52 As String, ByVal t53 As String, ByVal t54 As String, ByVal t55 As String, ByVal t56 As String, ByVal t57 As String, ByVal t58 As String, ByVal t59 As String, ByVal t60 As String, _
                              ByVal t61 As String, ByVal t62 As String, ByVal t63 As String, ByVal t64 As String, ByVal t65 As String, ByVal t66 As String, ByVal t67 As String, ByVal t68 As String, ByVal t69 As String, ByVal t70 As String, ByVal t71 As String, ByVal t72 As String, ByVal t73 As String, ByVal t74 As String, ByVal t75 As String, ByVal t76 As String, ByVal t77 As String, ByVal t78 As String, ByVal t79 As String, ByVal t80 As String, _
                              ByVal t81 As String, ByVal t82 As String, ByVal t83 As String, ByVal t84 As String, ByVal t85 As String, ByVal t86 As String, ByVal t87 As String, ByVal t88 As String, ByVal t89 As String, ByVal t90 As String, ByVal t91 As String, ByVal t92 As String, ByVal t93 As String, ByVal t94 As String, ByVal t95 As String, ByVal t96 As String, ByVal t97 As String, ByVal t98 As String, ByVal t99 As String, ByVal t100 As String, _
                              ByVal t101 As String, ByVal t102 As String, ByVal t103 As String, ByVal t104 As String, ByVal t105 As String, ByVal t106 As String, ByVal t107 As String, ByVal t108 As String, ByVal t109 As String, ByVal t110 As String, ByVal t111 As String, ByVal t112 As String, ByVal t113 As String, ByVal t114 As String, ByVal t115 As String, ByVal t116 As String, ByVal t117 As String, ByVal t118 As String, ByVal t119 As String, ByVal t120 As String, _
                              ByVal t121 As String, ByVal t122 As String, ByVal t123 As String, ByVal t124 As String, ByVal t125 As String, ByVal t126 As String, ByVal t127 As String, ByVal t128 As String, ByVal t129 As String, ByVal t130 As String, ByVal t131 As String, ByVal t132 As String, ByVal t133 As String, ByVal t134 As String, ByVal t135 As String, ByVal t136 As String, ByVal t137 As String, ByVal t138 As String, ByVal t139 As String, ByVal t140 As String, _
                              ByVal t141 As String, ByVal t142 As String, ByVal t143 As String, ByVal t144 As String, ByVal t145 As String, ByVal t146 As String, ByVal t147 As String, ByVal t148 As String, ByVal t149 As String, ByVal t150 As String, ByVal t151 As String)

        ' oCmd is a form-level field that every helper here reassigns, and only its Connection is
        ' used. oCmd1 below shares that connection, so opening and closing it covers the insert.
        oCmd = New SqlClient.SqlCommand
        oCmd.Connection = New SqlClient.SqlConnection(CSUD)

        ' Gathering the arguments into an array lets the marker and parameter loops index them by
        ' position: p = 0 is t1 and p = 150 is t151.
        Dim vals() As String = {t1, t2, t3, t4, t5, t6, t7, t8, t9, t10, t11, t12, t13, t14, t15, t16, t17, t18, t19, t20, t21, t22, t23, t24, t25, t26, t27, t28, t29, t30, t31, t32, t33, t34, t35, t36, t37, t38, t39, t40, _
                                t41, t42, t43, t44, t45, t46, t47, t48, t49, t50, t51, t52, t53, t54, t55, t56, t57, t58, t59, t60, t61, t62, t63, t64, t65, t66, t67, t68, t69, t70, t71, t72, t73, t74, t75, t76, t77, t78, t79, t80, _
                                t81, t82, t83, t84, t85, t86, t87, t88, t89, t90, t91, t92, t93, t94, t95, t96, t97, t98, t99, t100, t101, t102, t103, t104, t105, t106, t107, t108, t109, t110, t111, t112, t113, t114, t115, t116, t117, t118, t119, t120, _
                                t121, t122, t123, t124, t125, t126, t127, t128, t129, t130, t131, t132, t133, t134, t135, t136, t137, t138, t139, t140, t141, t142, t143, t144, t145, t146, t147, t148, t149, t150, t151}
        ' marks has one slot per value. With 151 values it holds @p0 through @p150, and joining
        ' them with commas gives the placeholder list.
        Dim marks(vals.Length - 1) As String
        For p As Integer = 0 To vals.Length - 1
            marks(p) = "@p" & p
        Next
        ' With three values the text would read: insert into X values ( @p0,@p1,@p2).
        Dim k As String = "insert into " & table_name & " values ( " & String.Join(",", marks) & ")"


        Dim oCmd1 As New SqlClient.SqlCommand(k, oCmd.Connection)
        For p As Integer = 0 To vals.Length - 1
            ' A Nothing argument becomes an empty string, because a parameter whose value is
            ' Nothing counts as not supplied and the command would fail. AddWithValue types each
            ' parameter as a string, so SQL Server converts it to the target column's type. Text
            ' that does not convert makes the whole insert fail.
            oCmd1.Parameters.AddWithValue(marks(p), If(vals(p), ""))
        Next
        Try
            ' Opening oCmd.Connection also opens oCmd1's connection, because both refer to the
            ' same object.
            oCmd.Connection.Open()

            oCmd1.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1565")
        Finally

            ' Close runs whether or not the insert succeeded, so each call releases its connection
            ' before returning.
            oCmd.Connection.Close()
        End Try


    End Sub
    ''' <summary>
    ''' Works like insert_record4 but for exactly 50 values; Customer_Manager uses it for
    ''' drarador49. The destination table needs 50 non-identity columns, which receive the arguments
    ''' in the order passed.
    ''' </summary>
    Public Sub insert_record_drarador009(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String, ByVal t5 As String, ByVal t6 As String, ByVal t7 As String, ByVal t8 As String, ByVal t9 As String, ByVal t10 As String, ByVal t11 As String, ByVal t12 As String, ByVal t13 As String, ByVal t14 As String, ByVal t15 As String, ByVal t16 As String, ByVal t17 As String, ByVal t18 As String, ByVal t19 As String, ByVal t20 As String, ByVal t21 As String, ByVal t22 As String, ByVal t23 As String, ByVal t24 As String, ByVal t25 As String, ByVal t26 As String, ByVal t27 As String, ByVal t28 As String, ByVal t29 As String, ByVal t30 As String, _
                    ByVal t31 As String, ByVal t32 As String, ByVal t33 As String, ByVal t34 As String, ByVal t35 As String, ByVal t36 As String, ByVal t37 As String, ByVal t38 As String, ByVal t39 As String, ByVal t40 As String, ByVal t41 As String, ByVal t42 As String, ByVal t43 As String, ByVal t44 As String, ByVal t45 As String, ByVal t46 As String, ByVal t47 As String, ByVal t48 As String, ByVal t49 As String, ByVal t50 As String)

        oCmd = New SqlClient.SqlCommand
        oCmd.Connection = New SqlClient.SqlConnection(CSUD)
        Dim vals() As String = {t1, t2, t3, t4, t5, t6, t7, t8, t9, t10, t11, t12, t13, t14, t15, t16, t17, t18, t19, t20, t21, t22, t23, t24, t25, t26, t27, t28, t29, t30, _
                                t31, t32, t33, t34, t35, t36, t37, t38, t39, t40, t41, t42, t43, t44, t45, t46, t47, t48, t49, t50}
        Dim marks(vals.Length - 1) As String
        For p As Integer = 0 To vals.Length - 1
            marks(p) = "@p" & p
        Next
        ' As in insert_record4, only the table name is part of the SQL text; the 50 values are
        ' bound as @p0 to @p49.
        Dim k As String = "insert into " & table_name & " values ( " & String.Join(",", marks) & ")"
        Dim oCmd1 As New SqlClient.SqlCommand(k, oCmd.Connection)
        For p As Integer = 0 To vals.Length - 1
            ' Customer_Manager passes each DataRow value through ToString, so a NULL arrives here
            ' as an empty string.
            oCmd1.Parameters.AddWithValue(marks(p), If(vals(p), ""))
        Next
        Try
            oCmd.Connection.Open()

            oCmd1.ExecuteNonQuery()
        Catch ex As Exception
            ' A failed row shows this message and the method returns normally, so the calling loop
            ' moves on to the next row instead of stopping.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2566")
        Finally

            oCmd.Connection.Close()
        End Try


    End Sub

    ''' <summary>
    ''' Creates table_name with an identity key serial1 that starts at 1 and steps by 1, followed by
    ''' material, amo as an integer, and the text columns unt, t1 and t2. Running CREATE TABLE on a
    ''' name that already exists raises an error, which only appears in a message box, so an
    ''' existing table is left as it was.
    ''' </summary>
    Public Sub insert_table2(ByVal table_name As String)
        Try

            oCmd = New SqlClient.SqlCommand
            oCmd.Connection = New SqlClient.SqlConnection(CSUD)
            Dim cmd13 As New SqlClient.SqlCommand("", oCmd.Connection)
            ' The connection opens before the command text is set. The order does not matter,
            ' because the text is only needed at ExecuteNonQuery.
            oCmd.Connection.Open()
            cmd13.CommandText = "create table " & table_name & "(serial1 int not null Identity (1,1) primary key,material varchar (300),amo int,unt varchar (50),t1 varchar (50),t2 varchar (50))"
            cmd13.ExecuteNonQuery()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1566")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Creates table_name with the wider layout: an identity key serial, most columns as
    ''' varchar(MAX), a_out and a_in as decimal(18, 4), orderz as int, and mat1 to mat20 at the end.
    ''' Columns marked not null reject any later insert that gives them NULL. Failures are reported
    ''' the same way as in insert_table2.
    ''' </summary>
    Public Sub insert_table1(ByVal table_name As String)
        Try

            oCmd = New SqlClient.SqlCommand
            oCmd.Connection = New SqlClient.SqlConnection(CSUD)
            Dim cmd13 As New SqlClient.SqlCommand("", oCmd.Connection)
            oCmd.Connection.Open()
            cmd13.CommandText = "create table " & table_name & "(serial int not null Identity (1,1) primary key,bnumber varchar(MAX) not null,acount varchar(MAX) not null,material varchar(MAX) not null,amo1 varchar(MAX),ppu1 varchar(MAX),sum1 varchar(MAX),amo2 varchar(MAX),ppu2 varchar(MAX),sum2 varchar(MAX),amo3 varchar(MAX),ppu3 varchar(MAX),sum3 varchar(MAX),amo4 varchar(MAX),ppu4 varchar(MAX),sum4 varchar(MAX),amo5 varchar(MAX),ppu5 varchar(MAX),sum5 varchar(MAX),amo6 varchar(MAX),ppu6 varchar(MAX),sum6 varchar(MAX),kind varchar(MAX),a_out decimal(18, 4),a_in decimal(18, 4),ppu varchar(MAX) not null ,s_house varchar(MAX) not null,discount varchar(MAX) not null ,c_amount varchar(MAX) not null,bdate varchar(MAX) not null,payway varchar(MAX) not null,bkind varchar(MAX) not null,price varchar(MAX) not null ,mmed varchar(MAX) not null ,declaration varchar(MAX),scubnum varchar(MAX),fdiscount varchar(MAX) not null ,diskind varchar(MAX) not null,msum varchar(MAX) not null ,profit varchar(MAX) not null ,transport varchar(MAX) not null ,place varchar(MAX),amo varchar(MAX) ,unite varchar(MAX),bname varchar(MAX),brank varchar(MAX),perprof varchar(MAX),gprof varchar(MAX),lpay varchar(MAX),lsel varchar(MAX),aco_bal varchar(MAX),opp_aco varchar(MAX),carde varchar(MAX),v_end varchar(MAX),orderz int,mat1 varchar(MAX),mat2 varchar(MAX),mat3 varchar(MAX),mat4 varchar(MAX),mat5 varchar(MAX),mat6 varchar(MAX),mat7 varchar(MAX),mat8 varchar(MAX),mat9 varchar(MAX),mat10 varchar(MAX),mat11 varchar(MAX),mat12 varchar(MAX),mat13 varchar(MAX),mat14 varchar(MAX),mat15 varchar(MAX),mat16 varchar(MAX),mat17 varchar(MAX),mat18 varchar(MAX),mat19 varchar(MAX),mat20 varchar(MAX))"
            cmd13.ExecuteNonQuery()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1564")
        Finally
            oCmd.Connection.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Runs when Process1 exits and drives the import. It checks that a source has been chosen and
    ''' confirms with the user. It then sets the shared date range and source connection, and calls
    ''' the routine for the first checked radio button in the chain below.
    ''' </summary>
    Private Sub Process1_Exited(ByVal sender As Object, ByVal e As EventArgs) Handles Process1.Exited
        Try

            ' en2 names the source database. An empty value stops here with a message, before
            ' anything is read or deleted.
            If en2 = "" Then
                MsgBox("يجب تحديد اسم الملف المصدر من القائمة قبل البدء بعملية الاستيراد", MsgBoxStyle.Information, "تنبيه")

            Else
                ' RadioButton23 selects wipe-and-import; routines such as Membership check it
                ' again before emptying the destination table. Otherwise rows are only appended.
                ' Answering anything but Yes leaves without a change.
                If RadioButton23.Checked Then
                    If MessageBox.Show("هذا العملية ستقوم بحذف واستيراد االبيانات هل أنت متأكد أنك لست بحاجة إلى البيانات الموجودة في الملف الحالي ساقوم بحذفها نهائيا وانصحك باخذ نسخة احطياطية قبل اجراء هذه العملية للعودة لها عند الحاجة", "تنبيه", MessageBoxButtons.YesNo, MessageBoxIcon.Information) <> Windows.Forms.DialogResult.Yes Then
                        Exit Sub
                    End If
                Else
                    If MessageBox.Show("هذا العملية ستقوم باستيراد البيانات فقط هل أنت متأكد من ذلك", "تنبيه", MessageBoxButtons.YesNo, MessageBoxIcon.Information) <> Windows.Forms.DialogResult.Yes Then
                        Exit Sub
                    End If
                End If
                ' Both picker values are stored as text, with a four-digit year and two-digit
                ' month and day separated by slashes. This happens before any routine runs, so
                ' routines that read strtdate and enddate see the range chosen now.
                strtdate = Format(DateTimePicker1.Value, "yyyy/MM/dd")
                enddate = Format(DateTimePicker2.Value, "yyyy/MM/dd")
                ' CSSD points at database en2 on server_name, using Windows authentication and a
                ' 50-second connect timeout. The import routines shown read through CSSD, and
                ' their insert helpers write through CSUD.
                CSSD = "Data Source=" & server_name & ";Integrated Security=SSPI;Initial Catalog=" & en2 & ";;connect timeout = 50"
                ' Only the first branch whose radio button is checked runs; if none is checked,
                ' nothing is imported and no message appears. The account chart option also runs
                ' dali_adress after dali_hesab.
                If RadioButton1.Checked And en2 <> "" Then
                    dali_hesab()
                    dali_adress()
                    ' Each success message appears once its routine returns. Membership and
                    ' Customer_Manager catch their own errors, so for them this message also
                    ' follows an import that stopped early.
                    MsgBox("لقد تمت عملية استيراد دليل الحسابات بنجاح", MsgBoxStyle.Information, "تنبيه")
                ElseIf RadioButton2.Checked Then
                    dali_mat()
                    MsgBox("لقد تمت عملية استيراد دليل المواد بنجاح", MsgBoxStyle.Information, "تنبيه")
                ElseIf RadioButton3.Checked Then
                    dali_adress()
                    MsgBox("لقد تمت عملية استيراد دليل العناوين بنجاح", MsgBoxStyle.Information, "تنبيه")
                ElseIf RadioButton4.Checked Then
                    dali_emplo()
                    MsgBox("لقد تمت عملية استيراد دليل الموظفين بنجاح", MsgBoxStyle.Information, "تنبيه")
                ElseIf RadioButton5.Checked Then
                    invoic_first()
                    MsgBox("لقد تمت عملية استيراد فواتير بضاعة أول مدة بنجاح ", MsgBoxStyle.Information, "تنبيه")
                ElseIf RadioButton6.Checked Then
                    invoic_sel()
                    MsgBox("لقد تمت عملية استيراد فواتير مشتريات بنجاح ", MsgBoxStyle.Information, "تنبيه")
                ElseIf RadioButton7.Checked Then
                    invoic_pay1()
                    MsgBox("لقد تمت عملية استيراد فواتير المبيعات بنجاح ", MsgBoxStyle.Information, "تنبيه")
                ElseIf RadioButton26.Checked Then
                    invoic_pay2()
                    MsgBox("لقد تمت عملية استيراد فواتير نقاط البيع بنجاح ", MsgBoxStyle.Information, "تنبيه")
                ElseIf RadioButton8.Checked Then
                    invoic_sel_re()
                    MsgBox("لقد تمت عملية استيراد فواتير مرتجع مشتريات بنجاح ", MsgBoxStyle.Information, "تنبيه")
                ElseIf RadioButton9.Checked Then
                    invoic_pay_re()
                    MsgBox("لقد تمت عملية استيراد فواتير مرتجع مبيعات بنجاح ", MsgBoxStyle.Information, "تنبيه")
                ElseIf RadioButton10.Checked Then
                    sandmezania()
                    MsgBox("لقد تمت عملية استيراد سندات ميزانية بنجاح ", MsgBoxStyle.Information, "تنبيه")
                ElseIf RadioButton11.Checked Then
                    sandyawmia()
                    MsgBox("لقد تمت عملية استيراد سندات اليومية بنجاح ", MsgBoxStyle.Information, "تنبيه")
                ElseIf RadioButton12.Checked Then
                    sanddaf()
                    MsgBox("لقد تمت عملية استيراد سندات الدفع بنجاح ", MsgBoxStyle.Information, "تنبيه")
                ElseIf RadioButton13.Checked Then
                    sandkabd()
                    MsgBox("لقد تمت عملية استيراد سندات القبض بنجاح ", MsgBoxStyle.Information, "تنبيه")
                ElseIf RadioButton14.Checked Then
                    sandkid()
                    MsgBox("لقد تمت عملية استيراد سندات القيد بنجاح ", MsgBoxStyle.Information, "تنبيه")
                ElseIf RadioButton22.Checked Then
                    ' RadioButton14 and RadioButton22 both call sandkid and differ only in the
                    ' message shown.
                    sandkid()
                    MsgBox("لقد تمت عملية استيراد سند القيد الافتتاحي بنجاح ", MsgBoxStyle.Information, "تنبيه")
                ElseIf RadioButton15.Checked Then
                    sandkibu()
                    MsgBox("لقد تمت عملية استيراد حسابات المستخدمين والصلاحيات بنجاح ", MsgBoxStyle.Information, "تنبيه")
                ElseIf RadioButton16.Checked Then
                    mnakla()
                    MsgBox("لقد تمت عملية استيراد مناقلة المواد بنجاح ", MsgBoxStyle.Information, "تنبيه")
                ElseIf RadioButton17.Checked Then
                    dotmat()
                    MsgBox("لقد تمت عملية استيراد قوالب الدوت ماتركس بنجاح ", MsgBoxStyle.Information, "تنبيه")

                ElseIf RadioButton20.Checked Then
                    mklfaa()
                    MsgBox("لقد تمت عملية استيراد دليل مراكز الكلفة بنجاح ", MsgBoxStyle.Information, "تنبيه")
                ElseIf RadioButton21.Checked Then
                    Membership()
                    MsgBox("لقد تمت استيراد بطاقات العضوية بنجاح ", MsgBoxStyle.Information, "تنبيه")
                ElseIf RadioButton35.Checked Then
                    Customer_Manager()
                    MsgBox("لقد تمت استيراد بطاقات مدير العملاء بنجاح ", MsgBoxStyle.Information, "تنبيه")
                ElseIf RadioButton25.Checked Then
                    branch()
                    MsgBox("لقد تمت عملية استيراد فروع واقسام وطاولات بنجاح ", MsgBoxStyle.Information, "تنبيه")
                ElseIf RadioButton27.Checked Then
                    inv_01()
                    MsgBox("لقد تمت عملية استيراد فواتير استيراد بنجاح ", MsgBoxStyle.Information, "تنبيه")
                ElseIf RadioButton28.Checked Then
                    inv_02()
                    MsgBox("لقد تمت عملية استيراد فواتير ادخال بنجاح ", MsgBoxStyle.Information, "تنبيه")
                ElseIf RadioButton29.Checked Then
                    inv_03()
                    MsgBox("لقد تمت عملية استيراد فواتير اخراج بنجاح ", MsgBoxStyle.Information, "تنبيه")
                ElseIf RadioButton32.Checked Then
                    inv_04()
                    MsgBox("لقد تمت عملية استيراد فواتير التصنيع بنجاح ", MsgBoxStyle.Information, "تنبيه")


                End If
            End If
        Catch ex As Exception
            ' Only errors that the called routine does not catch itself reach this handler.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1557")
        End Try

    End Sub
    ''' <summary>
    ''' Imports libraa08 from the source. The whole table is loaded into data_set13 through CSSD,
    ''' and the destination copy is emptied in wipe mode. Each row is then passed to
    ''' insert_record_drarador029 as 30 trimmed values, and ProgressBar1 is updated after each row.
    ''' </summary>
    Private Sub Membership()
        Try
            strSQL13 = "select * from libraa08"
            data_adapter13 = New SqlClient.SqlDataAdapter(strSQL13, CSSD)
            data_set13 = New DataSet
            data_adapter13.Fill(data_set13)
            If RadioButton23.Checked Then
                ' The wipe runs after the source is read, so a failed read leaves the destination
                ' as it was. If the inserts fail, it keeps only whatever was inserted before.
                delet_record1("libraa08")
            End If
            ' kk13 is the last row index. An empty source gives -1, so the loop body never runs,
            ' yet in wipe mode the destination table has already been emptied.
            kk13 = data_set13.Tables(0).Rows.Count - 1
            For i5 = 0 To kk13
                data_row13 = data_set13.Tables(0).Rows(i5)
                ' taa08 goes through Val, which keeps leading numeric text and drops the rest:
                ' "12abc" passes 12, and an empty or non-numeric value passes 0.
                insert_record_drarador029("libraa08", data_row13("taa01").ToString.Trim, data_row13("taa02").ToString.Trim, data_row13("taa03").ToString.Trim, data_row13("taa04").ToString.Trim, data_row13("taa05").ToString.Trim, data_row13("taa06").ToString.Trim, data_row13("taa07").ToString.Trim, Val(data_row13("taa08").ToString.Trim), data_row13("taa09").ToString.Trim, data_row13("taa10").ToString.Trim, data_row13("taa11").ToString.Trim, data_row13("taa12").ToString.Trim, data_row13("taa13").ToString.Trim, data_row13("taa14").ToString.Trim, data_row13("taa15").ToString.Trim, data_row13("taa16").ToString.Trim, data_row13("taa17").ToString.Trim, data_row13("taa18").ToString.Trim, data_row13("taa19").ToString.Trim, data_row13("taa20").ToString.Trim, data_row13("taa21").ToString.Trim, data_row13("taa22").ToString.Trim, data_row13("taa23").ToString.Trim, data_row13("taa24").ToString.Trim, data_row13("taa25").ToString.Trim, data_row13("taa26").ToString.Trim, data_row13("taa27").ToString.Trim, data_row13("taa28").ToString.Trim, data_row13("taa29").ToString.Trim, data_row13("taa30").ToString.Trim)

                ' ppr is read right after Sppr(i5, kk13). Setting ProgressBar1.Value throws if ppr
                ' falls outside the bar's Minimum to Maximum range. That exception ends the loop
                ' through the Catch below, and the remaining rows are not imported.
                Sppr(i5, kk13)
                ProgressBar1.Value = ppr
            Next
            ' Setting the bar back to 0 after the loop readies it for the next import.
            ProgressBar1.Value = 0
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4676")
        End Try
    End Sub
    ''' <summary>
    ''' Imports drarador49 the same way as Membership, but passes 50 columns per row, taa01 to
    ''' taa50, through insert_record_drarador009.
    ''' </summary>
    Private Sub Customer_Manager()
        Try
            strSQL13 = "select * from drarador49"
            data_adapter13 = New SqlClient.SqlDataAdapter(strSQL13, CSSD)
            data_set13 = New DataSet
            data_adapter13.Fill(data_set13)
            If RadioButton23.Checked Then
                ' The wipe happens after the source read, as in Membership.
                delet_record1("drarador49")
            End If
            ' As in Membership, an empty source gives kk13 = -1 and no inserts.
            kk13 = data_set13.Tables(0).Rows.Count - 1
            For i5 = 0 To kk13
                data_row13 = data_set13.Tables(0).Rows(i5)
                ' Unlike Membership, values are passed untrimmed and none goes through Val, so
                ' they are stored as the source holds them; ToString turns a NULL into "".
                insert_record_drarador009("drarador49", data_row13("taa01").ToString, data_row13("taa02").ToString, data_row13("taa03").ToString, data_row13("taa04").ToString, data_row13("taa05").ToString, data_row13("taa06").ToString, data_row13("taa07").ToString, data_row13("taa08").ToString, data_row13("taa09").ToString, data_row13("taa10").ToString, data_row13("taa11").ToString, data_row13("taa12").ToString, data_row13("taa13").ToString, data_row13("taa14").ToString, data_row13("taa15").ToString, data_row13("taa16").ToString, data_row13("taa17").ToString, data_row13("taa18").ToString, data_row13("taa19").ToString, data_row13("taa20").ToString, data_row13("taa21").ToString, data_row13("taa22").ToString, data_row13("taa23").ToString, data_row13("taa24").ToString, data_row13("taa25").ToString, data_row13("taa26").ToString, data_row13("taa27").ToString, data_row13("taa28").ToString, data_row13("taa29").ToString, data_row13("taa30").ToString, data_row13("taa31").ToString, data_row13("taa32").ToString, data_row13("taa33").ToString, data_row13("taa34").ToString, data_row13("taa35").ToString, data_row13("taa36").ToString, data_row13("taa37").ToString, data_row13("taa38").ToString, data_row13("taa39").ToString, data_row13("taa40").ToString, data_row13("taa41").ToString, data_row13("taa42").ToString, data_row13("taa43").ToString, data_row13("taa44").ToString, data_row13("taa45").ToString, data_row13("taa46").ToString, data_row13("taa47").ToString, data_row13("taa48").ToString, data_row13("taa49").ToString, data_row13("taa50").ToString)

                ' insert_record_drarador009 handles its own errors, so a bad row does not stop the
                ' loop. A missing source column or an out-of-range progress value does stop it,
                ' through the Catch below.
                Sppr(i5, kk13)
                ProgressBar1.Value = ppr
            Next
            ProgressBar1.Value = 0
        Catch ex As Exception
            ' Rows inserted before the error stay in the destination, and any later rows are
            ' skipped.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A5430")
        End Try
    End Sub
End Class
