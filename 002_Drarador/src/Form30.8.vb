' Looks up one stored voucher row by number and a fixed taa02 value, then writes the on-screen
' fields back over it through update_record2. When CheckBox15 is checked, it first finds the row
' with the highest taa01 for the same taa02 and passes that row's serial to update_record1 with
' "0", before the main write. The steps use shared fields such as strSQL15, data_set15, kk15,
' data_row15 and chh15 rather than locals, so they hold the last lookup after the method returns.
' Any exception from a query or either write is caught and shown in a message box.
Imports System.Data.SqlTypes
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports System.Net.Mail

Partial Public Class Form30
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Saves the voucher numbered t1, shown on screen, over its stored row. If t1 is not numeric,
    ''' CInt throws, the catch below shows the message and nothing is written.
    ''' </summary>
    Public Sub updatee(ByVal t1 As String)

        Try
            ' Serial of the newest row for this taa02, used only when CheckBox15 is checked.
            Dim t1ffdoc As Integer
            ' Serial of the matched row, passed to update_record2 together with the voucher
            ' number.
            Dim t1ffserial As Integer
            ' Fixed taa02 value that both queries filter on and that update_record2 receives, so
            ' only rows of this kind are read or overwritten.
            Dim t1ff_comp As String = "سند"
            ' Declared as String though it receives an Integer: the implicit conversion gives
            ' plain digits, such as "7", and that text goes into the query and to update_record2.
            Dim t1ff_val As String
            ' CInt rounds and drops leading zeros, so "007" looks up "7" and "12.6" looks up "13".
            t1ff_val = CInt(t1)
            ' Both values are concatenated inside quotes, so the match is on the text built here,
            ' for example taa01 = '7'.
            strSQL15 = "select * from drarador014 where taa02= '" & t1ff_comp & "' and taa01 = '" & t1ff_val & "'"
            data_adapter15 = New SqlDataAdapter(strSQL15, cSUD)
            ' A new DataSet on each call means Tables(0) holds only this query's rows, not rows
            ' left from an earlier call.
            data_set15 = New DataSet
            data_adapter15.Fill(data_set15)
            ' kk15 is the index of the last matching row, or -1 when no row matches. An unknown
            ' voucher number is skipped without any message.
            kk15 = data_set15.Tables(0).Rows.Count - 1
            ' Nothing below runs without a match, so neither update_record1 nor update_record2 is
            ' called for an unknown number.
            If kk15 >= 0 Then

                ' chh15 is also passed to update_record2, so the saved row keeps the state of this
                ' check box.
                If CheckBox15.Checked = True Then
                    chh15 = 1
                    ' Sorted by taa01, so the last row read below has the highest taa01.
                    strSQL13 = "select * from drarador014 where taa02= '" & t1ff_comp & "' order by taa01"
                    ' Same fresh adapter and DataSet pattern as the first lookup, but without the
                    ' taa01 filter, so it spans every row with this taa02.
                    data_adapter13 = New SqlDataAdapter(strSQL13, cSUD)
                    data_set13 = New DataSet
                    data_adapter13.Fill(data_set13)

                    kk13 = data_set13.Tables(0).Rows.Count - 1
                    ' The first lookup already found a row with this taa02, so this is false only
                    ' if such rows vanish between the two queries.
                    If kk13 >= 0 Then
                        ' After the sort, index kk13 is the row with the highest taa01.
                        data_row13 = data_set13.Tables(0).Rows(kk13)
                        t1ffdoc = data_row13("serial")
                        ' This runs before the main write. If the edited voucher is itself the
                        ' newest one, the write below stores chh15 again and comes last.
                        update_record1("drarador014", "0", t1ffdoc)

                    End If

                Else
                    ' With the box cleared, update_record1 is skipped and the edited row is saved
                    ' with 0 here.
                    chh15 = 0

                End If
                ' If several rows share the number, the serial of the last one is used.
                data_row15 = data_set15.Tables(0).Rows(kk15)
                ' This serial, not the number typed in, picks out the row that update_record2
                ' receives.
                t1ffserial = data_row15("serial")
                ' Numeric boxes go through Val, so text that is not a number saves as 0 instead of
                ' throwing, for example "" gives 0 and "12abc" gives 12. The arguments mostly
                ' repeat in groups: a chh flag, sometimes a trimmed text box, four Val-parsed
                ' boxes, two label texts and four cli values. The long run of empty strings at the
                ' end fills the remaining parameters.
                update_record2("drarador014", t1ffserial, t1ff_val, t1ff_comp, ToolStripLabel7.Text, ComboBox3.Text.Trim, ComboBox4.Text.Trim, chh1, TextBox14.Text.Trim, Val(TextBox15.Text.Trim), Val(TextBox16.Text.Trim), Val(TextBox13.Text.Trim), Val(TextBox12.Text.Trim), Label17.Text, Label18.Text, cli4, cli5, cli6, cli70, chh2, Val(TextBox17.Text.Trim), Val(TextBox18.Text.Trim), Val(TextBox10.Text.Trim), Val(TextBox9.Text.Trim), Label20.Text, Label13.Text, cli9, cli8, cli7, cli61, chh3, Val(TextBox22.Text.Trim), Val(TextBox23.Text.Trim), Val(TextBox20.Text.Trim), Val(TextBox19.Text.Trim), Label23.Text, Label22.Text, cli13, cli12, cli11, cli64, chh4, Val(TextBox27.Text.Trim), Val(TextBox28.Text.Trim), Val(TextBox25.Text.Trim), Val(TextBox24.Text.Trim), Label25.Text, Label24.Text, cli17, cli16, cli15, cli76, chh5, Val(TextBox32.Text.Trim), Val(TextBox33.Text.Trim), Val(TextBox30.Text.Trim), Val(TextBox29.Text.Trim), Label27.Text, Label26.Text, cli21, cli20, cli19, cli73, chh6, Val(TextBox37.Text.Trim), Val(TextBox38.Text.Trim), Val(TextBox35.Text.Trim), Val(TextBox34.Text.Trim), Label29.Text, Label28.Text, cli25, cli24, cli23, cli67, chh7, Val(TextBox42.Text.Trim), Val(TextBox43.Text.Trim), Val(TextBox40.Text.Trim), Val(TextBox39.Text.Trim), Label31.Text, Label30.Text, cli29, cli28, cli27, cli94, chh8, Val(TextBox47.Text.Trim), Val(TextBox48.Text.Trim), Val(TextBox45.Text.Trim), Val(TextBox44.Text.Trim), Label33.Text, Label32.Text, cli33, cli32, cli31, cli91, chh9, Val(TextBox52.Text.Trim), Val(TextBox53.Text.Trim), Val(TextBox50.Text.Trim), Val(TextBox49.Text.Trim), Label35.Text, Label34.Text, cli37, cli36, cli35, cli88, chh10, Val(TextBox57.Text.Trim), Val(TextBox58.Text.Trim), Val(TextBox55.Text.Trim), Val(TextBox54.Text.Trim), Label37.Text, Label36.Text, cli41, cli40, cli39, cli85, chh11, Val(TextBox62.Text.Trim), Val(TextBox63.Text.Trim), Val(TextBox60.Text.Trim), Val(TextBox59.Text.Trim), Label39.Text, Label38.Text, cli45, cli44, cli43, cli82, chh12, TextBox66.Text.Trim, Val(TextBox67.Text.Trim), Val(TextBox68.Text.Trim), Val(TextBox65.Text.Trim), Val(TextBox64.Text.Trim), Label41.Text, Label40.Text, cli49, cli48, cli47, cli79, chh13, TextBox71.Text.Trim, Val(TextBox72.Text.Trim), Val(TextBox73.Text.Trim), Val(TextBox70.Text.Trim), Val(TextBox69.Text.Trim), Label43.Text, Label42.Text, cli53, cli52, cli51, cli100, chh14, TextBox76.Text.Trim, Val(TextBox77.Text.Trim), Val(TextBox78.Text.Trim), Val(TextBox75.Text.Trim), Val(TextBox74.Text.Trim), Label45.Text, Label44.Text, cli57, cli56, cli55, cli97, chh15, chh48, Val(TextBox123.Text.Trim), Val(TextBox127.Text.Trim), Val(TextBox119.Text.Trim), Val(TextBox115.Text.Trim), Label113.Text, Label112.Text, cli322, cli321, cli320, cli319, chh53, Val(TextBox190.Text.Trim), Val(TextBox191.Text.Trim), Val(TextBox189.Text.Trim), Val(TextBox188.Text.Trim), Label123.Text, Label122.Text, cli348, cli347, cli346, cli358, chh52, Val(TextBox186.Text.Trim), Val(TextBox187.Text.Trim), Val(TextBox185.Text.Trim), Val(TextBox184.Text.Trim), Label121.Text, Label120.Text, cli344, cli343, cli342, cli355, chh51, Val(TextBox182.Text.Trim), Val(TextBox183.Text.Trim), Val(TextBox181.Text.Trim), Val(TextBox180.Text.Trim), Label119.Text, Label118.Text, cli340, cli339, cli338, cli352, "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "")

            End If


        Catch ex As Exception
            ' The mark made by update_record1 is not undone if a later step fails.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2673")
        End Try
    End Sub


End Class
