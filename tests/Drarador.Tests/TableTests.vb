' Checks, on the program's database, that every listed table can be queried. Where "/n" follows a
' name, the table's column count minus one must equal n. Every problem is collected, so a single
' run reports all of them at once.
Imports System.Data
Imports System.Data.SqlClient

<Collection("program")>
Public Class TableTests
    Private ReadOnly program As ProgramFixture

    Public Sub New(program As ProgramFixture)
        Me.program = program
    End Sub

    ' A company made through Process4 has the tables its screens read and write; "name/n" also needs the n columns
    ' (serial aside) that the screens' insert routines fill by position.
    <Fact>
    Public Sub ANewCompanyHasTheTablesItsScreensUse()
        ' Called so the program and its database are ready before CSUD is queried; the form itself
        ' is not used.
        program.MainForm()
        Dim wrong As New List(Of String)
        For Each t As String In {"treetable", "treetable1", "stores1", "user_gaid", "basics", "mklfa", "caltevik", "libraa21",
                                 "bill/170", "bill2/215", "bill3/215", "bill4/170", "billt/170", "billt1/215", "bill5/78", "bill8",
                                 "bill12", "billx/11", "billx2", "billx9/78", "billshow/12", "bond4/35", "bond5", "bond6/35",
                                 "daily/34", "profit", "bchek/3", "addres/30", "history/10", "smat/9", "sbon/6", "ranom/6",
                                 "spromat/10", "tot_sho/4", "bshow1/12", "bshow2", "bshow3/12", "bshow4/12", "rep1", "hamzaph",
                                 "hamzaphp", "hamzaph1", "hamzaphp1", "lib_add", "lib_ph", "drarador_ph", "cc1/210", "cc2/5",
                                 "pc1", "phta", "qq1/210", "qq2/12", "pq1", "drarador003/50", "drarador004/100", "drarador005/35",
                                 "drarador006/60", "drarador007/50", "drarador009/50", "drarador011/5", "drarador014/1000",
                                 "drarador015/50", "drarador016/50", "drarador018/50", "drarador019", "drarador021/50",
                                 "drarador022/50", "drarador023/50", "drarador025", "drarador026/15", "drarador027/100",
                                 "drarador028/7", "drarador029/15", "drarador30/50", "drarador34/50", "drarador35", "drarador37/100",
                                 "drarador43", "drarador45/50", "drarador51", "libraa03/50", "libraa08/30", "libraa12/10",
                                 "libraa19/10", "libraa18", "libraa20", "libraa22/20", "libraa31/60", "libraw01/150", "libraw03/150"}
            ' "bill/170" gives the table "bill" and the count "170"; a name with no slash is only
            ' checked for existence.
            Dim p = t.Split("/"c)
            Dim ds As New DataSet
            Try
                ' "where 1 = 0" returns no rows, but Fill still builds the table's columns, which
                ' is enough for the count.
                Call New SqlDataAdapter("select * from " & p(0) & " where 1 = 0", CSUD).Fill(ds)
            Catch ex As SqlException
                ' A missing table raises SqlException; its message is recorded and the column
                ' check is skipped, since no table was filled.
                wrong.Add(p(0) & ": " & ex.Message)
                Continue For
            End Try
            ' For example, a bill table with 171 columns passes "bill/170", while one with 172
            ' columns adds "bill/170: 171".
            If p.Length > 1 AndAlso ds.Tables(0).Columns.Count - 1 <> CInt(p(1)) Then wrong.Add(t & ": " & ds.Tables(0).Columns.Count - 1)
        Next
        ' Assert.Empty shows the whole list when it fails.
        Assert.Empty(wrong)
    End Sub
End Class
