' Computes the balance of a_in minus a_out up to enddate for the table derived from t1 and values
' it at the mmed of the latest row on or before that date. It then adds a line to DataGridView2
' and to running totals, and when RadioButton9 is checked it writes two records through
' insert_record5. jardd_1 reads form-level fields (enddate, CSUD, countn, bas578) and updates
' quantity_i153, price_i153 and rer_d2, so those totals accumulate across calls. ToolStripButton1
' sets column visibility before handing over to Process1_Exited.
Imports System.Data.SqlClient
Imports System.Data
Imports Microsoft.Reporting.WinForms
Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports.Engine
Imports DevComponents.DotNetBar
Partial Public Class Form153
    Inherits System.Windows.Forms.Form


  Public Sub jardd_1(ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String)
    Try

      Dim zz1 As Decimal
      Dim xz As String
      Dim otb As String

      ' Modify_table is applied three times in a row, each pass taking the previous result.
      otb = Modify_table(t1)
      otb = Modify_table(otb)
      otb = Modify_table(otb)


      ' Only the date is a parameter; the table name is concatenated. The sort picks the most
      ' recent row, with ties on bdate settled by orderz, bkind and then serial.
      strSQL6 = "select top 1 * from " & otb & " where bdate <= @enddate order by bdate DESC, orderz DESC, bkind DESC, serial DESC"
      data_adapter6 = New SqlClient.SqlDataAdapter(strSQL6, CSUD)
      data_adapter6.SelectCommand.Parameters.AddWithValue("@enddate", If(enddate, ""))
      data_set6 = New DataSet
      data_adapter6.Fill(data_set6)

      kk6 = data_set6.Tables(0).Rows.Count - 1
      ' With no rows up to enddate, nothing is shown, totalled or written.
      If kk6 < 0 Then
        Exit Sub
      End If

      Dim alfa, betta, rr, gama As Decimal


      rr = 0
      Using connection As New SqlConnection(CSUD)
        Dim command As New SqlCommand
        Try
          command.Connection = connection
          command.CommandText() = 1
          command.CommandText = "Select SUM(a_in)FROM " & otb & " WHERE " & "bdate <= @enddate  "
          command.Parameters.AddWithValue("@enddate", If(enddate, ""))
          connection.Open()
          rr = command.ExecuteScalar
        Catch ex As Exception
          MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4449")
        Finally
          connection.Close()
        End Try
      End Using
      ' FormatCurrency yields a currency string that is converted back to Decimal on assignment,
      ' leaving the sum rounded to two decimals.
      alfa = FormatCurrency(rr, 2)


      rr = 0
      Using connection As New SqlConnection(CSUD)
        Dim command As New SqlCommand
        Try
          command.Connection = connection
          command.CommandText() = 1
          command.CommandText = "Select SUM(a_out)FROM " & otb & " WHERE " & "bdate <= @enddate  "
          command.Parameters.AddWithValue("@enddate", If(enddate, ""))
          connection.Open()
          rr = command.ExecuteScalar
        Catch ex As Exception
          MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4449")
          ' Unlike the a_in block, a failure here ends jardd_1.
          Exit Sub
        Finally
          connection.Close()
        End Try
      End Using
      betta = FormatCurrency(rr, 2)


      gama = CDbl(alfa - betta)
      ' Only a positive balance is reported. For example, a_in 150 and a_out 100 give gama 50, and
      ' an mmed of 2.5 gives zz1 125.
      If gama > 0 Then


        data_row7 = data_set6.Tables(0).Rows(kk6)
        zz1 = gama * Val(data_row7("mmed"))

        ' The value is formatted with countn and converted back to Decimal, so zz1 keeps whatever
        ' rounding that format applies.
        zz1 = zz1.ToString(countn)




        quantity_i153 = quantity_i153 + gama
        price_i153 = price_i153 + zz1

        DataGridView2.Rows.Add()
        ' rer_d2 must stay equal to the index of the row just added, or the cells below land on
        ' the wrong row.
        rer_d2 = rer_d2 + 1
        DataGridView2.Rows(rer_d2).Cells("Column15").Value = t2
        DataGridView2.Rows(rer_d2).Cells("Column16").Value = t3
        DataGridView2.Rows(rer_d2).Cells("Column17").Value = gama
        DataGridView2.Rows(rer_d2).Cells("Column18").Value = Val(data_row7("mmed"))
        DataGridView2.Rows(rer_d2).Cells("Column19").Value = zz1


        If RadioButton9.Checked = True Then

          xz = Modify_table(t4)
          xz = Modify_table(xz)
          xz = Modify_table(xz)

          ' This record puts zz1 in the third value and t1 in the fourth and fifth. The table name
          ' is t4 exactly as received.
          insert_record5(t4, 0, zz1, t1, t1, enddate, 0, "", "", 0, 0, 0, 0, 0, "", "", "", "", "", "", _
            "", "", "", "", "", "", "", "", "", "", "", "", "", "")


          xz = Modify_table(bas578)
          xz = Modify_table(xz)
          xz = Modify_table(xz)

          ' This record goes to the table derived from bas578, with zz1 in the second value
          ' instead of the third.
          insert_record5(xz, zz1, 0, t1, t1, enddate, 0, "", "", 0, 0, 0, 0, 0, "", "", "", "", "", "", _
            "", "", "", "", "", "", "", "", "", "", "", "", "", "")

        End If
      End If
    Catch ex As Exception
      MsgBox(ex.Message & " " & t1, MsgBoxStyle.Exclamation, "DorroRio - A4037")
    End Try
  End Sub


  ''' <summary>
  ''' Builds an insert of 33 positional parameters in the table's column order, so the target table
  ''' must have exactly 33 columns that accept these string values.
  ''' </summary>
  Sub insert_record5(ByVal table_name As String, ByVal t1 As String, ByVal t2 As String, ByVal t3 As String, ByVal t4 As String, ByVal t5 As String, ByVal t6 As String, ByVal t7 As String, ByVal t8 As String, ByVal t9 As String, ByVal t10 As String, _
                      ByVal t11 As String, ByVal t12 As String, ByVal t13 As String, ByVal t14 As String, ByVal t15 As String, ByVal t16 As String, ByVal t17 As String, ByVal t18 As String, ByVal t19 As String, ByVal t20 As String, ByVal t21 As String, ByVal t22 As String, ByVal t23 As String, ByVal t24 As String, _
                      ByVal t25 As String, ByVal t26 As String, ByVal t27 As String, ByVal t28 As String, ByVal t29 As String, ByVal t30 As String, ByVal t31 As String, ByVal t32 As String, ByVal t33 As String)
    oCmd = New SqlClient.SqlCommand
    oCmd.Connection = New SqlClient.SqlConnection(CSUD)
    Dim qry As String = "insert into " & table_name & " values (@t1,@t2,@t3,@t4,@t5,@t6,@t7,@t8,@t9,@t10,@t11,@t12,@t13,@t14,@t15,@t16,@t17,@t18,@t19,@t20,@t21,@t22,@t23,@t24,@t25,@t26,@t27,@t28,@t29,@t30,@t31,@t32,@t33)"

    Dim myCmde3 As SqlClient.SqlCommand = New SqlClient.SqlCommand(qry, oCmd.Connection)
    Dim values() As String = {t1, t2, t3, t4, t5, t6, t7, t8, t9, t10, t11, t12, t13, t14, t15, t16, t17, t18, t19, t20, t21, t22, t23, t24, t25, t26, t27, t28, t29, t30, t31, t32, t33}
    For idx As Integer = 0 To values.Length - 1
      ' Nothing values become empty strings, because AddWithValue cannot infer a type from
      ' Nothing.
      myCmde3.Parameters.AddWithValue("@t" & (idx + 1).ToString(), If(values(idx), ""))
    Next
    Try
      oCmd.Connection.Open()
      myCmde3.ExecuteNonQuery()

    Catch ex As Exception
      ' Errors are only shown here, so jardd_1 carries on as if the insert succeeded.
      MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4038")
    Finally
      oCmd.Connection.Close()
    End Try
  End Sub


  Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
    If CheckBox4.Checked = True Then
      Column9.Visible = True
      Column10.Visible = True
    Else
      Column9.Visible = False
      Column10.Visible = False
    End If
    ' After setting visibility, control passes to Process1_Exited with the same sender and
    ' arguments.
    Process1_Exited(sender, e)
  End Sub
End Class
