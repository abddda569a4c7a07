' Computes a balance from the rows of a ledger table dated before a start date and appends it to
' DataGridView1 as one "previous balance" row. prev builds a SELECT from the table name it is
' given, the radio button choice and up to three account filters held in tas1–tas3. When ucda is 1
' and uc159 is not 1, it also limits rows to those whose acunt16 equals user_name. It then sums
' debt minus credit over the fetched rows, rounds the result with the countn format and writes it
' into the next grid row, whose index is kept in rer.
Imports System.Data.SqlClient

Partial Public Class Form16
    Inherits System.Windows.Forms.Form

    Friend WithEvents RadioButton3 As RadioButton
    Friend WithEvents RadioButton2 As RadioButton
    Friend WithEvents RadioButton1 As RadioButton

    Dim data_adapter21 As SqlDataAdapter
    Dim data_set21 As DataSet
    Dim data_row21 As DataRow
    ''' <summary>
    ''' Cut-off date as text: only rows whose dedate is strictly earlier are summed, and the same
    ''' text is shown in Column1 of the added row.
    ''' </summary>
    Dim strtdate As String
    Dim iir As Integer
    Dim camount1 As Decimal
    ''' <summary>
    ''' tas1–tas3 are account filters matched against acunt1, and an empty string marks a slot as
    ''' unused. A query is built only when the slots are filled in order: none, tas1 only, tas1 and
    ''' tas2, or all three.
    ''' </summary>
    Dim tas1 As String
    Dim tas2 As String
    Dim tas3 As String
    Dim strSQL21 As String
    ''' <summary>
    ''' Index of the last grid row written. prev adds one row and then increments this, so before
    ''' the call it must equal the index of the row before the one Rows.Add creates.
    ''' </summary>
    Dim rer As Integer

    ''' <summary>
    ''' aco is joined into the SQL text as the table name. The other values are sent as parameters.
    ''' </summary>
    Public Sub prev(aco As String)
        Try
            Dim dateTb As DataSet = New DataSet    ' Data set object to hold DB rows


            ' VB's And binds tighter than Or, so this branch runs when ucda and uc159 are both 1,
            ' or when ucda is 0. The ElseIf below is therefore reached only when ucda is 1 and
            ' uc159 is something other than 1.
            If ucda = 1 And uc159 = 1 Or ucda = 0 Then


                If tas1 = "" And tas2 = "" And tas3 = "" Then
                    ' RadioButton1 keeps rows whose credit is 0, RadioButton2 keeps rows whose
                    ' debt is 0, and RadioButton3 adds no column filter. If none is checked,
                    ' strSQL21 is not assigned here.
                    If RadioButton1.Checked = True Then
                        strSQL21 = "select * from " + aco + " WHERE dedate < @strtdate and credit = " + "'0'" + " order by dedate ,orderz"
                    ElseIf RadioButton2.Checked = True Then
                        strSQL21 = "select * from " + aco + " WHERE dedate < @strtdate and debt = " + "'0'" + " order by dedate ,orderz"
                    ElseIf RadioButton3.Checked = True Then
                        strSQL21 = "select * from " + aco + " WHERE dedate < @strtdate order by dedate ,orderz"
                    End If
                ElseIf tas1 <> "" And tas2 = "" And tas3 = "" Then
                    If RadioButton1.Checked = True Then
                        strSQL21 = "select * from " + aco + " WHERE dedate < @strtdate and credit = " + "0" + " and acunt1 = @tas1 order by dedate ,orderz"
                    ElseIf RadioButton2.Checked = True Then
                        strSQL21 = "select * from " + aco + " WHERE dedate < @strtdate and debt = " + "0" + " and acunt1 = @tas1 order by dedate ,orderz"
                    ElseIf RadioButton3.Checked = True Then
                        strSQL21 = "select * from " + aco + " WHERE dedate < @strtdate and acunt1 = @tas1 order by dedate ,orderz"
                    End If
                ElseIf tas1 <> "" And tas2 <> "" And tas3 = "" Then
                    If RadioButton1.Checked = True Then
                        strSQL21 = "select * from " + aco + " WHERE dedate < @strtdate and credit = " + "0" + " and acunt1 = @tas1 or dedate < @strtdate and credit = " + "0" + " and acunt1 = @tas2 order by dedate ,orderz"
                    ElseIf RadioButton2.Checked = True Then
                        strSQL21 = "select * from " + aco + " WHERE dedate < @strtdate and debt = " + "0" + " and acunt1 = @tas1 or dedate < @strtdate and debt = " + "0" + " and acunt1 = @tas2 order by dedate ,orderz"
                    ElseIf RadioButton3.Checked = True Then
                        strSQL21 = "select * from " + aco + " WHERE dedate < @strtdate and acunt1 = @tas1 or dedate < @strtdate and acunt1 = @tas2 order by dedate ,orderz"
                    End If
                ElseIf tas1 <> "" And tas2 <> "" And tas3 <> "" Then
                    If RadioButton1.Checked = True Then
                        strSQL21 = "select * from " + aco + " WHERE dedate < @strtdate and credit = " + "0" + " and acunt1 = @tas1 or dedate < @strtdate and credit = " + "0" + " and acunt1 = @tas2 or dedate < @strtdate and credit = " + "0" + " and acunt1 = @tas3 order by dedate ,orderz"
                    ElseIf RadioButton2.Checked = True Then
                        strSQL21 = "select * from " + aco + " WHERE dedate < @strtdate and debt = " + "0" + " and acunt1 = @tas1 or dedate < @strtdate and debt = " + "0" + " and acunt1 = @tas2 or dedate < @strtdate and debt = " + "0" + " and acunt1 = @tas3 order by dedate ,orderz"
                    ElseIf RadioButton3.Checked = True Then
                        strSQL21 = "select * from " + aco + " WHERE dedate < @strtdate and acunt1 = @tas1 or dedate < @strtdate and acunt1 = @tas2 or dedate < @strtdate and acunt1 = @tas3 order by dedate ,orderz"
                    End If
                End If


            ElseIf ucda = 1 Then

                ' Same set of queries as above, with acunt16=@user_name added to every WHERE
                ' clause.
                If tas1 = "" And tas2 = "" And tas3 = "" Then
                    If RadioButton1.Checked = True Then
                        strSQL21 = "select * from " + aco + " WHERE acunt16=@user_name and dedate < @strtdate and credit = " + "'0'" + " order by dedate ,orderz"
                    ElseIf RadioButton2.Checked = True Then
                        strSQL21 = "select * from " + aco + " WHERE acunt16=@user_name and dedate < @strtdate and debt = " + "'0'" + " order by dedate ,orderz"
                    ElseIf RadioButton3.Checked = True Then
                        strSQL21 = "select * from " + aco + " WHERE acunt16=@user_name and dedate < @strtdate order by dedate ,orderz"
                    End If
                ElseIf tas1 <> "" And tas2 = "" And tas3 = "" Then
                    If RadioButton1.Checked = True Then
                        strSQL21 = "select * from " + aco + " WHERE acunt16=@user_name and dedate < @strtdate and credit = " + "0" + " and acunt1 = @tas1 order by dedate ,orderz"
                    ElseIf RadioButton2.Checked = True Then
                        strSQL21 = "select * from " + aco + " WHERE acunt16=@user_name and dedate < @strtdate and debt = " + "0" + " and acunt1 = @tas1 order by dedate ,orderz"
                    ElseIf RadioButton3.Checked = True Then
                        strSQL21 = "select * from " + aco + " WHERE acunt16=@user_name and dedate < @strtdate and acunt1 = @tas1 order by dedate ,orderz"
                    End If
                ElseIf tas1 <> "" And tas2 <> "" And tas3 = "" Then
                    If RadioButton1.Checked = True Then
                        ' The parentheses make the user filter apply to every account alternative.
                        ' Without them, AND would bind only to the first alternative.
                        strSQL21 = "select * from " + aco + " WHERE acunt16=@user_name and (dedate < @strtdate and credit = " + "0" + " and acunt1 = @tas1 or dedate < @strtdate and credit = " + "0" + " and acunt1 = @tas2) order by dedate ,orderz"
                    ElseIf RadioButton2.Checked = True Then
                        strSQL21 = "select * from " + aco + " WHERE acunt16=@user_name and (dedate < @strtdate and debt = " + "0" + " and acunt1 = @tas1 or dedate < @strtdate and debt = " + "0" + " and acunt1 = @tas2) order by dedate ,orderz"
                    ElseIf RadioButton3.Checked = True Then
                        strSQL21 = "select * from " + aco + " WHERE acunt16=@user_name and (dedate < @strtdate and acunt1 = @tas1 or dedate < @strtdate and acunt1 = @tas2) order by dedate ,orderz"
                    End If
                ElseIf tas1 <> "" And tas2 <> "" And tas3 <> "" Then
                    If RadioButton1.Checked = True Then
                        strSQL21 = "select * from " + aco + " WHERE acunt16=@user_name and (dedate < @strtdate and credit = " + "0" + " and acunt1 = @tas1 or dedate < @strtdate and credit = " + "0" + " and acunt1 = @tas2 or dedate < @strtdate and credit = " + "0" + " and acunt1 = @tas3) order by dedate ,orderz"
                    ElseIf RadioButton2.Checked = True Then
                        strSQL21 = "select * from " + aco + " WHERE acunt16=@user_name and (dedate < @strtdate and debt = " + "0" + " and acunt1 = @tas1 or dedate < @strtdate and debt = " + "0" + " and acunt1 = @tas2 or dedate < @strtdate and debt = " + "0" + " and acunt1 = @tas3) order by dedate ,orderz"
                    ElseIf RadioButton3.Checked = True Then
                        strSQL21 = "select * from " + aco + " WHERE acunt16=@user_name and (dedate < @strtdate and acunt1 = @tas1 or dedate < @strtdate and acunt1 = @tas2 or dedate < @strtdate and acunt1 = @tas3) order by dedate ,orderz"
                    End If
                End If

            End If

            ' All five parameters are always added, even when the chosen SQL references only some
            ' of them. Prefixing "" turns each value into a string, and a Nothing value becomes an
            ' empty string.
            data_adapter21 = New SqlClient.SqlDataAdapter(strSQL21, CSUD)      ' Query DB
            data_adapter21.SelectCommand.Parameters.AddWithValue("@strtdate", "" & strtdate)
            data_adapter21.SelectCommand.Parameters.AddWithValue("@user_name", "" & user_name)
            data_adapter21.SelectCommand.Parameters.AddWithValue("@tas1", "" & tas1)
            data_adapter21.SelectCommand.Parameters.AddWithValue("@tas2", "" & tas2)
            data_adapter21.SelectCommand.Parameters.AddWithValue("@tas3", "" & tas3)
            data_set21 = New DataSet                                    ' Data set object to hold DB rows
            data_adapter21.Fill(data_set21)
            ' Index of the last fetched row. It is -1 when the query returns nothing, which the
            ' check below treats as a zero balance.
            Dim xxR As Integer = data_set21.Tables(0).Rows.Count - 1


            iir = 0



            Dim dei As Decimal
            Dim crei As Decimal
            dei = 0
            crei = 0
            ' An empty result writes a row with "0" in Column2 and Column3 and blanks in Column12,
            ' without reading any data.
            If xxR < 0 Then

                camount1 = 0

                DataGridView1.Rows.Add()
                rer = rer + 1
                DataGridView1.Rows(rer).Cells("Column1").Value = strtdate
                DataGridView1.Rows(rer).Cells("Column2").Value = "0"
                DataGridView1.Rows(rer).Cells("Column12").Value = ""
                ' Label language comes from close_lan: "1" or "3" writes the Arabic label and "2"
                ' writes the English one. Any other value leaves Column13 unset.
                If close_lan = "1" Or close_lan = "3" Then
                    DataGridView1.Rows(rer).Cells("Column13").Value = "رصيد سابق"
                ElseIf close_lan = "2" Then
                    DataGridView1.Rows(rer).Cells("Column13").Value = "Previous balance"
                End If
                DataGridView1.Rows(rer).Cells("Column3").Value = "0"
                DataGridView1.Rows(rer).Cells("Column14").Value = ""
                DataGridView1.Rows(rer).Cells("Column7").Value = ""
                DataGridView1.Rows(rer).Cells("Column6").Value = ""
                DataGridView1.Rows(rer).Cells("Column8").Value = ""
                DataGridView1.Rows(rer).Cells("Column5").Value = ""

            Else


                ' Every path through this method adds exactly one grid row, so rer advances by one
                ' per successful call.
                For iCr As Integer = 0 To xxR
                    data_row21 = data_set21.Tables(0).Rows(iCr)


                    ' Each row's Object value is converted to Decimal for the addition. A DBNull
                    ' in debt or credit cannot be converted, and that exception lands in the Catch
                    ' below.
                    dei += data_row21.Item("debt")
                    crei += data_row21.Item("credit")

                Next


                ' Balance equals total debt minus total credit. For example, debts 500 and 200
                ' with a credit of 800 give -100.
                camount1 = dei - crei
                ' Rounds by formatting with countn and parsing the text back. Both steps use the
                ' current culture, so they agree. With a format like "0.00", 12.3456 becomes
                ' 12.35.
                camount1 = CDec(CDbl(camount1.ToString(countn)))


                ' The sign chooses the layout. A positive balance goes into Column2, a negative
                ' balance goes into Column12 as its absolute value, and Column3 always holds the
                ' signed balance.
                If camount1 > 0 Then

                    DataGridView1.Rows.Add()
                    rer = rer + 1
                    DataGridView1.Rows(rer).Cells("Column1").Value = strtdate
                    DataGridView1.Rows(rer).Cells("Column2").Value = camount1
                    DataGridView1.Rows(rer).Cells("Column12").Value = ""
                    If close_lan = "1" Or close_lan = "3" Then
                        DataGridView1.Rows(rer).Cells("Column13").Value = "رصيد سابق"
                    ElseIf close_lan = "2" Then
                        DataGridView1.Rows(rer).Cells("Column13").Value = "previous balance"
                    End If
                    DataGridView1.Rows(rer).Cells("Column3").Value = camount1
                    DataGridView1.Rows(rer).Cells("Column14").Value = ""
                    DataGridView1.Rows(rer).Cells("Column7").Value = ""
                    DataGridView1.Rows(rer).Cells("Column6").Value = ""
                    DataGridView1.Rows(rer).Cells("Column8").Value = ""
                    DataGridView1.Rows(rer).Cells("Column5").Value = ""
                ElseIf camount1 < 0 Then

                    ' With a balance of -100, Column2 is left blank, Column12 shows 100 and
                    ' Column3 keeps -100.
                    DataGridView1.Rows.Add()
                    rer = rer + 1
                    DataGridView1.Rows(rer).Cells("Column1").Value = strtdate
                    DataGridView1.Rows(rer).Cells("Column2").Value = ""
                    DataGridView1.Rows(rer).Cells("Column12").Value = Math.Abs(camount1)
                    If close_lan = "1" Or close_lan = "3" Then
                        DataGridView1.Rows(rer).Cells("Column13").Value = "رصيد سابق"
                    ElseIf close_lan = "2" Then
                        DataGridView1.Rows(rer).Cells("Column13").Value = "previous balance"
                    End If
                    DataGridView1.Rows(rer).Cells("Column3").Value = camount1
                    DataGridView1.Rows(rer).Cells("Column14").Value = ""
                    DataGridView1.Rows(rer).Cells("Column7").Value = ""
                    DataGridView1.Rows(rer).Cells("Column6").Value = ""
                    DataGridView1.Rows(rer).Cells("Column8").Value = ""
                    DataGridView1.Rows(rer).Cells("Column5").Value = ""
                ElseIf camount1 = 0 Then

                    ' A balance that rounds to exactly zero is written as the text "0", matching
                    ' the empty-result row above.
                    DataGridView1.Rows.Add()
                    rer = rer + 1
                    DataGridView1.Rows(rer).Cells("Column1").Value = strtdate
                    DataGridView1.Rows(rer).Cells("Column2").Value = "0"
                    DataGridView1.Rows(rer).Cells("Column12").Value = ""
                    If close_lan = "1" Or close_lan = "3" Then
                        DataGridView1.Rows(rer).Cells("Column13").Value = "رصيد سابق"
                    ElseIf close_lan = "2" Then
                        DataGridView1.Rows(rer).Cells("Column13").Value = "previous balance"
                    End If
                    DataGridView1.Rows(rer).Cells("Column3").Value = "0"
                    DataGridView1.Rows(rer).Cells("Column14").Value = ""
                    DataGridView1.Rows(rer).Cells("Column7").Value = ""
                    DataGridView1.Rows(rer).Cells("Column6").Value = ""
                    DataGridView1.Rows(rer).Cells("Column8").Value = ""
                    DataGridView1.Rows(rer).Cells("Column5").Value = ""

                End If

            End If

        Catch ex As Exception
            ' Any failure in building the query, filling the data set or writing the grid ends
            ' here with a message box. If the failure comes after Rows.Add but before rer is
            ' incremented, rer no longer matches the grid.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2591")

        End Try

    End Sub


End Class
