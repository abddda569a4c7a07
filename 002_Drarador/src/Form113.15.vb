' Loads a chart of accounts from an Excel sheet into the treetable database table and keeps the
' form's two main panes sized to the window. The import reads the whole sheet into memory first,
' then checks every row for an account code before writing anything. It then turns each row's text
' labels into numeric codes, numbers it after the current highest trea10 value, and hands it to
' insert_table, insert_record and update_record1 in that order. Many of the values written are
' form-level fields, such as ch, nhn, nemser and end_acc, which are set per row before the insert.
Imports System.Data.SqlClient
Imports DevComponents.DotNetBar
Imports DevComponents.DotNetBar.SuperGrid
Imports System.Data.OleDb
Imports DevComponents.AdvTree

Partial Public Class Form113
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Resized along with TreeView1 so it spans the tree's width, less room for Label166.
    ''' </summary>
    Friend WithEvents TextBox21 As System.Windows.Forms.TextBox
    Friend WithEvents Label166 As System.Windows.Forms.Label
    ''' <summary>
    ''' Supplies the path of the sheet to import.
    ''' </summary>
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog

    Private Sub ToolStripButton6_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ToolStripButton6.Click
        Try
            Me.Cursor = Cursors.WaitCursor

            Dim m_dataset2 As New DataSet
            Dim row As DataRow

            Dim ssql2 As String

            ' Today's date, stamped on every row this import inserts.
            date1 = Format(Now, "yyyy/MM/dd")

            Dim sourcename As String

            OpenFileDialog1.InitialDirectory = "c:"
            OpenFileDialog1.FileName = ""
            OpenFileDialog1.Filter = "Excel files (*.xls)|*.xls"
            OpenFileDialog1.FilterIndex = 2

            ' Cancelling the dialog ends the import before anything is read or written.
            If OpenFileDialog1.ShowDialog() = DialogResult.OK Then
                sourcename = OpenFileDialog1.FileName
            Else
                Exit Sub
            End If


            Dim strConn As String = "Provider=Microsoft.ACE.OLEDB.12.0;data source= '" & sourcename & "';Extended Properties=Excel 12.0;"
            Dim strSql As String = "Select * from [$A:Z]"
            Dim objconnection As New OleDbConnection(strConn)
            Dim objcmd As New OleDbCommand(strSql, objconnection)
            Dim objadp As New OleDbDataAdapter(objcmd)
            Dim K As Integer
            Dim i As Integer
            ' The adapter opens and closes the connection itself; the sheet's first row supplies
            ' the column names used below.
            objadp.Fill(m_dataset2)

            ' An empty sheet gives K = -1, so neither loop runs and only Process1_Exited is
            ' called.
            K = m_dataset2.Tables(0).Rows.Count - 1
            Me.Focus()


            ' Validation pass: a single blank account code aborts the whole import before any row
            ' is written, so a file is never half-validated. If the column itself is missing, the
            ' indexer throws and the outer Catch reports it.
            For i = 0 To K


                row = m_dataset2.Tables(0).Rows(i)


                If row("رمز الحساب").ToString = "" Then

                    MsgBox("الرجاء التحقق من رمز الحساب " & row("اسم الحساب").ToString, MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")

                    Exit Sub
                End If
            Next


            Dim itemno As String
            Dim itemname As String
            Dim itemn1 As String
            Dim iname As String
            Dim gname As String
            Dim typee As String
            Dim sasea As String
            Dim pri As String
            Dim camper As String
            Dim tel As String
            Dim email As String
            Dim al1 As String
            Dim al2 As String
            Dim al3 As String
            Dim al4 As String
            Dim al5 As String
            Dim al6 As String
            Dim al7 As String
            Dim al8 As String
            Dim al9 As String
            Dim al10 As String
            Dim al11 As String
            Dim al12 As String
            Dim al13 As String
            Dim al14 As String
            Dim al15 As String
            Dim tbname As String
            Dim rname1, rname2 As String
            Dim pname1 As String
            Dim ch1 As Integer

            For i = 0 To K



                row = m_dataset2.Tables(0).Rows(i)

                ' These six columns are read without a guard, so if one is missing the outer Catch
                ' ends the import at this row, after earlier rows are already saved.
                iname = row("رمز الحساب").ToString.Trim
                itemname = row("اسم الحساب").ToString.Trim
                itemn1 = row("اسم الحساب الاجنبي").ToString.Trim
                gname = row("رمز الحساب الرئيسي").ToString.Trim
                rname1 = row("اسم الحساب الرئيسي").ToString.Trim
                typee = row("الحساب الختامي").ToString.Trim
                ' Optional columns: when the sheet lacks one, the indexer throws and the value
                ' falls back to an empty string.
                Try
                    tel = row("الهاتف").ToString.Trim
                Catch ex As Exception
                    tel = ""
                End Try
                Try
                    email = row("بريد الكتروني").ToString.Trim
                Catch ex As Exception
                    email = ""
                End Try
                Try
                    al1 = row("العنوان").ToString.Trim
                Catch ex As Exception
                    al1 = ""
                End Try
                Try
                    al2 = row("المدينة").ToString.Trim
                Catch ex As Exception
                    al2 = ""
                End Try
                Try
                    al3 = row("اسم المندوب").ToString.Trim
                Catch ex As Exception
                    al3 = ""
                End Try


                Try
                    sasea = row("نوع البيع").ToString.Trim
                Catch ex As Exception
                    sasea = ""
                End Try
                Try
                    pri = row("السعر الافتراضي").ToString.Trim
                Catch ex As Exception
                    pri = ""
                End Try
                Try
                    camper = row("الرقم الضريبي").ToString.Trim
                Catch ex As Exception
                    camper = ""
                End Try
                Try
                    al5 = row("السجل التجاري").ToString.Trim
                Catch ex As Exception
                    al5 = ""
                End Try


                ' For iname "101", itemname "Cash" and itemn1 "Box", new_namedd is "101 Cash Box"
                ' and namedd is "Cash  -101". pname1 builds the parent's key from rname1 and gname
                ' in the same way.
                new_namedd = iname & " " & itemname & " " & itemn1
                namedd = itemname & "  " & "-" & iname
                pname1 = rname1 & "  " & "-" & gname

                sfraction(pname1, iname)
                ch = 1
                ' Payment label to code: 1 or 2 for the two known labels, 0 for anything else,
                ' including a blank cell.
                If sasea = "نقدي" Then
                    nhn = 1
                ElseIf sasea = "آجل" Then
                    nhn = 2
                Else
                    nhn = 0
                End If
                perhas = 0
                ' A label that matches none of these leaves nemser empty.
                If pri = "مستهلك" Then
                    ' Each known price label maps to its position, "0" through "10", stored as
                    ' text.
                    nemser = "0"
                ElseIf pri = "مفرق" Then
                    nemser = "1"
                ElseIf pri = "تصدير" Then
                    nemser = "2"
                ElseIf pri = "موزع" Then
                    nemser = "3"
                ElseIf pri = "1/2جملة" Then
                    nemser = "4"
                ElseIf pri = "جملة" Then
                    nemser = "5"
                ElseIf pri = "آخر بيع" Then
                    nemser = "6"
                ElseIf pri = "سعرآخر بيع للزبون" Then
                    nemser = "7"
                ElseIf pri = "السعر الوسطي" Then
                    nemser = "8"
                ElseIf pri = "آخر شراء" Then
                    nemser = "9"
                ElseIf pri = "افتراضي الفاتورة" Then
                    nemser = "10"
                Else
                    nemser = ""
                End If
                chh2 = "1"


                ' Re-queried for every row so that each insert sees the previous one. If the
                ' highest trea10 is 41, this row gets 42. An empty table starts at 1.
                strSQL16 = "select * from treetable order by trea10"
                data_adapter16 = New SqlClient.SqlDataAdapter(strSQL16, CSUD)
                data_set16 = New DataSet
                data_adapter16.Fill(data_set16)
                kk16 = data_set16.Tables(0).Rows.Count - 1
                If kk16 >= 0 Then
                    data_row16 = data_set16.Tables(0).Rows(kk16)
                    ch1 = data_row16("trea10")
                    ch1 = ch1 + 1
                Else
                    ch1 = 1
                End If

                ' The name passes through Modify_table three times, each pass taking the previous
                ' result. If the result is empty, Substring throws outside the per-row Try and the
                ' import stops here.
                tbname = Modify_table(namedd)
                Dim dataname As String

                tbname = Modify_table(tbname)
                tbname = Modify_table(tbname)
                dataname = tbname.Substring(0, 1)


                ' An unmatched closing-account label sets end_acc to 0.
                end_acc1 = typee
                ' Arabic and English labels are both accepted, giving codes 1 to 4.
                If end_acc1 = "ميزانية" Or end_acc1 = "Balance" Then
                    end_acc = 1
                ElseIf end_acc1 = "أرباح وخسائر" Or end_acc1 = "profits and losses" Then
                    end_acc = 2
                ElseIf end_acc1 = "متاجرة" Or end_acc1 = "Trade" Then
                    end_acc = 3
                ElseIf end_acc1 = "تصنيع" Or end_acc1 = "Manufacturing" Then
                    end_acc = 4
                Else
                    end_acc = 0
                End If

                ' Per-row guard: a failed insert shows its message and the loop goes on, so an
                ' import can end partly applied.
                Try
                    insert_table(tbname)

                    ' The parent key pname1 and the derived codes go in alongside the cell values.
                    ' des, level1 and rad are not set in this method, so whatever they currently
                    ' hold is written.
                    insert_record("treetable", iname, itemname, pname1 _
                       , end_acc, namedd, des, level1 _
                       , date1, ch, "", "", "", "" _
                       , tel, "", "", "", email, "" _
                       , "", "", "", "0", rad, nemser, perhas _
                       , nhn, "", "", "", al2 _
                       , al1, new_namedd, ch1, itemn1, 0 _
                       , 0, al3, chh2, 0, 0 _
                       , 0, 0, 0, 0, 0, 0, camper, al5 _
                       , 0, 0, 0, 0, 0)


                    If pname1 <> "" Then
                        ' Runs only after the child insert succeeds, updating the row keyed by
                        ' pname1.
                        update_record1("treetable", "2", pname1)

                    End If

                Catch myerror As Exception
                    MsgBox(myerror.Message, MsgBoxStyle.Exclamation, "DorroRio - R1054")
                End Try
            Next

            ' Called once, after every row has been attempted, reusing this click's sender and
            ' event args.
            Process1_Exited(sender, e)

            Me.Cursor = Cursors.Default

        Catch ex As Exception

            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4138")
        Finally
            ' Also resets the cursor when an early Exit Sub leaves the Try.
            Me.Cursor = Cursors.Default
        End Try

    End Sub
    Private Sub ToolStripButton7_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ToolStripButton7.Click
        ' Each click opens another non-modal instance.
        Dim frm As New Form179
        frm.Show()
    End Sub

    Private Sub Form113_Resize(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Resize
        Try
            Dim span As Integer = 5
            Dim res As Integer
            Dim res2 As Integer

            Dim width2 As Integer = Me.Width

            Dim w1, w2, h1, h2 As Integer

            w1 = TreeView1.Width
            w2 = TabControl1.Width


            ' Proportional layout with 5-pixel gaps. For width 1000: the tree is 380 wide at x =
            ' 5, TextBox21 is 280, Label166 sits at 350, and the tab control is 590 wide at x =
            ' 390, leaving 20 pixels on the right. Division yields a Double that is rounded back
            ' to Integer.
            res = (width2 * 38) / 100
            TreeView1.Left = span
            TreeView1.Width = res
            TextBox21.Width = res - 100
            Label166.Left = res - 30

            res2 = (width2 * 59) / 100
            TabControl1.Width = res2
            TabControl1.Left = span + res + span


            ' Keeps Panel4 centred in the form whatever its size.
            Panel4.Location = New Point(Me.Width / 2 - Panel4.Width / 2, Me.Height / 2 - Panel4.Height / 2)

        Catch ex As Exception
        End Try
    End Sub

End Class
