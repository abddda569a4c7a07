' Fills and prices the rows of DataGrid1, a grid of material lines with quantity, unit, unit
' price, total, discount and store columns. add_row either seeds a blank row with default values
' or, for a typed material name, looks the name up in treetable1. It then calls defult_price,
' which leaves a price in pmony2, and writes the price, total and net amount into the row. When
' the name matches no material, or several, add_row locks the grid and opens GroupBox3 so the user
' can choose. The mode flags use_valid, use_kind, ch1 and rpmony, together with pmony2, discou,
' nat1, fouc and base, are form-level state shared with the rest of the class. DisplayResults and
' DisplayResults1 bind the grid to data_set and lay out its columns, and mony_acounts only tests
' whether an account's table can be queried.
Imports System.Data.SqlClient
Partial Public Class Form12
	Inherits System.Windows.Forms.Form

	''' <summary>
	''' t is a grid row index and cell (t, 0) holds the material name. nat1 starts as "yes" and
	''' becomes "not" only when the grid is locked so the user can pick a material from GroupBox3.
	''' </summary>
	Sub add_row(ByVal t As Integer)
		dname = DataGrid1.Item(t, 0).ToString.Trim
		nat1 = "yes"
		If dname = "" Then
			' On a blank first row only cells that are still empty get defaults, so values already
			' typed survive. The "" test also catches DBNull cells, because DBNull's ToString is
			' empty. use_valid = 1 takes precedence over use_kind in choosing which columns are
			' seeded.
			If t = 0 Then
				If use_valid = 1 Then
					' Quantity in column 1 defaults to 1, and an existing 1 is simply rewritten.
					If DataGrid1.Item(t, 1).ToString = "" Or DataGrid1.Item(t, 1).ToString = "1" Then
						DataGrid1.Item(t, 1) = 1
					End If
					If DataGrid1.Item(t, 3).ToString = "" Then
						DataGrid1.Item(t, 3) = 0
					End If
					If DataGrid1.Item(t, 4).ToString = "" Then
						DataGrid1.Item(t, 4) = 0
					End If
					If DataGrid1.Item(t, 5).ToString = "" Then
						DataGrid1.Item(t, 5) = 0
					End If
					If DataGrid1.Item(t, 6).ToString = "" Then
						DataGrid1.Item(t, 6) = 0
					End If
					If DataGrid1.Item(t, 8).ToString = "" Then
						DataGrid1.Item(t, 8) = ComboBox2.Text
					End If
				ElseIf use_kind = 0 Then
					If DataGrid1.Item(t, 1).ToString = "" Or DataGrid1.Item(t, 1).ToString = "1" Then
						DataGrid1.Item(t, 1) = 1
					End If
					If DataGrid1.Item(t, 3).ToString = "" Then
						DataGrid1.Item(t, 3) = 0
					End If
					If DataGrid1.Item(t, 4).ToString = "" Then
						DataGrid1.Item(t, 4) = 0
					End If
					If DataGrid1.Item(t, 5).ToString = "" Then
						DataGrid1.Item(t, 5) = 0
					End If
					If DataGrid1.Item(t, 6).ToString = "" Then
						DataGrid1.Item(t, 6) = 0
					End If
					If DataGrid1.Item(t, 7).ToString = "" Then
						DataGrid1.Item(t, 7) = ComboBox2.Text
					End If
				ElseIf use_kind = 1 Then
					If DataGrid1.Item(t, 1).ToString = "" Or DataGrid1.Item(t, 1).ToString = "1" Then
						DataGrid1.Item(t, 1) = 1
					End If
					If DataGrid1.Item(t, 12).ToString = "" Then
						DataGrid1.Item(t, 12) = 1
					End If
					If DataGrid1.Item(t, 2).ToString = "" Then
						DataGrid1.Item(t, 2) = 0
					End If
					If DataGrid1.Item(t, 3).ToString = "" Then
						DataGrid1.Item(t, 3) = 0
					End If
					If DataGrid1.Item(t, 4).ToString = "" Then
						DataGrid1.Item(t, 4) = 0
					End If
					If DataGrid1.Item(t, 5).ToString = "" Then
						DataGrid1.Item(t, 5) = 0
					End If
					If DataGrid1.Item(t, 6).ToString = "" Then
						DataGrid1.Item(t, 6) = 0
					End If
					If DataGrid1.Item(t, 8).ToString = "" Then
						DataGrid1.Item(t, 8) = 0
					End If
					If DataGrid1.Item(t, 9).ToString = "" Then
						DataGrid1.Item(t, 9) = 0
					End If
					If DataGrid1.Item(t, 10).ToString = "" Then
						DataGrid1.Item(t, 10) = 0
					End If
					If DataGrid1.Item(t, 11).ToString = "" Then
						DataGrid1.Item(t, 11) = ComboBox2.Text
					End If
				End If

				fouc = "yes"
			ElseIf t > 0 Then
				' For a blank row below the first, t is discarded and replaced by the row after
				' the last contiguous named row. For example, with rows 0–2 named, now_row ends at
				' 2 and defaults go into row 3.
				now_row = -1
				' The upper bound is only a ceiling, because the loop exits at the first blank
				' name. If row 0 is blank, now_row stays -1 and t becomes 0.
				For i = 0 To 10000000
					dname = DataGrid1.Item(i, 0).ToString.Trim
					If dname = "" Then
						Exit For
					End If
					now_row = i
				Next i
				t = now_row + 1
				' Unlike the t = 0 case, these cells are overwritten unconditionally. In use_valid
				' mode column 7 also receives today's short date.
				If use_valid = 1 Then
					DataGrid1.Item(t, 1) = 1
					DataGrid1.Item(t, 3) = 0
					DataGrid1.Item(t, 4) = 0
					DataGrid1.Item(t, 5) = 0
					DataGrid1.Item(t, 6) = 0
					DataGrid1.Item(t, 7) = Now.ToShortDateString
					DataGrid1.Item(t, 8) = ComboBox2.Text
				ElseIf use_kind = 0 Then
					DataGrid1.Item(t, 1) = 1
					DataGrid1.Item(t, 3) = 0
					DataGrid1.Item(t, 4) = 0
					DataGrid1.Item(t, 5) = 0
					DataGrid1.Item(t, 6) = 0
					DataGrid1.Item(t, 7) = ComboBox2.Text
				ElseIf use_kind = 1 Then
					DataGrid1.Item(t, 1) = 1
					DataGrid1.Item(t, 12) = 1
					DataGrid1.Item(t, 2) = 0
					DataGrid1.Item(t, 3) = 0
					DataGrid1.Item(t, 4) = 0
					DataGrid1.Item(t, 5) = 0
					DataGrid1.Item(t, 6) = 0
					DataGrid1.Item(t, 8) = 0
					DataGrid1.Item(t, 9) = 0
					DataGrid1.Item(t, 10) = 0
					DataGrid1.Item(t, 11) = ComboBox2.Text
				End If
				fouc = "yes"
			End If
		Else
			' For a named row an exact match on mcom (with mchek = 1) is tried first. The typed
			' text is passed as a parameter rather than concatenated into the SQL.
			dd = DataGrid1.Item(t, 0).ToString.Trim
			strSQL10 = "select * from treetable1 where mchek = 1 AND " + "mcom =@mcom "
			data_adapter10 = New SqlDataAdapter(strSQL10, CSUD)
			data_adapter10.SelectCommand.Parameters.AddWithValue("@mcom", dd)
			data_set10 = New DataSet()
			data_adapter10.Fill(data_set10)
			kk10 = data_set10.Tables(0).Rows.Count - 1
			' kk10 is the row count minus one, so 0 means exactly one exact match. A row with no
			' price yet is filled the same way as the single partial match below; a priced row (one
			' picked from the list, or a price the user typed) comes back here on every cell change
			' and keeps its price.
			If kk10 = 0 Then
				data_row10 = data_set10.Tables(0).Rows(kk10)
				' new_mat and new_matprice run before defult_price, which must come last because
				' it leaves the price in pmony2 that the lines below read.
				new_mat(data_row10("mcom"))
				new_matprice(data_row10("mcom"), 1)
				defult_price(data_row10("mcom"), TextBox2.Text)
				Try
					' The typed name is replaced by the stored mcom spelling, and the unit is
					' taken from unite1.
					DataGrid1.Item(t, 0) = data_row10("mcom")
					DataGrid1.Item(t, 2) = data_row10("unite1")
					If Val(DataGrid1.Item(t, 3).ToString) = 0 Then
						DataGrid1.Item(t, 3) = pmony2
						' Total equals unit price times the quantity in column 1.
						DataGrid1.Item(t, 4) = pmony2 * DataGrid1.Item(t, 1)
						If discou = "" Then
							discou = 0
						End If
						' In use_valid mode discou fills an empty discount only when ch1 = 1,
						' whereas use_kind = 0 fills it for either value of ch1.
						If use_valid = 1 Then
							If ch1 = 1 Then
								If DataGrid1.Item(t, 5) = 0 Then
									DataGrid1.Item(t, 5) = discou
								End If
								' With ch1 = 1 the discount is a percent: a total of 200 with a
								' discount of 10 gives 200 − 10×200/100 = 180 in column 6.
								DataGrid1.Item(t, 6) = Val(DataGrid1.Item(t, 4).ToString) - Val(DataGrid1.Item(t, 5).ToString) * Val(DataGrid1.Item(t, 4).ToString) / 100
							Else
								If ch1 = 0 Then
									If Val(DataGrid1.Item(t, 4).ToString) > 0 Then
										' With ch1 = 0 the discount is an amount: 200 − 15 = 185,
										' and the net is written only when the total is positive.
										DataGrid1.Item(t, 6) = Val(DataGrid1.Item(t, 4).ToString) - Val(DataGrid1.Item(t, 5).ToString)
									End If
								End If
							End If
						ElseIf use_kind = 0 Then
							If DataGrid1.Item(t, 5) = 0 Then
								DataGrid1.Item(t, 5) = discou
							End If
							If ch1 = 1 Then
								DataGrid1.Item(t, 6) = Val(DataGrid1.Item(t, 4).ToString) - Val(DataGrid1.Item(t, 5).ToString) * Val(DataGrid1.Item(t, 4).ToString) / 100
							Else
								If ch1 = 0 Then
									If Val(DataGrid1.Item(t, 4).ToString) > 0 Then
										DataGrid1.Item(t, 6) = Val(DataGrid1.Item(t, 4).ToString) - Val(DataGrid1.Item(t, 5).ToString)
									End If
								End If
							End If
						End If
					End If
				Catch ex As Exception
					MessageBox.Show(ex.Message)
				End Try
			Else
				' When there is no exact match or there are several, a substring search runs
				' instead. Both orderings are fetched into form-level sets, but only kk11, from
				' the set ordered by mfraction, decides the branch below.
				strSQL11 = "select * from treetable1 where mchek = 1 and mcom like '%' + @mcom + '%' order by mfraction"
				strSQL17 = "select * from treetable1 where mchek = 1 and mcom like '%' + @mcom + '%' order by mname"
				Try
					data_adapter11 = New SqlDataAdapter(strSQL11, CSUD)
					data_adapter11.SelectCommand.Parameters.AddWithValue("@mcom", dd)
					data_set11 = New DataSet()
					data_adapter11.Fill(data_set11)
					kk11 = data_set11.Tables(0).Rows.Count - 1

					data_adapter17 = New SqlDataAdapter(strSQL17, CSUD)
					data_adapter17.SelectCommand.Parameters.AddWithValue("@mcom", dd)
					data_set17 = New DataSet()
					data_adapter17.Fill(data_set17)
					kk17 = data_set17.Tables(0).Rows.Count - 1

					' With no match the grid is disabled, the typed text is copied into TextBox10
					' and GroupBox3 is shown on top. nat1 = "not" tells callers that the row was
					' left unfilled.
					If kk11 < 0 Then
						DataGrid1.Enabled = False
						TextBox10.Text = dd
						GroupBox3.Visible = True
						GroupBox3.BringToFront()
						nat1 = "not"
					ElseIf kk11 = 0 Then
						data_row11 = data_set11.Tables(0).Rows(kk11)
						new_mat(data_row11("mcom"))
						new_matprice(data_row11("mcom"), 1)
						defult_price(data_row11("mcom"), TextBox2.Text)
						Try
							' A single partial match fills the row like the exact case, except
							' that price and total are always overwritten.
							DataGrid1.Item(t, 0) = data_row11("mcom")
							DataGrid1.Item(t, 2) = data_row11("unite1")
							DataGrid1.Item(t, 3) = pmony2
							DataGrid1.Item(t, 4) = pmony2 * DataGrid1.Item(t, 1)
							If discou = "" Then
								discou = 0
							End If
							If use_valid = 1 Then
								If ch1 = 1 Then
									If DataGrid1.Item(t, 5) = 0 Then
										DataGrid1.Item(t, 5) = discou
									End If
									DataGrid1.Item(t, 6) = Val(DataGrid1.Item(t, 4).ToString) - Val(DataGrid1.Item(t, 5).ToString) * Val(DataGrid1.Item(t, 4).ToString) / 100
								Else
									If ch1 = 0 Then
										If Val(DataGrid1.Item(t, 4).ToString) > 0 Then
											DataGrid1.Item(t, 6) = Val(DataGrid1.Item(t, 4).ToString) - Val(DataGrid1.Item(t, 5).ToString)
										End If
									End If
								End If
							ElseIf use_kind = 0 Then
								If DataGrid1.Item(t, 5) = 0 Then
									DataGrid1.Item(t, 5) = discou
								End If
								If ch1 = 1 Then
									DataGrid1.Item(t, 6) = Val(DataGrid1.Item(t, 4).ToString) - Val(DataGrid1.Item(t, 5).ToString) * Val(DataGrid1.Item(t, 4).ToString) / 100
								Else
									If ch1 = 0 Then
										If Val(DataGrid1.Item(t, 4).ToString) > 0 Then
											DataGrid1.Item(t, 6) = Val(DataGrid1.Item(t, 4).ToString) - Val(DataGrid1.Item(t, 5).ToString)
										End If
									End If
								End If
							ElseIf use_kind = 1 Then

								' use_kind = 1 takes the name and values from ListBox1, ListBox9
								' and ListBox10 rather than from the database row. ListBox1 needs
								' a selected item and pmony1 must be a valid ListBox10 index;
								' otherwise the exception is caught below and shown in a message
								' box.
								DataGrid1.Item(t, 0) = ListBox1.SelectedItem.ToString.Trim
								DataGrid1.Item(t, 7) = ListBox9.Items(ListBox1.SelectedIndex)
								DataGrid1.Item(t, 8) = ListBox10.Items(pmony1)
								DataGrid1.Item(t, 9) = ListBox10.Items(pmony1) * DataGrid1.Item(t, 1)
								If DataGrid1.Item(t, 10) = 0 Then
									DataGrid1.Item(t, 10) = discou
								End If
							End If



						Catch ex As Exception
							MessageBox.Show(ex.Message)
						End Try
					ElseIf kk11 > 0 Then
						DataGrid1.Enabled = False
						TextBox10.Text = dd
						GroupBox3.Visible = True
						GroupBox3.BringToFront()
						nat1 = "not"
					End If
				Catch ex As Exception
					MessageBox.Show(ex.Message)
				End Try
			End If
		End If
		' base is reset on every path that finishes normally.
		base = 0
	End Sub
	''' <summary>
	''' rpmony selects where the price comes from, and the result is left in pmony2. pmony2 is not
	''' cleared first, so when no row matches it keeps the previous call's value, apart from the
	''' defaults to "0" in some modes.
	''' </summary>
	Sub defult_price(ByVal matnamex As String, ByVal ac As String)
		' Modes 0–5 and 10 read fixed price columns of treetable1: 0 reads pro6, 1 reads pro5 and
		' so on down to 5, which reads pro1, and 10 reads trem6. If several rows share the mcom,
		' the last one returned is used.
		If rpmony = 0 Or rpmony = 1 Or rpmony = 2 Or rpmony = 3 Or rpmony = 4 Or rpmony = 5 Or rpmony = 10 Then
			query34 = "select * from treetable1 where mcom = @mcom"
			data_adapter34 = New SqlDataAdapter(query34, CSUD)
			data_adapter34.SelectCommand.Parameters.AddWithValue("@mcom", If(matnamex, ""))
			data_set34 = New DataSet
			data_adapter34.Fill(data_set34)
			kk34 = data_set34.Tables(0).Rows.Count - 1

			If kk34 >= 0 Then
				data_row34 = data_set34.Tables(0).Rows(kk34)
				If rpmony = 0 Then
					pmony2 = data_row34("pro6")
				ElseIf rpmony = 1 Then
					pmony2 = data_row34("pro5")
				ElseIf rpmony = 2 Then
					pmony2 = data_row34("pro4")
				ElseIf rpmony = 3 Then
					pmony2 = data_row34("pro3")
				ElseIf rpmony = 4 Then
					pmony2 = data_row34("pro2")
				ElseIf rpmony = 5 Then
					pmony2 = data_row34("pro1")
				ElseIf rpmony = 10 Then
					pmony2 = data_row34("trem6")
				End If
			End If
		ElseIf rpmony = 6 Or rpmony = 7 Or rpmony = 8 Or rpmony = 9 Then
			' Modes 6–9 query a per-material table whose name is matnamex passed through
			' Modify_table three times. That name is concatenated into the SQL, so it must form a
			' valid table name.
			name34 = Modify_table(matnamex)
			name34 = Modify_table(name34)
			name34 = Modify_table(name34)
			If rpmony = 6 Then
				' Rows are sorted by bdate, then orderz, so the last row (da34) is the latest.
				' Mode 6 takes lpay from the latest row with either of the two sale kinds.
				query34 = "select * from " & name34 & " where bkind = 'مبيع آجل' or bkind ='مبيع نقدي' order by bdate,orderz asc"
				sql_connection34 = New SqlConnection(CSUD)
				data_adapter34 = New SqlDataAdapter(query34, CSUD)
				data_set34 = New DataSet
				data_adapter34.Fill(data_set34)
				da34 = data_set34.Tables(0).Rows.Count - 1

				If da34 >= 0 Then
					data_row34 = data_set34.Tables(0).Rows(da34)
					pmony2 = data_row34("lpay")
				End If
				If pmony2 = "" Then
					pmony2 = "0"
				End If
			ElseIf rpmony = 7 Then
				' Mode 7 takes mmed from the latest row of any kind.
				query34 = "select * from " & name34 & " order by bdate, orderz asc"
				sql_connection34 = New SqlConnection(CSUD)
				data_adapter34 = New SqlDataAdapter(query34, CSUD)
				data_set34 = New DataSet
				data_adapter34.Fill(data_set34)
				da34 = data_set34.Tables(0).Rows.Count - 1

				If da34 >= 0 Then
					data_row34 = data_set34.Tables(0).Rows(da34)
					pmony2 = data_row34("mmed")
				End If
				If pmony2 = "" Then
					pmony2 = "0"
				End If

			ElseIf rpmony = 8 Then
				' Mode 8 takes lsel from the latest row with either purchase kind, or "0" when
				' there is none.
				query34 = "select * from " & name34 & " where bkind = 'شراء نقدي' or bkind ='شراء آجل' order by bdate,orderz asc"
				sql_connection34 = New SqlConnection(CSUD)
				data_adapter34 = New SqlDataAdapter(query34, CSUD)
				data_set34 = New DataSet
				data_adapter34.Fill(data_set34)
				da34 = data_set34.Tables(0).Rows.Count - 1

				If da34 >= 0 Then
					data_row34 = data_set34.Tables(0).Rows(da34)
					pmony2 = data_row34("lsel")
				Else
					pmony2 = "0"
				End If
				If pmony2 = "" Then
					pmony2 = "0"
				End If

			ElseIf rpmony = 9 Then
				' AND binds tighter than OR, so both alternatives require acount = @ac. Mode 9
				' takes lpay from the latest sale to account ac.
				query34 = "select * from " & name34 & " where acount = @ac and bkind = 'مبيع آجل' or " _
				& "acount = @ac and bkind ='مبيع نقدي'order by bdate,orderz asc"

				sql_connection34 = New SqlConnection(CSUD)
				data_adapter34 = New SqlDataAdapter(query34, CSUD)
				data_adapter34.SelectCommand.Parameters.AddWithValue("@ac", If(ac, ""))
				data_set34 = New DataSet
				data_adapter34.Fill(data_set34)
				da34 = data_set34.Tables(0).Rows.Count - 1

				If da34 >= 0 Then
					data_row34 = data_set34.Tables(0).Rows(da34)
					pmony2 = data_row34("lpay")
				End If
			End If
		End If
		' pmony2 is normalized: a blank becomes 0 and the value goes through Decimal. A non-zero
		' value is formatted with count and converted back; for example, with count as "0.00",
		' 12.3456 becomes 12.35. Zero skips formatting.
		If pmony2 = "" Then
			pmony2 = 0
		End If
		Dim d As Decimal = pmony2
		If d <> 0 Then
			d = Format(d, count)
		End If
		pmony2 = d
	End Sub
	''' <summary>
	''' The rows are discarded, so the method only tests whether the account's table can be queried.
	''' Any failure shows GroupBox9 with a message, selects Button19 and sets m_count = 1, while
	''' success leaves m_count unchanged.
	''' </summary>
	Private Sub mony_acounts(ByVal m_acount As String)
		Dim strSQL, name34 As String
		Dim data_set As New DataSet
		name34 = Modify_table(m_acount)
		name34 = Modify_table(name34)
		name34 = Modify_table(name34)
		Try
			strSQL = "select * from " & name34

			Dim sql_adapter As New SqlDataAdapter(strSQL, CSUD)
			data_set = New DataSet
			sql_adapter.Fill(data_set)
		Catch ex As Exception
			GroupBox9.Visible = True
			GroupBox9.BringToFront()
			Label77.Text = "يجب تحديد حسابات المتاجرة الأساسية أولاً"
			Button19.Select()
			m_count = 1
		End Try
	End Sub
	Private Sub DisplayResults()
		' Clearing first is required, because adding a second style with the same MappingName
		' throws an ArgumentException.
		DataGrid1.TableStyles.Clear()
		DataGrid1.DataSource = data_set.Tables(0)
		Dim TableStyle As New DataGridTableStyle
		' The style applies only when MappingName equals the bound table's name; otherwise the
		' grid falls back to default columns.
		TableStyle.MappingName = data_set.Tables(0).TableName
		TableStyle.BackColor = Color.White
		TableStyle.AlternatingBackColor = Color.PapayaWhip
		TableStyle.ForeColor = Color.SaddleBrown
		TableStyle.GridLineColor = Color.OldLace
		TableStyle.GridLineStyle = DataGridLineStyle.Solid
		TableStyle.HeaderBackColor = Color.NavajoWhite
		TableStyle.HeaderForeColor = Color.SaddleBrown
		TableStyle.HeaderFont = New Font("Microsoft Sans Serif", 10, FontStyle.Bold, GraphicsUnit.Point, 0)
		TableStyle.AllowSorting = False
		' Column styles display in the order they are added, and only these mapped columns are
		' shown. NullText "" shows DBNull cells as blank.
		Dim col1 As New DataGridTextBoxColumn()
		col1.MappingName = "material"
		col1.HeaderText = "اسم المادة"
		col1.NullText = ""
		col1.Width = 270
		TableStyle.GridColumnStyles.Add(col1)
		Dim col2 As New DataGridTextBoxColumn()
		col2.MappingName = "a_out"
		col2.HeaderText = "الكمية"
		col2.NullText = ""
		col2.Width = 50
		TableStyle.GridColumnStyles.Add(col2)
		Dim col3 As New DataGridTextBoxColumn()
		col3.MappingName = "unite"
		col3.HeaderText = "الوحدة"
		col3.NullText = ""
		col3.Width = 50
		TableStyle.GridColumnStyles.Add(col3)
		Dim col4 As New DataGridTextBoxColumn()
		col4.MappingName = "ppu"
		col4.HeaderText = "الافرادي"
		col4.NullText = ""
		col4.Width = 70
		TableStyle.GridColumnStyles.Add(col4)
		Dim col5 As New DataGridTextBoxColumn()
		col5.MappingName = "msum"
		col5.HeaderText = "الاجمالي"
		col5.NullText = ""
		col5.Width = 70
		TableStyle.GridColumnStyles.Add(col5)
		Dim col6 As New DataGridTextBoxColumn()
		col6.MappingName = "discount"
		col6.HeaderText = "الخصم"
		col6.NullText = ""
		col6.Width = 50
		TableStyle.GridColumnStyles.Add(col6)
		Dim col7 As New DataGridTextBoxColumn()
		col7.MappingName = "s_house"
		col7.HeaderText = "المستودع"
		col7.NullText = ""
		col7.Width = 65
		TableStyle.GridColumnStyles.Add(col7)
		DataGrid1.TableStyles.Add(TableStyle)

	End Sub
	''' <summary>
	''' Same layout as DisplayResults, but a kind column follows a_out and the material column
	''' narrows to 240. Every later column sits one position further right.
	''' </summary>
	Private Sub DisplayResults1()
		DataGrid1.TableStyles.Clear()
		DataGrid1.DataSource = data_set.Tables(0)
		Dim TableStyle As New DataGridTableStyle
		TableStyle.MappingName = data_set.Tables(0).TableName
		TableStyle.BackColor = Color.White
		TableStyle.AlternatingBackColor = Color.PapayaWhip
		TableStyle.ForeColor = Color.SaddleBrown
		TableStyle.GridLineColor = Color.OldLace
		TableStyle.GridLineStyle = DataGridLineStyle.Solid
		TableStyle.HeaderBackColor = Color.NavajoWhite
		TableStyle.HeaderForeColor = Color.SaddleBrown
		TableStyle.HeaderFont = New Font("Microsoft Sans Serif", 10, FontStyle.Bold, GraphicsUnit.Point, 0)
		TableStyle.AllowSorting = False
		Dim col1 As New DataGridTextBoxColumn()
		col1.MappingName = "material"
		col1.HeaderText = "اسم المادة"
		col1.NullText = ""
		col1.Width = 240
		TableStyle.GridColumnStyles.Add(col1)
		Dim col2 As New DataGridTextBoxColumn()
		col2.MappingName = "a_out"
		col2.HeaderText = "الكمية"
		col2.NullText = ""
		col2.Width = 50
		TableStyle.GridColumnStyles.Add(col2)
		Dim col99 As New DataGridTextBoxColumn()
		col99.MappingName = "kind"
		col99.HeaderText = "نوع النخب"
		col99.NullText = ""
		col99.Width = 65
		TableStyle.GridColumnStyles.Add(col99)
		Dim col3 As New DataGridTextBoxColumn()
		col3.MappingName = "unite"
		col3.HeaderText = "الوحدة"
		col3.NullText = ""
		col3.Width = 50
		TableStyle.GridColumnStyles.Add(col3)
		Dim col4 As New DataGridTextBoxColumn()
		col4.MappingName = "ppu"
		col4.HeaderText = "الافرادي"
		col4.NullText = ""
		col4.Width = 70
		TableStyle.GridColumnStyles.Add(col4)
		Dim col5 As New DataGridTextBoxColumn()
		col5.MappingName = "msum"
		col5.HeaderText = "الاجمالي"
		col5.NullText = ""
		col5.Width = 70
		TableStyle.GridColumnStyles.Add(col5)
		Dim col6 As New DataGridTextBoxColumn()
		col6.MappingName = "discount"
		col6.HeaderText = "الخصم"
		col6.NullText = ""
		col6.Width = 50
		TableStyle.GridColumnStyles.Add(col6)
		Dim col7 As New DataGridTextBoxColumn()
		col7.MappingName = "s_house"
		col7.HeaderText = "المستودع"
		col7.NullText = ""
		col7.Width = 65
		TableStyle.GridColumnStyles.Add(col7)
		DataGrid1.TableStyles.Add(TableStyle)

	End Sub
End Class
