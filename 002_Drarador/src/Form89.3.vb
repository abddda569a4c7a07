' Stores a record's photos and runs the save button for Form89. pr_photo goes through nine picture
' slots, each held in one picok field. For each slot it deletes the stored row, replaces it with a
' file's bytes, or leaves it alone. phta rows are keyed by the ToolStripTextBox1 text plus a slot
' number. Deletes go through delet_record1, which reports failure in delet_failed so that a
' replace can stop before its insert. The save button asks for confirmation, checks the account
' name and balance, fills the date strings mtg and dtt2, then calls saave or updatee according to
' boi.
Imports System.IO
Imports System.Data.SqlClient
Partial Public Class Form89
    Inherits System.Windows.Forms.Form

    Friend WithEvents TextBox20 As System.Windows.Forms.TextBox
    Friend WithEvents DateTimePicker4 As System.Windows.Forms.DateTimePicker
    Friend WithEvents ComboBox11 As System.Windows.Forms.ComboBox
    Friend WithEvents TextBox22 As System.Windows.Forms.TextBox
    Friend WithEvents DateTimePicker1 As System.Windows.Forms.DateTimePicker
    ''' <summary>
    ''' Its numeric value is the account balance that the save button checks; a zero balance blocks
    ''' saving.
    ''' </summary>
    Friend WithEvents TextBox14 As System.Windows.Forms.TextBox
    ''' <summary>
    ''' Its text is the txt key shared by every phta row of this record, used in the select, delete
    ''' and insert of each slot in pr_photo.
    ''' </summary>
    Friend WithEvents ToolStripTextBox1 As System.Windows.Forms.ToolStripTextBox

    ''' <summary>
    ''' Scratch state reused by each slot block in pr_photo. The adapter, the row, kk5 (the last row
    ''' index, or -1 when the select finds nothing) and strSQL5 are all overwritten slot by slot.
    ''' </summary>
    Dim data_adapter5 As SqlDataAdapter
    Dim data_row5 As DataRow
    Dim kk5 As Integer
    Dim strSQL5 As String
    ''' <summary>
    ''' Due-date string set by the save button before saave or updatee runs. It holds the
    ''' DateTimePicker4 date when ComboBox11 reads the Arabic word for monthly, and the
    ''' DateTimePicker1 date otherwise.
    ''' </summary>
    Dim mtg As String
    ''' <summary>
    ''' These are Public, so code outside this class can set them. The save button inserts through
    ''' saave when boi is "n", updates record bba through updatee when it is "o", and does neither
    ''' for any other value.
    ''' </summary>
    Public bba As String
    Public boi As String
    ''' <summary>
    ''' Each picok field drives one slot in pr_photo: "n" clears the slot, "B" leaves it untouched,
    ''' and any other value is read as a file path whose bytes become the slot's photo. Slot
    ''' numbers: picok is 1, picok5 to picok8 are 2 to 5, and picok4 down to picok1 are 7 to 10.
    ''' </summary>
    Dim picok1 As String
    Dim picok2 As String
    Dim picok3 As String
    Dim picok4 As String
    Dim picok5 As String
    Dim picok6 As String
    Dim picok7 As String
    Dim picok8 As String
    Dim picok As String
    ''' <summary>
    ''' Date string taken from DateTimePicker2, set by the save button next to mtg.
    ''' </summary>
    Dim dtt2 As String
    ''' <summary>
    ''' Handles the slots in a fixed order that share one Try. An exception in any slot, such as a
    ''' missing file, shows message A2287 and skips every later slot, while slots already handled
    ''' keep their changes. A failed delete before an insert also ends the method, after
    ''' delet_record1 has shown its own message, and Finally still disposes myConnection5 on every
    ''' exit.
    ''' </summary>
    Public Sub pr_photo()
        'Save photo in database
        Dim myConnection5 As SqlConnection = Nothing
        Try
            Dim photok As Integer

            ' Only the insert commands use this connection. The selects open their own from CSUD
            ' inside the adapter, and deletes run on oCmd.Connection.
            myConnection5 = New SqlConnection(CSUD)

            Dim mySqlCommand6 As SqlCommand
            Dim strImage As String

            ' Clears slot 1. The select only checks whether any row exists for this record and
            ' slot, and the delete then removes every matching row, not just the one at kk5. A
            ' failed delete here shows its message but does not stop the later slots, because
            ' delet_failed is not checked in this branch.
            If picok = "n" Then
                photok = 1
                strSQL5 = "select * from phta where txt = @txt and txtx = @txtx "

                Me.data_adapter5 = New SqlDataAdapter(strSQL5, CSUD)
                Me.data_adapter5.SelectCommand.Parameters.AddWithValue("@txt", ToolStripTextBox1.Text)
                Me.data_adapter5.SelectCommand.Parameters.AddWithValue("@txtx", CStr(photok))
                Me.data_set5 = New DataSet
                Me.data_adapter5.Fill(data_set5)
                ' Rows.Count - 1 gives -1 for an empty result, so the delete is skipped when
                ' nothing is stored; with three matching rows, kk5 is 2.
                kk5 = data_set5.Tables(0).Rows.Count - 1
                If kk5 >= 0 Then
                    Me.data_row5 = data_set5.Tables(0).Rows(kk5)
                    delet_record1("phta", "txt", ToolStripTextBox1.Text, "txtx", photok)
                End If

            ElseIf picok <> "B" Then
                ' Replace: any existing row for the slot is deleted, then the file's bytes are
                ' inserted, so this code leaves one row per slot. The file is read before the
                ' delete, so a missing or unreadable path leaves the stored photo in place. A picok of
                ' Nothing or an empty string also lands here, and the FileStream constructor
                ' throws.
                photok = 1
                mySqlCommand6 = New SqlCommand("INSERT INTO phta (photo,txt,txtx) VALUES (@photo,@txt,@txtx)", myConnection5)

                strImage = picok
                Dim fsImage As New FileStream(strImage, FileMode.Open, FileAccess.Read)
                ' VB array bounds are inclusive, so using Length - 1 as the upper bound sizes the
                ' array to the file: a 2048-byte file gives arrImage(2047), which has 2048
                ' elements.
                Dim arrImage(fsImage.Length - 1) As Byte
                fsImage.Read(arrImage, 0, arrImage.Length)
                fsImage.Close()
                ' Runs after the file is read and before the insert. If it fails, Exit Sub skips
                ' this insert and every later slot, and the Finally block still disposes the
                ' connection.
                delet_record1("phta", "txt", ToolStripTextBox1.Text, "txtx", photok)
                If delet_failed Then Exit Sub

                ' Size is set to the byte count so the whole array goes as one VarBinary value;
                ' the last argument carries the bytes themselves.
                Dim myParm As New SqlParameter("@photo", SqlDbType.VarBinary, arrImage.Length, ParameterDirection.Input, False, 0, 0, Nothing, DataRowVersion.Current, arrImage)
                mySqlCommand6.Parameters.Add(myParm)
                mySqlCommand6.Parameters.AddWithValue("@txt", ToolStripTextBox1.Text)
                ' txtx is sent as text, so slot 1 is matched as "1". This is the same string
                ' delet_record1 receives when the Integer photok is converted for its String
                ' parameter.
                mySqlCommand6.Parameters.AddWithValue("@txtx", CStr(photok))

                'Open connection.
                myConnection5.Open()
                ' The connection is opened for this insert alone and closed right after, so the
                ' next slot's insert can open it again.
                mySqlCommand6.ExecuteNonQuery()
                myConnection5.Close()

            End If
            ' Slot 10 uses the same clear, replace or skip rules as slot 1, keyed by txtx "10".
            If picok1 = "n" Then
                photok = 10
                strSQL5 = "select * from phta where txt = @txt and txtx = @txtx "

                Me.data_adapter5 = New SqlDataAdapter(strSQL5, CSUD)
                Me.data_adapter5.SelectCommand.Parameters.AddWithValue("@txt", ToolStripTextBox1.Text)
                Me.data_adapter5.SelectCommand.Parameters.AddWithValue("@txtx", CStr(photok))
                Me.data_set5 = New DataSet
                Me.data_adapter5.Fill(data_set5)
                kk5 = data_set5.Tables(0).Rows.Count - 1
                If kk5 >= 0 Then
                    Me.data_row5 = data_set5.Tables(0).Rows(kk5)
                    delet_record1("phta", "txt", ToolStripTextBox1.Text, "txtx", photok)
                End If

            ElseIf picok1 <> "B" Then
                ' Replace path for slot 10, with the same order as slot 1: read the file, delete
                ' the old row, then insert.
                photok = 10
                mySqlCommand6 = New SqlCommand("INSERT INTO phta (photo,txt,txtx) VALUES (@photo,@txt,@txtx)", myConnection5)

                strImage = picok1
                Dim fsImage As New FileStream(strImage, FileMode.Open, FileAccess.Read)
                Dim arrImage(fsImage.Length - 1) As Byte
                fsImage.Read(arrImage, 0, arrImage.Length)
                fsImage.Close()
                delet_record1("phta", "txt", ToolStripTextBox1.Text, "txtx", photok)
                If delet_failed Then Exit Sub

                Dim myParm As New SqlParameter("@photo", SqlDbType.VarBinary, arrImage.Length, ParameterDirection.Input, False, 0, 0, Nothing, DataRowVersion.Current, arrImage)
                mySqlCommand6.Parameters.Add(myParm)
                mySqlCommand6.Parameters.AddWithValue("@txt", ToolStripTextBox1.Text)
                mySqlCommand6.Parameters.AddWithValue("@txtx", CStr(photok))

                'Open connection.
                myConnection5.Open()
                mySqlCommand6.ExecuteNonQuery()
                myConnection5.Close()
            End If
            ' Slot 9 follows the same three-way choice; a "B" value leaves its stored row
            ' untouched.
            If picok2 = "n" Then
                photok = 9
                strSQL5 = "select * from phta where txt = @txt and txtx = @txtx "

                Me.data_adapter5 = New SqlDataAdapter(strSQL5, CSUD)
                Me.data_adapter5.SelectCommand.Parameters.AddWithValue("@txt", ToolStripTextBox1.Text)
                Me.data_adapter5.SelectCommand.Parameters.AddWithValue("@txtx", CStr(photok))
                Me.data_set5 = New DataSet
                Me.data_adapter5.Fill(data_set5)
                kk5 = data_set5.Tables(0).Rows.Count - 1
                If kk5 >= 0 Then
                    Me.data_row5 = data_set5.Tables(0).Rows(kk5)
                    delet_record1("phta", "txt", ToolStripTextBox1.Text, "txtx", photok)
                End If

            ElseIf picok2 <> "B" Then
                ' Replace path for slot 9; a file that cannot be opened throws here before
                ' anything for this slot is deleted.
                photok = 9
                mySqlCommand6 = New SqlCommand("INSERT INTO phta (photo,txt,txtx) VALUES (@photo,@txt,@txtx)", myConnection5)

                strImage = picok2
                Dim fsImage As New FileStream(strImage, FileMode.Open, FileAccess.Read)
                Dim arrImage(fsImage.Length - 1) As Byte
                fsImage.Read(arrImage, 0, arrImage.Length)
                fsImage.Close()
                delet_record1("phta", "txt", ToolStripTextBox1.Text, "txtx", photok)
                If delet_failed Then Exit Sub

                Dim myParm As New SqlParameter("@photo", SqlDbType.VarBinary, arrImage.Length, ParameterDirection.Input, False, 0, 0, Nothing, DataRowVersion.Current, arrImage)
                mySqlCommand6.Parameters.Add(myParm)
                mySqlCommand6.Parameters.AddWithValue("@txt", ToolStripTextBox1.Text)
                mySqlCommand6.Parameters.AddWithValue("@txtx", CStr(photok))

                'Open connection.
                myConnection5.Open()
                mySqlCommand6.ExecuteNonQuery()
                myConnection5.Close()
            End If

            ' Slot 8 follows the same pattern, keyed by txtx "8".
            If picok3 = "n" Then
                photok = 8
                strSQL5 = "select * from phta where txt = @txt and txtx = @txtx "

                Me.data_adapter5 = New SqlDataAdapter(strSQL5, CSUD)
                Me.data_adapter5.SelectCommand.Parameters.AddWithValue("@txt", ToolStripTextBox1.Text)
                Me.data_adapter5.SelectCommand.Parameters.AddWithValue("@txtx", CStr(photok))
                Me.data_set5 = New DataSet
                Me.data_adapter5.Fill(data_set5)
                kk5 = data_set5.Tables(0).Rows.Count - 1
                If kk5 >= 0 Then
                    Me.data_row5 = data_set5.Tables(0).Rows(kk5)
                    delet_record1("phta", "txt", ToolStripTextBox1.Text, "txtx", photok)
                End If

            ElseIf picok3 <> "B" Then
                ' Replace path for slot 8; a failed delete ends pr_photo here, so slots 7 and the
                ' lower slots that follow are not processed.
                photok = 8
                mySqlCommand6 = New SqlCommand("INSERT INTO phta (photo,txt,txtx) VALUES (@photo,@txt,@txtx)", myConnection5)

                strImage = picok3
                Dim fsImage As New FileStream(strImage, FileMode.Open, FileAccess.Read)
                Dim arrImage(fsImage.Length - 1) As Byte
                fsImage.Read(arrImage, 0, arrImage.Length)
                fsImage.Close()
                delet_record1("phta", "txt", ToolStripTextBox1.Text, "txtx", photok)
                If delet_failed Then Exit Sub

                Dim myParm As New SqlParameter("@photo", SqlDbType.VarBinary, arrImage.Length, ParameterDirection.Input, False, 0, 0, Nothing, DataRowVersion.Current, arrImage)
                mySqlCommand6.Parameters.Add(myParm)
                mySqlCommand6.Parameters.AddWithValue("@txt", ToolStripTextBox1.Text)
                mySqlCommand6.Parameters.AddWithValue("@txtx", CStr(photok))

                'Open connection.
                myConnection5.Open()
                mySqlCommand6.ExecuteNonQuery()
                myConnection5.Close()

            End If
            ' Slot 7 follows the same pattern, keyed by txtx "7".
            If picok4 = "n" Then
                photok = 7
                strSQL5 = "select * from phta where txt = @txt and txtx = @txtx "

                Me.data_adapter5 = New SqlDataAdapter(strSQL5, CSUD)
                Me.data_adapter5.SelectCommand.Parameters.AddWithValue("@txt", ToolStripTextBox1.Text)
                Me.data_adapter5.SelectCommand.Parameters.AddWithValue("@txtx", CStr(photok))
                Me.data_set5 = New DataSet
                Me.data_adapter5.Fill(data_set5)
                kk5 = data_set5.Tables(0).Rows.Count - 1
                If kk5 >= 0 Then
                    Me.data_row5 = data_set5.Tables(0).Rows(kk5)
                    delet_record1("phta", "txt", ToolStripTextBox1.Text, "txtx", photok)
                End If

            ElseIf picok4 <> "B" Then
                ' Replace path for slot 7, with the same read, delete and insert order.
                photok = 7
                mySqlCommand6 = New SqlCommand("INSERT INTO phta (photo,txt,txtx) VALUES (@photo,@txt,@txtx)", myConnection5)

                strImage = picok4
                Dim fsImage As New FileStream(strImage, FileMode.Open, FileAccess.Read)
                Dim arrImage(fsImage.Length - 1) As Byte
                fsImage.Read(arrImage, 0, arrImage.Length)
                fsImage.Close()
                delet_record1("phta", "txt", ToolStripTextBox1.Text, "txtx", photok)
                If delet_failed Then Exit Sub

                Dim myParm As New SqlParameter("@photo", SqlDbType.VarBinary, arrImage.Length, ParameterDirection.Input, False, 0, 0, Nothing, DataRowVersion.Current, arrImage)
                mySqlCommand6.Parameters.Add(myParm)
                mySqlCommand6.Parameters.AddWithValue("@txt", ToolStripTextBox1.Text)
                mySqlCommand6.Parameters.AddWithValue("@txtx", CStr(photok))

                'Open connection.
                myConnection5.Open()
                mySqlCommand6.ExecuteNonQuery()
                myConnection5.Close()
            End If

            ' Slot 2, driven by picok5, is handled after the higher slots even though its number
            ' is lower.
            If picok5 = "n" Then
                photok = 2
                strSQL5 = "select * from phta where txt = @txt and txtx = @txtx "

                Me.data_adapter5 = New SqlDataAdapter(strSQL5, CSUD)
                Me.data_adapter5.SelectCommand.Parameters.AddWithValue("@txt", ToolStripTextBox1.Text)
                Me.data_adapter5.SelectCommand.Parameters.AddWithValue("@txtx", CStr(photok))
                Me.data_set5 = New DataSet
                Me.data_adapter5.Fill(data_set5)
                kk5 = data_set5.Tables(0).Rows.Count - 1
                If kk5 >= 0 Then
                    Me.data_row5 = data_set5.Tables(0).Rows(kk5)
                    delet_record1("phta", "txt", ToolStripTextBox1.Text, "txtx", photok)
                End If

            ElseIf picok5 <> "B" Then
                ' Replace path for slot 2; its row is inserted with txtx "2".
                photok = 2
                mySqlCommand6 = New SqlCommand("INSERT INTO phta (photo,txt,txtx) VALUES (@photo,@txt,@txtx)", myConnection5)

                strImage = picok5
                Dim fsImage As New FileStream(strImage, FileMode.Open, FileAccess.Read)
                Dim arrImage(fsImage.Length - 1) As Byte
                fsImage.Read(arrImage, 0, arrImage.Length)
                fsImage.Close()
                delet_record1("phta", "txt", ToolStripTextBox1.Text, "txtx", photok)
                If delet_failed Then Exit Sub

                Dim myParm As New SqlParameter("@photo", SqlDbType.VarBinary, arrImage.Length, ParameterDirection.Input, False, 0, 0, Nothing, DataRowVersion.Current, arrImage)
                mySqlCommand6.Parameters.Add(myParm)
                mySqlCommand6.Parameters.AddWithValue("@txt", ToolStripTextBox1.Text)
                mySqlCommand6.Parameters.AddWithValue("@txtx", CStr(photok))

                'Open connection.
                myConnection5.Open()
                mySqlCommand6.ExecuteNonQuery()
                myConnection5.Close()
            End If
            ' Slot 3, driven by picok6, follows the same clear, replace or skip rules.
            If picok6 = "n" Then
                photok = 3
                strSQL5 = "select * from phta where txt = @txt and txtx = @txtx "

                Me.data_adapter5 = New SqlDataAdapter(strSQL5, CSUD)
                Me.data_adapter5.SelectCommand.Parameters.AddWithValue("@txt", ToolStripTextBox1.Text)
                Me.data_adapter5.SelectCommand.Parameters.AddWithValue("@txtx", CStr(photok))
                Me.data_set5 = New DataSet
                Me.data_adapter5.Fill(data_set5)
                kk5 = data_set5.Tables(0).Rows.Count - 1
                If kk5 >= 0 Then
                    Me.data_row5 = data_set5.Tables(0).Rows(kk5)
                    delet_record1("phta", "txt", ToolStripTextBox1.Text, "txtx", photok)
                End If

            ElseIf picok6 <> "B" Then
                ' Replace path for slot 3, with the same read, delete and insert order.
                photok = 3
                mySqlCommand6 = New SqlCommand("INSERT INTO phta (photo,txt,txtx) VALUES (@photo,@txt,@txtx)", myConnection5)

                strImage = picok6
                Dim fsImage As New FileStream(strImage, FileMode.Open, FileAccess.Read)
                Dim arrImage(fsImage.Length - 1) As Byte
                fsImage.Read(arrImage, 0, arrImage.Length)
                fsImage.Close()
                delet_record1("phta", "txt", ToolStripTextBox1.Text, "txtx", photok)
                If delet_failed Then Exit Sub

                Dim myParm As New SqlParameter("@photo", SqlDbType.VarBinary, arrImage.Length, ParameterDirection.Input, False, 0, 0, Nothing, DataRowVersion.Current, arrImage)
                mySqlCommand6.Parameters.Add(myParm)
                mySqlCommand6.Parameters.AddWithValue("@txt", ToolStripTextBox1.Text)
                mySqlCommand6.Parameters.AddWithValue("@txtx", CStr(photok))

                'Open connection.
                myConnection5.Open()
                mySqlCommand6.ExecuteNonQuery()
                myConnection5.Close()
            End If
            ' Slot 4, driven by picok7, follows the same pattern.
            If picok7 = "n" Then
                photok = 4
                strSQL5 = "select * from phta where txt = @txt and txtx = @txtx "

                Me.data_adapter5 = New SqlDataAdapter(strSQL5, CSUD)
                Me.data_adapter5.SelectCommand.Parameters.AddWithValue("@txt", ToolStripTextBox1.Text)
                Me.data_adapter5.SelectCommand.Parameters.AddWithValue("@txtx", CStr(photok))
                Me.data_set5 = New DataSet
                Me.data_adapter5.Fill(data_set5)
                kk5 = data_set5.Tables(0).Rows.Count - 1
                If kk5 >= 0 Then
                    Me.data_row5 = data_set5.Tables(0).Rows(kk5)
                    delet_record1("phta", "txt", ToolStripTextBox1.Text, "txtx", photok)
                End If

            ElseIf picok7 <> "B" Then
                ' Replace path for slot 4; an exception here still leaves the earlier slots'
                ' changes in the table.
                photok = 4
                mySqlCommand6 = New SqlCommand("INSERT INTO phta (photo,txt,txtx) VALUES (@photo,@txt,@txtx)", myConnection5)

                strImage = picok7
                Dim fsImage As New FileStream(strImage, FileMode.Open, FileAccess.Read)
                Dim arrImage(fsImage.Length - 1) As Byte
                fsImage.Read(arrImage, 0, arrImage.Length)
                fsImage.Close()
                delet_record1("phta", "txt", ToolStripTextBox1.Text, "txtx", photok)
                If delet_failed Then Exit Sub

                Dim myParm As New SqlParameter("@photo", SqlDbType.VarBinary, arrImage.Length, ParameterDirection.Input, False, 0, 0, Nothing, DataRowVersion.Current, arrImage)
                mySqlCommand6.Parameters.Add(myParm)
                mySqlCommand6.Parameters.AddWithValue("@txt", ToolStripTextBox1.Text)
                mySqlCommand6.Parameters.AddWithValue("@txtx", CStr(photok))

                'Open connection.
                myConnection5.Open()
                mySqlCommand6.ExecuteNonQuery()
                myConnection5.Close()
            End If
            ' Slot 5, driven by picok8, is the last slot handled; after it the Try ends with no
            ' further writes.
            If picok8 = "n" Then
                photok = 5
                strSQL5 = "select * from phta where txt = @txt and txtx = @txtx "

                Me.data_adapter5 = New SqlDataAdapter(strSQL5, CSUD)
                Me.data_adapter5.SelectCommand.Parameters.AddWithValue("@txt", ToolStripTextBox1.Text)
                Me.data_adapter5.SelectCommand.Parameters.AddWithValue("@txtx", CStr(photok))
                Me.data_set5 = New DataSet
                Me.data_adapter5.Fill(data_set5)
                kk5 = data_set5.Tables(0).Rows.Count - 1
                If kk5 >= 0 Then
                    Me.data_row5 = data_set5.Tables(0).Rows(kk5)
                    delet_record1("phta", "txt", ToolStripTextBox1.Text, "txtx", photok)
                End If

            ElseIf picok8 <> "B" Then
                ' Replace path for slot 5, with the same read, delete and insert order.
                photok = 5
                mySqlCommand6 = New SqlCommand("INSERT INTO phta (photo,txt,txtx) VALUES (@photo,@txt,@txtx)", myConnection5)

                strImage = picok8
                Dim fsImage As New FileStream(strImage, FileMode.Open, FileAccess.Read)
                Dim arrImage(fsImage.Length - 1) As Byte
                fsImage.Read(arrImage, 0, arrImage.Length)
                fsImage.Close()
                delet_record1("phta", "txt", ToolStripTextBox1.Text, "txtx", photok)
                If delet_failed Then Exit Sub

                Dim myParm As New SqlParameter("@photo", SqlDbType.VarBinary, arrImage.Length, ParameterDirection.Input, False, 0, 0, Nothing, DataRowVersion.Current, arrImage)
                mySqlCommand6.Parameters.Add(myParm)
                mySqlCommand6.Parameters.AddWithValue("@txt", ToolStripTextBox1.Text)
                mySqlCommand6.Parameters.AddWithValue("@txtx", CStr(photok))

                'Open connection.
                myConnection5.Open()
                mySqlCommand6.ExecuteNonQuery()
                myConnection5.Close()

            End If
        Catch ex As Exception
            ' Reports the first exception and ends the method. Each insert and delete runs without
            ' a transaction, so slots handled before the error keep their changes.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2287")
        Finally
            ' Disposing also closes the connection if an insert failed while it was open.
            If myConnection5 IsNot Nothing Then myConnection5.Dispose()
        End Try
    End Sub
    ''' <summary>
    ''' Deletes every row of table_name where column t1 equals t2 and column t3 equals t4, and
    ''' reports failure through delet_failed instead of throwing. Table and column names are joined
    ''' into the SQL text, so they must be plain identifiers; pr_photo passes only its literals
    ''' "phta", "txt" and "txtx".
    ''' </summary>
    Public Sub delet_record1(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String)
        ' Example: ("phta", "txt", key, "txtx", 10) builds "delete from phta where txt = @t2 and
        ' txtx = @t4", with 10 arriving as the string "10".
        Dim deletstr As String = "delete from " & table_name & " where " & t1 & " = @t2 and " & t3 & " = @t4"

        ' Runs on oCmd's connection, not a new one. That connection must be closed on entry for
        ' the Open below to succeed, and Finally closes it again.
        Dim ocd As SqlCommand = New SqlCommand(deletstr, oCmd.Connection)
        ' A Nothing value is sent as an empty string, not NULL, so it matches rows whose column is
        ' empty and never rows whose column is NULL.
        ocd.Parameters.AddWithValue("@t2", If(t2, ""))
        ocd.Parameters.AddWithValue("@t4", If(t4, ""))
        ' Reset before each attempt so that an earlier failure does not block a later insert.
        delet_failed = False
        Try
            'open connection 
            oCmd.Connection.Open()
            ' Deleting zero rows is not a failure; delet_failed stays False.
            ocd.ExecuteNonQuery()
        Catch ex As Exception
            ' The error is shown and not rethrown; delet_failed is set, so pr_photo stops
            ' before its insert.
            delet_failed = True
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2414")
        Finally
            oCmd.Connection.Close()
        End Try

    End Sub
    ''' <summary>
    ''' Save button: it asks for confirmation, runs the checks, prepares the date fields and then
    ''' saves, in that order, so saave and updatee run only after every check passes. Any exception,
    ''' from the checks or from the save calls, shows message A2335.
    ''' </summary>
    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        Try
            ' Asks for confirmation in a right-aligned Arabic prompt; Cancel or closing the box
            ' ends the handler with nothing saved.
            If MessageBox.Show("هل تريد حفظ المعلومات بالتأكيد", "تنبيه", MessageBoxButtons.OKCancel, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign) <> System.Windows.Forms.DialogResult.OK Then Exit Sub
            ' The account name in TextBox4 is required; text made only of spaces counts as empty.
            If TextBox4.Text.Trim = "" Then
                MsgBox("يرجى ادخال اسم حساب العميل", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
                TextBox4.Focus()
                Exit Sub
            End If
            ' Val reads the leading number of the text and gives 0 when there is none, so an empty
            ' or non-numeric balance is rejected the same as zero, while "150abc" passes as 150.
            ' The Double is compared with "0" as a number.
            If Val(TextBox14.Text) = "0" Then
                MsgBox("لايمكن حفظ بطاقة التقسيط بدون رصيد للحساب", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
                TextBox4.Focus()
                Exit Sub
            End If
            ' Comparing the trimmed text with 0 converts it to a number, so "0" or " 0.0 " is
            ' rewritten as "0". Text that does not convert, including an empty box, throws and
            ' lands in the Catch.
            If TextBox20.Text.Trim = 0 Then TextBox20.Text = 0
            If TextBox22.Text.Trim = 0 Then TextBox22.Text = 0

            ' Called after the checks and before the date strings and the save, so it runs only
            ' for input that passed validation.
            aqsat()
            ' In .NET formats, "/" is the culture's date separator, so the stored string uses the
            ' current culture's separator between year, month and day.
            If ComboBox11.Text = "شهري" Then mtg = Format(DateTimePicker4.Value, "yyyy/MM/dd") Else mtg = Format(DateTimePicker1.Value, "yyyy/MM/dd")
            dtt2 = Format(DateTimePicker2.Value, "yyyy/MM/dd")
            ' After a new record is saved, ToolStripButton1_Click is called directly, reusing that
            ' handler with the same sender and event arguments.
            If boi = "n" Then
                saave()
                ToolStripButton1_Click(sender, e)
            ElseIf boi = "o" Then
                updatee(bba)
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2335")
        End Try
    End Sub
End Class
