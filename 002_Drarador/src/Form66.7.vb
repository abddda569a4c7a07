' Part of a stock movement form. Option and text changes trigger a refresh through
' Process1_Exited. A change in Label7 rebuilds a per-store balance list for one item. The New
' button prepares a fresh document numbered from strmov, and the Save button checks every grid row
' before handing off to sa or upd. The handlers share state through fields such as
' now_number_bill66, now_orderz, n_n and the data_adapter/data_set fields. The New handler sets
' n_n to "r", which makes Save add, while "p" makes it update.
Imports System.Data.SqlClient
Imports System.Math
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports CrystalDecisions.ReportSource
Partial Public Class Form66
	Inherits System.Windows.Forms.Form

	Private Sub RadioButton8_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButton8.CheckedChanged
		' While Form_Load66 is 1, nothing is saved or refreshed.
		If Form_Load66 = 1 Then
			Exit Sub
		End If
		' serch1 gets the same choice as text, "1", "2" or "3". If none of the three radios is
		' checked, neither the setting nor serch1 changes, but the refresh below still runs.
		If RadioButton6.Checked = True Then
			' The chosen option is stored in the "Drarador" settings and the view is refreshed.
			SaveSetting("Drarador", "ranom", "flat55", 1)
			serch1 = "1"
		ElseIf RadioButton7.Checked = True Then
			SaveSetting("Drarador", "ranom", "flat55", 2)
			serch1 = "2"
		ElseIf RadioButton8.Checked = True Then
			SaveSetting("Drarador", "ranom", "flat55", 3)
			serch1 = "3"
		End If
		Process1_Exited(sender, e)
	End Sub


	Private Sub TextBox10_TextChanged(sender As Object, e As EventArgs) Handles TextBox10.TextChanged
		' Every edit of TextBox10 reruns the same refresh as the option buttons.
		Process1_Exited(sender, e)
	End Sub

	Private Sub Label7_TextChanged(sender As Object, e As EventArgs) Handles Label7.TextChanged
		Try
			Dim lst As New ListViewItem, kk2 As String
			Dim name_store As String, table_name As String
			kk2 = Label7.Text.Trim
			enddate = Format(DateTimePicker1.Value, "yyyy/MM/dd")

			' A blank code leaves the list as it was.
			If Not kk2 = "" Then
				query11 = "select * from treetable1 where mnumber = @code or trem10 = @code or trem11 = @code"
				data_adapter11 = New SqlClient.SqlDataAdapter(query11, CSUD)
				data_adapter11.SelectCommand.Parameters.AddWithValue("@code", kk2)
				data_set11 = New DataSet
				data_adapter11.Fill(data_set11)
				kk11 = data_set11.Tables(0).Rows.Count - 1
				' Only a code matching exactly one treetable1 row is listed; zero or several
				' matches leave the list untouched.
				If kk11 = 0 Then
					data_row11 = data_set11.Tables(0).Rows(kk11)
					' The table to read is derived from the item's mcom value by three successive
					' Modify_table calls.
					table_name = Modify_table(data_row11.Item("mcom"))
					table_name = Modify_table(table_name)
					table_name = Modify_table(table_name)
					query12 = "select * from stores1 order by sname "
					data_adapter12 = New SqlClient.SqlDataAdapter(query12, CSUD)
					data_set12 = New DataSet
					data_adapter12.Fill(data_set12)
					kk12 = data_set12.Tables(0).Rows.Count - 1

					amo1 = 0 : amott = 0
					ListView1.Items.Clear()
					For Me.i = 0 To kk12
						data_row12 = data_set12.Tables(0).Rows(i)
						name_store = data_row12.Item("sname")

						' With CheckBox1 checked, only movements dated on or before
						' DateTimePicker1 count. The date is sent as yyyy/MM/dd text.
						If CheckBox1.Checked = True Then
							query13 = "select * from " & table_name & " where place = @place and bdate <= @enddate order by bdate ,orderz"
						ElseIf CheckBox1.Checked = False Then
							query13 = "select * from " & table_name & " where place = @place order by bdate ,orderz"
						End If
						data_adapter13 = New SqlClient.SqlDataAdapter(query13, CSUD)
						data_adapter13.SelectCommand.Parameters.AddWithValue("@place", name_store)
						data_adapter13.SelectCommand.Parameters.AddWithValue("@enddate", enddate)
						data_set13 = New DataSet
						data_adapter13.Fill(data_set13)
						kk13 = data_set13.Tables(0).Rows.Count - 1
						amo1 = 0

						For Me.ii = 0 To kk13
							data_row13 = data_set13.Tables(0).Rows(ii)
							' The store balance is incoming minus outgoing over all matching rows.
							' For example, rows (10 in, 0 out) and (0 in, 4 out) give 6.
							amo1 = amo1 + data_row13.Item("a_in") - data_row13.Item("a_out")
						Next
						' Nonzero balances are formatted with the count format, while zero stays a
						' plain 0. amott adds up the per-store values after this formatting.
						If amo1 <> 0 Then
							amo1 = Format(amo1, count)
						ElseIf amo1 = 0 Then
							amo1 = 0
						End If

						lst = ListView1.Items.Add(amo1)
						lst.SubItems.Add(name_store)
						amott = amott + amo1
					Next

					Dim mim As String
					' mim stays unset for any close_lan other than 1, 2 or 3.
					If close_lan = "1" Then
						mim = "مجموع الكمية"
					ElseIf close_lan = "2" Then
						mim = "Total quantity"
					ElseIf close_lan = "3" Then
						mim = "مجموع الكمية"
					End If

					If amott <> 0 Then
						amott = Format(amott, count)
					ElseIf amott = 0 Then
						amott = 0
					End If

					lst = ListView1.Items.Add(amott)
					lst.SubItems.Add(mim)

					Try
						' After the store loop, i equals kk12 + 1, which is the index of the total
						' row just added. For example, three stores fill rows 0 to 2 and leave i
						' at 3; with no stores, i is 0 and the total row is row 0.
						For Me.j = 0 To ListView1.Items(i).SubItems.Count - 1
							lst.SubItems(j).BackColor = Color.LightCoral
							lst.SubItems(j).ForeColor = Color.White
						Next

					Catch ex As Exception
						MsgBox(ex.Message, 48, "DorroRio - A1064")
					End Try
				End If
			End If

		Catch ex As Exception
			MsgBox(ex.Message, 48, "DorroRio - A2802")
		End Try
	End Sub

	Private Function get_number(table_name As String) As Boolean
		Try
			Dim kk1 As Integer, data_1 As DataSet = New DataSet, query1 As String
			' The next number is the highest strmov1 plus one, e.g. 41 gives 42. An empty table
			' starts at 1. On an error, new_number keeps its previous value and False is returned.
			query1 = "select top 1 * from " & table_name & " order by strmov1 DESC"
			Dim data_adapter11 As SqlDataAdapter = New SqlClient.SqlDataAdapter(query1, CSUD)
			data_1 = New DataSet
			data_adapter11.Fill(data_1)
			kk1 = data_1.Tables(0).Rows.Count - 1
			If kk1 < 0 Then
				new_number = 1 : Return True
			End If

			' data_row is a field outside this method, so this overwrites whatever another method
			' last stored there.
			data_row = data_1.Tables(0).Rows(kk1)
			new_number = data_row.Item("strmov1") + 1
			Return True
		Catch ex As Exception
			MsgBox(ex.Message, 48, "DorroRio - R1120")
			Return False
		End Try
	End Function

	Private Sub ToolStripButton1_Click(sender As Object, e As EventArgs) Handles ToolStripButton1.Click
		Try
			DataGridView1.Enabled = True

			' A failed number lookup stops the reset before any field is cleared.
			If Not get_number("strmov") Then Return
			now_number_bill66 = new_number
			' now_orderz is set to 0 further down on both exit paths, so a new document reaches
			' saving with 0.
			now_orderz = "1000000"
			ToolStripTextBox1.Text = now_number_bill66 : now_invo = now_number_bill66

			lode_comb2()
			ToolStripLabel1.Text = comp_name
			ToolStripLabel4.Text = user_name
			DateTimePicker1.Value = Today
			TextBox1.Text = ""
			TextBox3.Text = ""
			TextBox4.Text = ""

			ListView1.Items.Clear()

			cler_datagrid()
			TextBox3.Select() : TextBox3.Focus()
			ToolStripLabel5.Visible = False

			ComboBox5.Items.Clear()
			strSQL1 = "select * from treetable1 where mchek = 3 order by mfraction asc"
			data_adapter2 = New SqlClient.SqlDataAdapter(strSQL1, CSUD)
			data_set1 = New DataSet
			data_adapter2.Fill(data_set1)
			kk1 = data_set1.Tables(0).Rows.Count - 1
			' With no mchek = 3 items the combo stays empty, but the form still enters add mode.
			If kk1 < 0 Then
				Me.now_orderz = 0 : Me.n_n = "r" : ToolStripButton4.Enabled = False
				Return
			End If
			' The leading blank entry lets the combo show no item. Each following entry is the
			' mcom of a mchek = 3 row, in mfraction order.
			ComboBox5.Items.Add("")
			For i = 0 To kk1
				data_row1 = data_set1.Tables(0).Rows(i)
				ComboBox5.Items.Add(data_row1.Item("mcom"))
			Next

			Me.now_orderz = 0

			' n_n = "r" puts the form in add mode, which the Save handler routes to sa.
			' ToolStripButton4 stays disabled while adding.
			Me.n_n = "r"
			ToolStripButton4.Enabled = False

		Catch ex As Exception
			MsgBox(ex.Message, 48, "DorroRio - A1008")
		End Try
	End Sub

	Private Sub ToolStripButton2_Click(sender As Object, e As EventArgs) Handles ToolStripButton2.Click
		Try
			Me.Cursor = Cursors.WaitCursor
			' In demo mode, c_dem checks strmov and sets tajw. A value of "d" shows GroupBox23,
			' disables both save buttons and stops; the Finally block still restores the cursor.
			If demo1 = 1 Then
				c_dem("strmov")
				If tajw = "d" Then
					Me.GroupBox23.Visible = True
					Me.GroupBox23.BringToFront()
					ToolStripButton2.Enabled = False : ToolStripButton3.Enabled = False : Exit Sub
				End If
			End If

			' EndEdit commits the cell being edited, so its value is included in the checks below.
			DataGridView1.EndEdit()

			Me.date66 = Format(DateTimePicker1.Value, "yyyy/MM/dd")

			' lap_datagridveiw1 sets cr11, the last row index the loop uses. A value below zero
			' ends the save with nothing written.
			lap_datagridveiw1() : If cr11 < 0 Then Return

			Dim store_inv As Integer = Me.now_invo

			lap_datagridveiw1()
			For i As Integer = 0 To cr11
				' A blank column 5 stops the save for languages 1 to 3; for any other close_lan
				' value, the row goes on to the next check.
				If DataGridView1.Item(5, i).Value = "" Then
					If close_lan = "1" Then 'arabic
						MsgBox("يرجى تحديد مستودع الاخراج لجميع المواد", 10 + 0, "تنبيه") : Return
					ElseIf close_lan = "2" Then 'english
						MsgBox("Please specify the repository for all materials", 10 + 0, "Warning") : Return
					ElseIf close_lan = "3" Then
						MsgBox("يرجى تحديد مستودع الاخراج لجميع المواد", 10 + 0, "تنبيه") : Return
					End If
				End If

				' When bas651 is "1", the balance check is skipped for every row. An item code
				' with no treetable1 match is also skipped, and with several matches the last one
				' supplies mcom.
				If bas651 <> "1" Then
					Me.query4 = "select * from treetable1 where mnumber = @code or trem10 = @code or trem11 = @code"
					Me.data_adapter4 = New SqlClient.SqlDataAdapter(Me.query4, CSUD)
					Me.data_adapter4.SelectCommand.Parameters.AddWithValue("@code", Convert.ToString(DataGridView1.Item(0, i).Value))
					Me.data_set4 = New DataSet
					Me.data_adapter4.Fill(Me.data_set4)
					kk4 = data_set4.Tables(0).Rows.Count - 1
					If kk4 >= 0 Then
						Me.data_row4 = Me.data_set4.Tables(0).Rows(kk4)
						Me.m_com = Me.data_row4.Item("mcom")

						Dim nm1 As String = DataGridView1.Item(3, i).Value
						Dim q6 As String = DataGridView1.Item(5, i).Value

						Dim q4 As String = DataGridView1.Item(4, i).Value
						Me.query1 = "select * from strmov where strmov1 = @number"
						Me.data_adapter1 = New SqlClient.SqlDataAdapter(Me.query1, CSUD)
						Me.data_adapter1.SelectCommand.Parameters.AddWithValue("@number", Modify_num(now_number_bill66))
						Me.data_set1 = New DataSet
						Me.data_adapter1.Fill(Me.data_set1)
						kk1 = data_set1.Tables(0).Rows.Count - 1
						' If strmov already holds rows under the current number, check_q runs in
						' "u" mode; otherwise it runs in "s" mode.
						If kk1 >= 0 Then
							ntj = check_q(Me.m_com, nm1, q6, Me.date66, Me.now_orderz, q4, "u")
						ElseIf kk1 < 0 Then
							ntj = check_q(Me.m_com, nm1, q6, Me.date66, Me.now_orderz, q4, "s")
						End If

						' A "No" result blocks the save unless ttranim1 is "rr". bas138 chooses
						' whether column 1 or column 2 names the item in the message.
						If ntj = "No" And ttranim1 <> "rr" Then
							If close_lan = "1" Or close_lan = "3" Then
								If bas138 = 0 Then
									MsgBox("رصيد الكمية للمادة  " & DataGridView1.Item(0, i).Value & " " & DataGridView1.Item(1, i).Value & " في هذا التاريخ غير كافي لعملية المناقلة", 10 + 0, "تنبيه")
									Return
								ElseIf bas138 = 1 Then
									MsgBox("رصيد الكمية للمادة  " & DataGridView1.Item(0, i).Value & " " & DataGridView1.Item(2, i).Value & " في هذا التاريخ غير كافي لعملية المناقلة", 10 + 0, "تنبيه")
									Return

								End If
							ElseIf close_lan = "2" Then
								If bas138 = 0 Then
									MsgBox("Balance quantity of the substance  " & DataGridView1.Item(0, i).Value & " " & DataGridView1.Item(1, i).Value & " This date is not sufficient to transfers the process", 10 + 0, "Warning")
									Return
								ElseIf bas138 = 1 Then
									MsgBox("Balance quantity of the substance  " & DataGridView1.Item(0, i).Value & " " & DataGridView1.Item(2, i).Value & " This date is not sufficient to transfers the process", 10 + 0, "Warning")
									Return
								End If
							End If
						End If
					End If
				End If
			Next

			' Val treats blank or non-numeric text as 0, so such input sets mmnn12 to an empty
			' string.
			If Val(Me.TextBox1.Text.Trim) = 0 Then
				mmnn12 = ""
			Else
				mmnn12 = Val(Me.TextBox1.Text.Trim)
			End If

			' Adding needs uc69 to be nonzero and editing needs uc70 to be nonzero. Any n_n value
			' other than "r" or "p" saves nothing.
			If n_n = "r" Then
				If uc69 = 0 Then
					If close_lan = "1" Or close_lan = "3" Then
						MsgBox("عذراً أنت لاتملك صلاحية الاضافة", 0 + 64 + 524288, "تنبيه")
					ElseIf close_lan = "2" Then
						MsgBox("Sorry you do not have permission to Add", 0 + 64 + 524288, "Warning")
					End If
					Return
				Else
					sa()
					' After sa, the New handler runs again, so the form is ready for the next
					' document with a fresh number.
					Me.ToolStripButton1_Click(sender, e)
				End If
			ElseIf n_n = "p" Then
				If uc70 = 0 Then
					If close_lan = "1" Or close_lan = "3" Then
						MsgBox("عذراً أنت لاتملك صلاحية التعديل", 0 + 64 + 524288, "تنبيه")
					ElseIf close_lan = "2" Then
						MsgBox("Sorry you do not have permission to Modified", 0 + 64 + 524288, "Warning")
					End If
					Return
				Else
					Me.upd()
				End If
			End If

		Catch ex As Exception
			MsgBox(ex.Message, 48, "DorroRio - A1066")

		Finally
			' The Finally block also runs on every Return and Exit Sub above, so the progress bar
			' and cursor are reset on each of those paths.
			ProgressBar1.Value = 0
			Me.Cursor = Cursors.Default
		End Try
	End Sub

End Class
