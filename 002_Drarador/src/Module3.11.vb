' Copies rows already loaded into data_set1 (indexes 0 to da1, both module-level values set
' elsewhere) into a table whose name is the given base name with "10" appended. The first routine
' passes each row's columns in a fixed order to insert_record1181, together with a caller-supplied
' value and a run of constants. The second instead reads the target table's column list and
' matches columns by name, so it can work with a source layout that lacks some of those columns.
' Both need data_set1 and da1 filled before they are called.
Imports System.Data.SqlClient
Imports System.Drawing.Printing
Imports System.Windows
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports Microsoft.Office.Interop.Excel
Imports Microsoft.ReportingServices.RdlExpressions.ExpressionHostObjectModel
Imports System.Windows.Forms.VisualStyles.VisualStyleElement

Imports System.Management

Imports System.Data.Sql

Partial Module Module3
    ''' <summary>
    ''' Each row index from 0 to da1 gives one insert_record1181 call; with da1 = 2 and name1 = "x",
    ''' rows 0, 1 and 2 give three calls on table "x10". There is no handler here, so an exception
    ''' on any row goes to the caller and the remaining rows are not copied.
    ''' </summary>
    Sub insert_basics20_08_021(name1 As String, t1 As String)
        ' A negative da1 skips the loop, so an empty source inserts nothing.
        If da1 >= 0 Then
            For ii = 0 To da1
                data_row1 = data_set1.Tables(0).Rows(ii)

                ' Every column name read here must exist in data_set1's first table, or the row
                ' indexer throws. t1 fills the slot right after use_valid, and the trailing
                ' numbers and empty strings are the same for every row rather than read from the
                ' source.
                insert_record1181(name1 & "10", data_row1("bmony"), data_row1("bbox"), data_row1("fdate"), data_row1("comp"), data_row1("uname"), data_row1("pass"), data_row1("use_kind"), data_row1("selp"), data_row1("reselp"), data_row1("payp"), data_row1("repayp"), data_row1("selw"), data_row1("reselw"), data_row1("payw"), data_row1("repayw"), data_row1("selbox"), data_row1("reselbox"), data_row1("paybox"), data_row1("repaybox"), data_row1("sbar"), data_row1("bbar"), data_row1("rsbar"), data_row1("rbbar"), data_row1("smony"), data_row1("pmony"), data_row1("rsmony"), data_row1("rpmony"), data_row1("bbname"), data_row1("bnshow"), data_row1("bbshow"), data_row1("bbashow"), data_row1("bdnshow"), data_row1("bpshow"), data_row1("bushow"), data_row1("bdshow"), data_row1("bsshow"), data_row1("sbname"), data_row1("snshow"), data_row1("sbshow"), data_row1("sbashow"), data_row1("sdnshow"), data_row1("spshow"), data_row1("sushow"), data_row1("sdshow"), data_row1("ssshow"), data_row1("rbbname"), data_row1("rbnshow"), data_row1("rbbshow"), data_row1("rbbashow"), data_row1("rbdnshow"), data_row1("rbpshow"), data_row1("rbushow"), data_row1("rbdshow"), data_row1("rbsshow"), data_row1("rsbname"), data_row1("rsnshow"), data_row1("rsbshow"), data_row1("rsbashow"), data_row1("rsdnshow"), data_row1("rspshow"), data_row1("rsushow"), data_row1("rsdshow"), data_row1("rssshow"), data_row1("fibname"), data_row1("finshow"), data_row1("fibshow"), data_row1("fibashow"), data_row1("fidnshow"), data_row1("fipshow"), data_row1("fiushow"), data_row1("fidshow"), data_row1("fisshow"), data_row1("bunshow"), data_row1("sunshow"), data_row1("rbunshow"), data_row1("rsunshow"), data_row1("fiunshow"), data_row1("dailyss"), data_row1("track"), data_row1("d_payment"), data_row1("fnumshow"), data_row1("snumshow"), data_row1("bnumshow"), data_row1("rsnumshow"), data_row1("rbnumshow"), data_row1("tb_acount"), data_row1("fraction"), data_row1("sdis"), data_row1("bdis"), data_row1("rsdis"), data_row1("rbdis"), data_row1("m_enable"), data_row1("m_sel"), data_row1("m_buy"), data_row1("m_resel"), data_row1("m_rebuy"), data_row1("m_fdis_b"), data_row1("m_fdis_r"), data_row1("m_sdis_s"), data_row1("m_sdis_r"), data_row1("m_tran_s"), data_row1("m_tran_b"), data_row1("m_tran_rs"), data_row1("m_tran_rb"), data_row1("m_fm"), data_row1("agent_s"), data_row1("b_not"), data_row1("s_not"), data_row1("rb_not"), data_row1("rs_not"), data_row1("f_not"), data_row1("r_data"), data_row1("bond_box"), data_row1("bond_nam"), data_row1("bond_num"), data_row1("bond_note"), data_row1("get_box"), data_row1("get_nam"), data_row1("get_num"), data_row1("get_exbal"), data_row1("get_nobal"), data_row1("get_note"), data_row1("pay_box"), data_row1("pay_nam"), data_row1("pay_num"), data_row1("pay_exbal"), data_row1("pay_nobal"), data_row1("pay_note"), data_row1("bal_box"), data_row1("bal_nam"), data_row1("bal_num"), data_row1("bal_exbal"), data_row1("bal_nobal"), data_row1("bal_note"), data_row1("dai_box"), data_row1("dai_nam"), data_row1("dai_num"), data_row1("dai_exbal"), data_row1("dai_nobal"), data_row1("dai_note"), data_row1("bnscub"), data_row1("snscub"), data_row1("rbnscub"), data_row1("rsnscub"), data_row1("fnscub"), data_row1("use_valid"), t1, data_row1("skb"), data_row1("sdf"), data_row1("aml"), data_row1("bas1"), data_row1("bas2"), data_row1("bas3"), data_row1("bas4"), data_row1("bas5"), data_row1("bas6"), data_row1("bas7"), data_row1("bas8"), data_row1("bas9"), data_row1("bas10"), data_row1("bas11"), data_row1("bas12"), data_row1("bas13"), data_row1("bas14"), data_row1("bas15"), data_row1("bas16"), data_row1("bas17"), data_row1("bas18"), data_row1("bas19"), data_row1("bas20"), data_row1("bas21"), data_row1("bas22"), data_row1("bas23"), data_row1("bas24"), data_row1("bas25"), data_row1("bas26"), data_row1("bas27"), data_row1("bas28"), data_row1("bas29"), data_row1("bas30"), data_row1("bas31"), data_row1("bas32"), data_row1("bas33"), data_row1("bas34"), data_row1("bas35"), data_row1("bas36"), data_row1("bas37"), data_row1("bas38"), data_row1("bas39"), data_row1("bas40"), data_row1("bas41"), data_row1("bas42"), data_row1("bas43"), data_row1("bas44"), data_row1("bas45"), data_row1("bas46"), data_row1("bas47"), data_row1("bas48"), data_row1("bas49"), data_row1("bas50"), 240, 100, 100, 90, 90, 60, 80, 0, "", "", "", 1, "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "")


            Next
        End If
    End Sub
    ''' <summary>
    ''' Copies the rows read into data_set1 (rows 0 to da1) into name1 with "10" appended. Each
    ''' column of the new table takes the old row's column of the same name, or "" when the old
    ''' layout has no such column.
    ''' </summary>
    Sub insert_basics03_07_02(name1 As String)
        ' An exception on any row ends the whole copy at this handler; rows inserted by earlier
        ' iterations are not undone here.
        Try
            ' The select is used to learn the target table's columns and their order, and vals is
            ' built in that same order.
            data_adapter10 = New SqlDataAdapter("select * from " & name1 & "10", CSUD)
            data_set10 = New DataSet
            data_adapter10.Fill(data_set10)
            ' With da1 below zero this loop runs no times.
            For ii = 0 To da1
                data_row1 = data_set1.Tables(0).Rows(ii)
                Dim vals As New List(Of Object)
                For Each col As DataColumn In data_set10.Tables(0).Columns
                    ' When the target has a serial column, it gets no entry, so vals holds one
                    ' value fewer than the target's column count.
                    If col.ColumnName <> "serial" Then
                        ' AndAlso keeps the indexer from running on a column the source lacks; a
                        ' source value that is DBNull also becomes "", so no null is passed on.
                        If data_set1.Tables(0).Columns.Contains(col.ColumnName) AndAlso Not IsDBNull(data_row1(col.ColumnName)) Then
                            vals.Add(data_row1(col.ColumnName))
                        Else
                            vals.Add("")
                        End If
                    End If
                Next
                ' A fresh connection is made for each row and handed to the command built below,
                ' so opening oCmd.Connection is what lets oCmd2 execute.
                oCmd = New SqlCommand
                oCmd.Connection = New SqlConnection(CSUD)
                ' The values go in target column order, with serial left out, so their positions
                ' line up with the target layout read above.
                Dim oCmd2 As SqlCommand = BuildInsertCommand(name1 & "10", oCmd.Connection, vals.ToArray())
                Try
                    oCmd.Connection.Open()
                    oCmd2.ExecuteNonQuery()
                Finally
                    ' Finally closes the connection even when the insert throws, before the outer
                    ' Catch reports the error.
                    oCmd.Connection.Close()
                End Try
            Next
        Catch ex As Exception
            ' Shows the exception message in an exclamation box, then the routine returns without
            ' trying the rows that are left.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2499")
        End Try
    End Sub

End Module
