' Reads bill and material data from SQL Server via the connection string CSUD into shared form
' fields. The radio handlers map the chosen option to ch1 and rerun total2 only while rw is 1.
' get_number sets new_number and h from the highest bnumber, material_exist flags matex, and
' get_newlists fills list boxes for one bill.
Imports System.Data.SqlClient


Partial Public Class Form12
    Inherits System.Windows.Forms.Form


    Private Sub RadioButton3_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButton3.CheckedChanged
        ' RadioButton1, 3 and 4 are tested in that order, so the first checked one wins; if none
        ' is checked, ch1 keeps its old value.
        If RadioButton1.Checked = True Then
            ch1 = 0
        ElseIf RadioButton3.Checked = True Then
            ch1 = 1
        ElseIf RadioButton4.Checked = True Then
            ch1 = 2
        End If

        If rw = 1 Then
            total2()
        End If

    End Sub

    Private Sub RadioButton4_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButton4.CheckedChanged
        If RadioButton1.Checked = True Then
            ch1 = 0
        ElseIf RadioButton3.Checked = True Then
            ch1 = 1
        ElseIf RadioButton4.Checked = True Then
            ch1 = 2

        End If

        If rw = 1 Then
            total2()
        End If

    End Sub


    Private Sub get_newlists(ByVal hj As Integer)
        Dim ds As New DataSet
        Dim mth As String
        Dim rr, i As Integer
        Dim da As SqlDataAdapter
        mth = "select * from bill4 where bnumber = @bnumber"
        da = New SqlDataAdapter(mth, CSUD)
        da.SelectCommand.Parameters.AddWithValue("@bnumber", Modify_num(CStr(hj)))
        ds = New DataSet
        da.Fill(ds)
        ' rr is the last row index; with no matching rows it is -1, so the loop is skipped and the
        ' lists stay empty.
        rr = ds.Tables(0).Rows.Count() - 1
        ListBox3.Items.Clear()
        ListBox7.Items.Clear()
        ListBox13.Items.Clear()

        For i = 0 To rr
            data_row = ds.Tables(0).Rows(i)
            ' ListBox7 and ListBox13 are filled in step, so index i in one matches index i in the
            ' other.
            ListBox7.Items.Add(data_row.Item("serial"))
            ListBox13.Items.Add(data_row.Item("material"))
            new_mat(CStr(data_row.Item("material")))

        Next

    End Sub

    Private Sub get_number(ByVal table_name As String)
        Dim ds As New DataSet
        Dim mth As String
        Dim rr As Integer
        Dim da As SqlDataAdapter

        mth = "select * from " & table_name & " order by bnumber"
        Dim con As New SqlConnection(CSUD)

        da = New SqlDataAdapter(mth, CSUD)
        ds = New DataSet
        da.Fill(ds)
        rr = ds.Tables(0).Rows.Count() - 1
        ' An empty table gives new_number 0 and leaves h unchanged.
        If rr < 0 Then
            new_number = 0
        Else
            ' Rows are sorted by bnumber ascending, so the last row is the largest; bnumbers 3, 7,
            ' 12 give new_number 12.
            data_row = ds.Tables(0).Rows(rr)
            new_number = CInt(data_row.Item("bnumber"))
            h = new_number
        End If

    End Sub

    Private Sub material_exist(ByVal matname As String)
        Dim ds As New DataSet
        Dim mth As String
        Dim rr As Integer
        Dim da As SqlDataAdapter

        mth = "select * from treetable1 where mcom = @mcom"
        Dim con As New SqlConnection(CSUD)

        da = New SqlDataAdapter(mth, CSUD)
        da.SelectCommand.Parameters.AddWithValue("@mcom", If(matname, CObj(DBNull.Value)))
        ds = New DataSet
        da.Fill(ds)
        rr = ds.Tables(0).Rows.Count() - 1
        ' matex is only ever set to 1 here, never cleared, so a caller must reset it first to tell
        ' a found material from an earlier miss.
        If rr < 0 Then
            matex = 1
        End If

    End Sub


End Class
