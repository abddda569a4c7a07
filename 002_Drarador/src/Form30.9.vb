' Saves a new record into table drarador014 under the fixed group value held in groupedby,
' numbering it one past the last existing record of that group. saave first reads the group's rows
' to find the next number. If CheckBox15 is ticked, it also finds the latest row of the same group
' whose taa05 matches ComboBox2. It then writes every form field through insert_record800. Only
' when that insert reports success and a matching row was found does it call update_record1 on
' that row. Any exception along the way is reported in a message box and ends the save.
Imports System.Data.SqlClient
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.Windows.Forms
Imports Microsoft.Reporting.WinForms
Imports JbsaPrintDataGridView
Imports System.Drawing.Printing
Partial Public Class Form30
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Builds the next voucher number, inserts the new voucher row, then, once it is written,
    ''' optionally resets the flag on this customer's previous voucher.
    ''' </summary>
    Public Sub saave()
        ' Nothing here runs inside a transaction, so an exception raised by update_record1 leaves
        ' the already inserted row in place.
        Try
            ' serial_wldia is assigned only when the CheckBox15 lookup finds a row, and it is read
            ' only under the same condition.
            Dim serial, serial_wldia As Integer
            ' This flag stays False unless the lookup finds a row, so an unticked box or a first
            ' entry for this ComboBox2 value skips the update.
            Dim reset_previous As Boolean = False
            Dim nnno As String
            Dim groupedby As String = "سند"
            ' Rows come back ordered by taa01, so the last row holds the number used to build the
            ' next one.
            strSQL11 = "select * from drarador014 where " & "taa02= '" & groupedby & "' order by taa01 "
            data_adapter11 = New SqlClient.SqlDataAdapter(strSQL11, CSUD)
            data_set11 = New DataSet
            ' The form-level adapter, dataset and row fields are overwritten on every call, so any
            ' other code that reads them sees this query's result afterwards.
            data_adapter11.Fill(data_set11)
            ' kk11 is the index of the last row, or -1 when the group has no rows yet.
            kk11 = data_set11.Tables(0).Rows.Count - 1
            If kk11 >= 0 Then
                data_row11 = data_set11.Tables(0).Rows(kk11)
                ' Val reads the leading number of the value, so a non-numeric taa01 gives 0 and
                ' the next number becomes 1. For example, with taa01 values 1, 2 and 3, kk11 is 2,
                ' the row read holds 3, and serial becomes 4.
                serial = Val(data_row11.Item("taa01"))
                serial = serial + 1
            Else
                ' An empty group starts numbering at 1.
                serial = 1
            End If
            ' The integer is converted implicitly to its text form, for example 4 becomes "4", and
            ' passed as the record number.
            nnno = serial
            If CheckBox15.Checked = True Then
                ' chh15 is written into the new row further down as one of the insert arguments,
                ' so the stored value follows the checkbox.
                chh15 = 1

                ' taa05 is bound as a parameter, while the group value is concatenated into the
                ' query text.
                strSQL13 = "select * from drarador014 where " & "taa05= @taa05 and taa02= '" & groupedby & "' order by taa01"
                data_adapter13 = New SqlClient.SqlDataAdapter(strSQL13, CSUD)
                ' The untrimmed ComboBox2 text is matched, so leading or trailing spaces change
                ' which rows are found.
                data_adapter13.SelectCommand.Parameters.AddWithValue("@taa05", ComboBox2.Text)
                data_set13 = New DataSet
                data_adapter13.Fill(data_set13)
                ' Same last-row rule as above: -1 means no earlier row for this ComboBox2 value in
                ' the group.
                kk13 = data_set13.Tables(0).Rows.Count - 1
                If kk13 >= 0 Then
                    data_row13 = data_set13.Tables(0).Rows(kk13)
                    ' The value comes from the serial column, not from taa01, and it is what
                    ' identifies the row passed to update_record1.
                    serial_wldia = Val(data_row13.Item("serial"))
                    ' This lookup runs before the insert, so the voucher being saved can never be
                    ' picked up as the previous one. The reset waits until the insert succeeds.
                    reset_previous = True
                End If
            Else
                ' With the box unticked the row is stored with 0 and no earlier row is touched.
                chh15 = 0
            End If

            ' Most numeric fields go through Val, so blank or non-numeric text is stored as 0. The
            ' long run of empty strings at the end fills the remaining parameters of
            ' insert_record800. The Boolean result decides whether the follow-up update runs.
            Dim inserted As Boolean = insert_record800("drarador014", nnno, "سند", ToolStripLabel7.Text, ComboBox3.Text.Trim,
                              ComboBox4.Text.Trim, chh1, TextBox14.Text.Trim, Val(TextBox15.Text.Trim),
                             Val(TextBox16.Text.Trim), Val(TextBox13.Text.Trim), Val(TextBox12.Text.Trim),
                             Label17.Text, Label18.Text, cli4, cli5, cli6, cli70, chh2, Val(TextBox17.Text.Trim),
                             Val(TextBox18.Text.Trim), Val(TextBox10.Text.Trim), Val(TextBox9.Text.Trim),
                             Label20.Text, Label13.Text, cli9, cli8, cli7, cli61, chh3, Val(TextBox22.Text.Trim),
                             Val(TextBox23.Text.Trim), Val(TextBox20.Text.Trim), Val(TextBox19.Text.Trim),
                             Label23.Text, Label22.Text, cli13, cli12, cli11, cli64, chh4, Val(TextBox27.Text.Trim),
                             Val(TextBox28.Text.Trim), Val(TextBox25.Text.Trim), Val(TextBox24.Text.Trim),
                             Label25.Text, Label24.Text, cli17, cli16, cli15, cli76, chh5, Val(TextBox32.Text.Trim),
                             Val(TextBox33.Text.Trim), Val(TextBox30.Text.Trim), Val(TextBox29.Text.Trim),
                             Label27.Text, Label26.Text, cli21, cli20, cli19, cli73, chh6, Val(TextBox37.Text.Trim),
                             Val(TextBox38.Text.Trim), Val(TextBox35.Text.Trim), Val(TextBox34.Text.Trim),
                             Label29.Text, Label28.Text, cli25, cli24, cli23, cli67, chh7, Val(TextBox42.Text.Trim),
                             Val(TextBox43.Text.Trim), Val(TextBox40.Text.Trim), Val(TextBox39.Text.Trim),
                             Label31.Text, Label30.Text, cli29, cli28, cli27, cli94, chh8, Val(TextBox47.Text.Trim),
                             Val(TextBox48.Text.Trim), Val(TextBox45.Text.Trim), Val(TextBox44.Text.Trim),
                             Label33.Text, Label32.Text, cli33, cli32, cli31, cli91, chh9, Val(TextBox52.Text.Trim),
                             Val(TextBox53.Text.Trim), Val(TextBox50.Text.Trim), Val(TextBox49.Text.Trim),
                             Label35.Text, Label34.Text, cli37, cli36, cli35, cli88, chh10, Val(TextBox57.Text.Trim),
                             Val(TextBox58.Text.Trim), Val(TextBox55.Text.Trim), Val(TextBox54.Text.Trim),
                             Label37.Text, Label36.Text, cli41, cli40, cli39, cli85, chh11, Val(TextBox62.Text.Trim),
                             Val(TextBox63.Text.Trim), Val(TextBox60.Text.Trim), Val(TextBox59.Text.Trim),
                             Label39.Text, Label38.Text, cli45, cli44, cli43, cli82, chh12, TextBox66.Text.Trim,
                             Val(TextBox67.Text.Trim), Val(TextBox68.Text.Trim), Val(TextBox65.Text.Trim),
                             Val(TextBox64.Text.Trim), Label41.Text, Label40.Text, cli49, cli48, cli47, cli79, chh13,
                             TextBox71.Text.Trim, Val(TextBox72.Text.Trim), Val(TextBox73.Text.Trim), Val(TextBox70.Text.Trim),
                             Val(TextBox69.Text.Trim), Label43.Text, Label42.Text, cli53, cli52, cli51, cli100, chh14,
                             TextBox76.Text.Trim, Val(TextBox77.Text.Trim), Val(TextBox78.Text.Trim), Val(TextBox75.Text.Trim),
                             Val(TextBox74.Text.Trim), Label45.Text, Label44.Text, cli57, cli56, cli55, cli97, chh15,
                             chh48, Val(TextBox123.Text.Trim), Val(TextBox127.Text.Trim), Val(TextBox119.Text.Trim), Val(TextBox115.Text.Trim),
                             Label113.Text, Label112.Text, cli322, cli321, cli320, cli319, chh53,
                             Val(TextBox190.Text.Trim), Val(TextBox191.Text.Trim), Val(TextBox189.Text.Trim), Val(TextBox188.Text.Trim),
                             Label123.Text, Label122.Text, cli348, cli347, cli346, cli358, chh52,
                             Val(TextBox186.Text.Trim), Val(TextBox187.Text.Trim), Val(TextBox185.Text.Trim), Val(TextBox184.Text.Trim),
                             Label121.Text, Label120.Text, cli344, cli343, cli342, cli355, chh51,
                             Val(TextBox182.Text.Trim), Val(TextBox183.Text.Trim), Val(TextBox181.Text.Trim), Val(TextBox180.Text.Trim),
                              Label119.Text, Label118.Text, cli340, cli339, cli338, cli352, "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "",
                             "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "",
                             "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "",
                             "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "",
                             "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "",
                              "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "")

            ' Both conditions are needed. The first guarantees serial_wldia was read. The second
            ' avoids changing the earlier row when the new one was not written.
            If reset_previous AndAlso inserted Then
                ' The table name, the text "0" and the serial read from the earlier row are handed
                ' to update_record1.
                update_record1("drarador014", "0", serial_wldia)
            End If

        Catch ex As Exception
            ' Query, insert and update failures all end up here. The exception message is shown,
            ' and the method returns without retrying.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2693")
        End Try
    End Sub
End Class
