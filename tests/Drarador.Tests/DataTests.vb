' Creates a table and inserts a record through the started form's own routines, reads the row back
' through CSDD by its key "7", and checks that a select on a missing table throws SqlException.
Imports System.Data.SqlClient

<Collection("program")>
Public Class DataTests
    Private ReadOnly program As ProgramFixture

    Public Sub New(program As ProgramFixture)
        Me.program = program
    End Sub

    ' The program's own table-creating and record-inserting routines (as its start uses them on dsorce), then a select.
    <Fact>
    Public Sub WhatTheProgramWritesReadsBackAndABadStatementFails()
        Dim f = program.StartedForm()
        Using New MessageBoxes
            f.insert_table69("sys_t")
            ' The third value holds an apostrophe, so the read-back below checks that it is stored
            ' unchanged.
            f.insert_record10("sys_t", "7", "شركة", "it's", "", "1", "0", "", "", "", "")
        End Using
        Dim ds As New DataSet
        Call New SqlDataAdapter("select * from sys_t where sys1 = '7'", CSDD).Fill(ds)
        Dim row = ds.Tables(0).Rows.Cast(Of DataRow)().Single()
        Assert.Equal("شركة", row("sys2"))
        Assert.Equal("it's", row("sys3"))
        ' Fill raises the server's error directly, so the assert catches it as SqlException.
        Assert.Throws(Of SqlException)(Sub() Call New SqlDataAdapter("select * from no_such_table", CSDD).Fill(New DataSet))
    End Sub
End Class
