' Loads the bond1 rows of one voucher number into the form. Label13 steps one number back, Label15
' jumps to number s, and TextBox1 loads whatever number is typed, on Enter or on leaving the box.
' Each path stores the number in k and old_number and resets which labels and menu items are
' enabled. It then builds a select from m_FieldInfos and the clauses InitializeForm leaves set,
' fills data_set and briefly binds the header controls to read their values. The permission flags
' and the voucher's brank compared with urank then disable controls or blank the voucher through
' clear_voucher. Otherwise the grid, the serial/account lists and the column totals are shown, and
' xxxl, first, lin, car and old_orderz are left set for other handlers.
Imports System.Data.SqlClient

Partial Public Class Form3
	Inherits System.Windows.Forms.Form

	'used to formulate the results

	Private Sub Label13_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
  Handles Label13.Click
		' Exceptions from the database or from the grid casts end up in the message box below, so
		' a failure can leave the wait cursor and the partly reset controls in place.
		Try

			' When the number already equals h + 1 and lines are loaded (lin > -1), the step back
			' is handed to Label20_Click, and action records that the request came from this
			' control (1). Label15 uses 2 for the same hand-off.
			If xxxl = 1 And k = h + 1 And lin > -1 Then
				Label20_Click(sender, e)
				action = 1
				Exit Sub
			End If

			Cursor = Cursors.WaitCursor
			xxxl = 1
			first = 1
			' Val turns non-numeric text into 0, so "abc" becomes -1 here. "12" becomes 11.
			TextBox1.Text = Val(TextBox1.Text) - 1
			k = Val(TextBox1.Text)
			old_number = TextBox1.Text
			Label20.Enabled = False
			Label26.Enabled = True
			Label24.Enabled = True
			Label25.Enabled = True
			Label16.Enabled = True
			Label14.Enabled = True
			Label17.Enabled = True
			MenuItem2.Enabled = True
			MenuItem3.Enabled = True
			MenuItem4.Enabled = True
			MenuItem5.Enabled = True
			MenuItem7.Enabled = False
			MenuItem9.Enabled = True
			' Reaching h disables Label14 and Label16, and reaching s disables Label13 and
			' Label15. At the ends of the range, the controls that would move further are switched
			' off.
			If k = h Then
				Label14.Enabled = False
				Label16.Enabled = False
			End If
			If k = s Then
				Label13.Enabled = False
				Label15.Enabled = False
			End If

			' InitializeForm receives the from clause and a where clause that filters bond1 on a
			' fixed bkind and on the number as returned by Modify_num. The sql below is assembled
			' only from the m_ members it leaves set.
			InitializeForm(" ", CSUD, "from bond1", "where bond1.bkind = 'قيد ' and bond1.bnumber =  '" & Modify_num(k) & "'", "", "")
			Dim select_list As String
			' Each field contributes ",DbName", plus an alias when the display name differs. For
			' the fields x and y, the result is "select x,y". An empty m_FieldInfos leaves
			' select_list as Nothing, so Substring throws.
			For Each field_info As FieldInfo In m_FieldInfos
				select_list &= "," & field_info.DbName
				If (field_info.DbName <> field_info.DisplayName) Then
					select_list &= "as [" & field_info.DisplayName & "]"
				End If
			Next field_info
			select_list = "select " & select_list.Substring(1)

			Dim sql As String = select_list & " " & _
			m_FromClause & " " & m_JoinClause & " " & m_GroupBy & _
			" " & m_OrderBy

			' Opening and closing first makes an unreachable server fail here, before the adapter
			' is built.
			Dim cn As New SqlConnection(m_ConnectString)
			cn.Open()
			cn.Close()

			data_adapter = New SqlDataAdapter(sql, m_ConnectString)
			data_set = New DataSet()
			data_adapter.Fill(data_set)

			'place a handy reference to first data_table
			data_table = data_set.Tables(0)
			' Clearing before Add is required because WinForms throws if a second binding targets
			' the same Text property.
			Label78.DataBindings.Clear()
			DomainUpDown1.DataBindings.Clear()
			' The bindings show the current row, the first one returned. DomainUpDown1 therefore
			' holds the voucher's brank for the rank check below.
			Label78.DataBindings.Add("text", data_table, "bname")
			DomainUpDown1.DataBindings.Add("text", data_table, "brank")

			' Each permission flag that is 0 disables a label together with its matching menu
			' item: ubonda with Label20 and MenuItem7 (demo = 1 does the same), ubondd with
			' Label24 and MenuItem2, ubondu with Label25 and MenuItem4, and ubondp with Label17
			' and MenuItem9.
			If ubonda = 0 Or demo = 1 Then
				Label20.Enabled = False
				MenuItem7.Enabled = False
			End If
			If ubondd = 0 Then
				Label24.Enabled = False
				MenuItem2.Enabled = False
			End If
			If ubondu = 0 Then
				Label25.Enabled = False
				MenuItem4.Enabled = False
			End If

			If ubondp = 0 Then
				Label17.Enabled = False
				MenuItem9.Enabled = False
			End If

			' A voucher whose brank is above the user's urank is blanked rather than shown. With
			' urank 2 and brank "3", clear_voucher runs and the method stops.
			If urank < Val(DomainUpDown1.Text.Trim) Then
				clear_voucher()
				Exit Sub
			End If

			DisplayResults()

			DataGrid1.DataSource = data_set.Tables(0)
			Dim y As Integer
			y = data_set.Tables(0).Rows.Count - 1
			' With no rows the number stays in TextBox1 and lin = -1 marks it as empty. Only
			' Label16 is re-enabled among the edit controls.
			If y < 0 Then
				Label20.Enabled = False
				MenuItem7.Enabled = False
				Label24.Enabled = False
				MenuItem2.Enabled = False
				Label25.Enabled = False
				MenuItem4.Enabled = False
				Label17.Enabled = False
				MenuItem9.Enabled = False
				Label16.Enabled = True
				lin = -1
				Me.Cursor = Cursors.Default
				Exit Sub
			End If
			TextBox2.DataBindings.Clear()
			TextBox8.DataBindings.Clear()
			ComboBox19.DataBindings.Clear()
			DateTimePicker1.DataBindings.Clear()
			DateTimePicker1.DataBindings.Add("text", data_table, "dedate")
			TextBox2.DataBindings.Add("text", data_table, "bnote")
			TextBox8.DataBindings.Add("text", data_table, "orderz")
			old_orderz = TextBox8.Text
			ComboBox19.DataBindings.Add("text", data_table, "bon1")
			ListBox3.Items.Clear()
			ListBox4.Items.Clear()
			If y < 0 Then
				updat = 0
				Label17.Enabled = False
				Label24.Enabled = False
				Label25.Enabled = False
				MenuItem2.Enabled = False
				MenuItem4.Enabled = False
				MenuItem9.Enabled = False
			End If

			' car keeps the carde value of the last row.
			data_row = data_set.Tables(0).Rows(y)
			car = data_row("carde")
			' ListBox3 and ListBox4 are filled in row order, so index i in both lists matches row
			' i in the grid.
			For i = 0 To y
				data_row = data_set.Tables(0).Rows(i)
				ListBox3.Items.Add(data_row("serial"))
				ListBox4.Items.Add(data_row("acount"))
			Next

			lin = y
			f = DataGrid1.VisibleRowCount
			c = 0
			d = 0
			Label11.Text = "00.00"
			Label12.Text = "00.00"
			' c sums grid column 0 and d sums column 1. With c = 1,500 and d = 1,200, Label11
			' shows "300" and Label12 keeps "00.00". Swapping the two values shows "-300" in
			' Label12 instead.
			For i = 0 To y
				c = c + DataGrid1.Item(i, 0)
				d = d + DataGrid1.Item(i, 1)
			Next

			Label9.Text = Format(c, "###,###")
			Label10.Text = Format(d, "###,###")
			If c - d > 0 Then
				Label11.Text = Format(c - d, "###,###")
			ElseIf c - d < 0 Then
				Label12.Text = Format(c - d, "###,###")
			Else
				Label11.Text = "00.00"
				Label12.Text = "00.00"
			End If
			' The controls keep their loaded text after the bindings are removed, so later edits
			' no longer write back into data_table.
			Label78.DataBindings.Clear()
			DomainUpDown1.DataBindings.Clear()
			TextBox2.DataBindings.Clear()
			TextBox8.DataBindings.Clear()
			ComboBox19.DataBindings.Clear()
			DateTimePicker1.DataBindings.Clear()

			Me.Cursor = Cursors.Default

			' When round_data is 2, the edit, delete and add controls stay disabled regardless of
			' permissions.
			If round_data = 2 Then
				Label20.Enabled = False
				Label24.Enabled = False
				Label25.Enabled = False
				Label26.Enabled = False
				MenuItem2.Enabled = False
				MenuItem4.Enabled = False
				MenuItem5.Enabled = False
				MenuItem7.Enabled = False
			End If

		Catch ex As Exception
			MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A1956")
		End Try

	End Sub

	Private Sub TextBox1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox1.KeyPress
		' leave_args is never assigned, so TextBox1_Leave receives Nothing as e. That method does
		' not read e.
		Dim leave_args As System.EventArgs

		' Chr(13) is the Enter key, which runs the same load as leaving the box.
		If e.KeyChar = Chr(13) Then
			TextBox1_Leave(sender, leave_args)
		End If
	End Sub

	Private Sub TextBox1_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox1.Leave
		Try
			k = Val(TextBox1.Text)
			xxxl = 1
			' A zero from Val (empty or non-numeric text) loads nothing and puts the focus back
			' with the text selected.
			If k = 0 Then
				TextBox1.Focus()
				TextBox1.SelectAll()
				Exit Sub
			End If

			old_number = TextBox1.Text
			Cursor = Cursors.WaitCursor
			Label26.Enabled = True
			Label25.Enabled = True
			Label20.Enabled = False
			Label17.Enabled = True
			Label24.Enabled = True

			MenuItem2.Enabled = True
			MenuItem3.Enabled = True
			MenuItem4.Enabled = True
			MenuItem5.Enabled = True
			MenuItem7.Enabled = False
			MenuItem9.Enabled = True

			Label13.Enabled = True
			Label14.Enabled = True
			Label15.Enabled = True
			Label16.Enabled = True
			' Unlike Label13_Click, all four navigation labels are re-enabled first, because a
			' typed number can land anywhere in the range.
			If k = s Then
				Label13.Enabled = False
				Label15.Enabled = False
			End If
			If k = h Then
				Label14.Enabled = False
				Label16.Enabled = False
			End If

			InitializeForm(" ", CSUD, "from bond1", "where bond1.bkind = 'قيد ' and bond1.bnumber =  '" & Modify_num(k) & "'", "", "")
			Dim select_list As String
			For Each field_info As FieldInfo In m_FieldInfos
				select_list &= "," & field_info.DbName
				If (field_info.DbName <> field_info.DisplayName) Then
					select_list &= "as [" & field_info.DisplayName & "]"
				End If
			Next field_info
			select_list = "select " & select_list.Substring(1)

			Dim sql As String = select_list & " " & _
			m_FromClause & " " & m_JoinClause & " " & m_GroupBy & _
			" " & m_OrderBy

			Dim cn As New SqlConnection(m_ConnectString)
			cn.Open()
			cn.Close()

			data_adapter = New SqlDataAdapter(sql, m_ConnectString)
			data_set = New DataSet()
			data_adapter.Fill(data_set)

			'place a handy reference to first data_table
			data_table = data_set.Tables(0)
			Label78.DataBindings.Clear()
			DomainUpDown1.DataBindings.Clear()
			Label78.DataBindings.Add("text", data_table, "bname")
			DomainUpDown1.DataBindings.Add("text", data_table, "brank")

			If ubonda = 0 Or demo = 1 Then
				Label20.Enabled = False
				MenuItem7.Enabled = False
			End If
			If ubondd = 0 Then
				Label24.Enabled = False
				MenuItem2.Enabled = False
			End If
			If ubondu = 0 Then
				Label25.Enabled = False
				MenuItem4.Enabled = False
			End If

			If ubondp = 0 Then
				Label17.Enabled = False
				MenuItem9.Enabled = False
			End If

			' This uses the untrimmed text, whereas Label13_Click trims it. Val already ignores
			' leading blanks.
			If urank < Val(DomainUpDown1.Text) Then
				clear_voucher()
				Exit Sub
			End If

			DisplayResults()

			DataGrid1.DataSource = data_set.Tables(0)
			Dim rows_min_1 As Integer = data_set.Tables(0).Rows.Count - 1
			TextBox2.DataBindings.Clear()
			TextBox8.DataBindings.Clear()
			ComboBox19.DataBindings.Clear()
			DateTimePicker1.DataBindings.Clear()
			DateTimePicker1.DataBindings.Add("text", data_table, "dedate")
			' Here TextBox2 is bound to the declaration column, whereas the other two loaders bind
			' it to bnote.
			TextBox2.DataBindings.Add("text", data_table, "declaration")
			TextBox8.DataBindings.Add("text", data_table, "orderz")
			old_orderz = TextBox8.Text
			ComboBox19.DataBindings.Add("text", data_table, "bon1")
			' This empty-result check runs after the header bindings are added. It also resets
			' first to 0, which the other two loaders do not do.
			If rows_min_1 < 0 Then
				updat = 0
				Label17.Enabled = False
				Label24.Enabled = False
				Label25.Enabled = False
				Label20.Enabled = False
				Label16.Enabled = True
				MenuItem2.Enabled = False
				MenuItem4.Enabled = False
				MenuItem7.Enabled = False
				MenuItem9.Enabled = False
				first = 0
				lin = -1
				Me.Cursor = Cursors.Default
				Exit Sub
			End If

			ListBox3.Items.Clear()
			ListBox4.Items.Clear()

			data_row = data_set.Tables(0).Rows(rows_min_1)
			car = data_row("carde")
			For i = 0 To rows_min_1
				data_row = data_set.Tables(0).Rows(i)
				ListBox3.Items.Add(data_row("serial"))
				ListBox4.Items.Add(data_row("acount"))
			Next

			' first is set to 1 only once rows were found. Label13 and Label15 set it before
			' querying.
			first = 1
			lin = rows_min_1
			f = DataGrid1.VisibleRowCount
			c = 0
			d = 0
			Label11.Text = "00.00"
			Label12.Text = "00.00"
			For i = 0 To rows_min_1
				c = c + DataGrid1.Item(i, 0)
				d = d + DataGrid1.Item(i, 1)
			Next

			Label9.Text = Format(c, "###,###")
			Label10.Text = Format(d, "###,###")
			If c - d > 0 Then
				Label11.Text = Format(c - d, "###,###")
			ElseIf c - d < 0 Then
				Label12.Text = Format(c - d, "###,###")
			Else
				Label11.Text = "00.00"
				Label12.Text = "00.00"
			End If
			Label78.DataBindings.Clear()
			DomainUpDown1.DataBindings.Clear()
			TextBox2.DataBindings.Clear()
			TextBox8.DataBindings.Clear()
			ComboBox19.DataBindings.Clear()
			DateTimePicker1.DataBindings.Clear()

			Me.Cursor = Cursors.Default

			If round_data = 2 Then
				Label20.Enabled = False
				Label24.Enabled = False
				Label25.Enabled = False
				Label26.Enabled = False
				MenuItem2.Enabled = False
				MenuItem4.Enabled = False
				MenuItem5.Enabled = False
				MenuItem7.Enabled = False
			End If

		Catch ex As Exception
			MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2023")
		End Try
	End Sub

	Private Sub Label15_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label15.Click

		' This is the same hand-off to Label20_Click as in Label13_Click, recorded as action 2.
		If xxxl = 1 And k = h + 1 And lin > -1 Then
			Label20_Click(sender, e)
			action = 2
			Exit Sub
		End If
		Cursor = Cursors.WaitCursor
		xxxl = 1
		first = 1
		' Loads voucher s directly, so the controls that move toward s (Label13 and Label15) are
		' disabled up front.
		TextBox1.Text = s
		old_number = TextBox1.Text
		Label20.Enabled = False
		Label26.Enabled = True
		Label24.Enabled = True
		Label25.Enabled = True
		Label16.Enabled = True
		Label15.Enabled = False
		Label14.Enabled = True
		Label13.Enabled = False
		Label17.Enabled = True
		MenuItem2.Enabled = True
		MenuItem3.Enabled = True
		MenuItem4.Enabled = True
		MenuItem5.Enabled = True
		MenuItem7.Enabled = False
		MenuItem9.Enabled = True
		InitializeForm(" ", CSUD, "from bond1", "where bond1.bkind = 'قيد ' and bond1.bnumber =  '" & Modify_num(s) & "'", "", "")
		Dim select_list As String
		For Each field_info As FieldInfo In m_FieldInfos
			select_list &= "," & field_info.DbName
			If (field_info.DbName <> field_info.DisplayName) Then
				select_list &= "as [" & field_info.DisplayName & "]"
			End If
		Next field_info
		select_list = "select " & select_list.Substring(1)

		Dim sql As String = select_list & " " & _
		m_FromClause & " " & m_JoinClause & " " & m_GroupBy & _
		" " & m_OrderBy

		' This handler has no Try, so a database error here propagates out of the click event.
		Dim cn As New SqlConnection(m_ConnectString)
		cn.Open()
		cn.Close()

		data_adapter = New SqlDataAdapter(sql, m_ConnectString)
		data_set = New DataSet()
		data_adapter.Fill(data_set)

		'place a handy reference to first data_table
		data_table = data_set.Tables(0)
		Label78.DataBindings.Clear()
		DomainUpDown1.DataBindings.Clear()
		Label78.DataBindings.Add("text", data_table, "bname")
		DomainUpDown1.DataBindings.Add("text", data_table, "brank")

		If ubonda = 0 Or demo = 1 Then
			Label20.Enabled = False
			MenuItem7.Enabled = False
		End If
		If ubondd = 0 Then
			Label24.Enabled = False
			MenuItem2.Enabled = False
		End If
		If ubondu = 0 Then
			Label25.Enabled = False
			MenuItem4.Enabled = False

		End If

		If ubondp = 0 Then
			Label17.Enabled = False
			MenuItem9.Enabled = False
		End If

		' This is the same rank rule with the branches inverted: the voucher is shown only when
		' urank is at least its brank, and clear_voucher runs otherwise.
		If Val(urank) >= Val(DomainUpDown1.Text) Then

			DisplayResults()

			DataGrid1.DataSource = data_set.Tables(0)
			Dim y As Integer
			y = data_set.Tables(0).Rows.Count - 1
			If y < 0 Then
				Label20.Enabled = False
				MenuItem7.Enabled = False
				Label24.Enabled = False
				MenuItem2.Enabled = False
				Label25.Enabled = False
				MenuItem4.Enabled = False
				Label17.Enabled = False
				MenuItem9.Enabled = False
				Label16.Enabled = True
				lin = -1
				Me.Cursor = Cursors.Default
				Exit Sub
			End If
			TextBox2.DataBindings.Clear()
			TextBox8.DataBindings.Clear()
			ComboBox19.DataBindings.Clear()
			DateTimePicker1.DataBindings.Clear()
			DateTimePicker1.DataBindings.Add("text", data_table, "dedate")
			TextBox2.DataBindings.Add("text", data_table, "bnote")
			TextBox8.DataBindings.Add("text", data_table, "orderz")
			old_orderz = TextBox8.Text
			ComboBox19.DataBindings.Add("text", data_table, "bon1")
			If y < 0 Then
				updat = 0
				Label17.Enabled = False
				Label24.Enabled = False
				Label25.Enabled = False
				MenuItem2.Enabled = False
				MenuItem4.Enabled = False
				MenuItem9.Enabled = False
			End If
			ListBox3.Items.Clear()
			ListBox4.Items.Clear()

			data_row = data_set.Tables(0).Rows(y)
			car = data_row("carde")
			For i = 0 To y
				data_row = data_set.Tables(0).Rows(i)
				ListBox3.Items.Add(data_row("serial"))
				ListBox4.Items.Add(data_row("acount"))
			Next

			lin = y
			f = DataGrid1.VisibleRowCount
			c = 0
			d = 0
			Label11.Text = "00.00"
			Label12.Text = "00.00"
			For i = 0 To y
				c = c + DataGrid1.Item(i, 0)
				d = d + DataGrid1.Item(i, 1)
			Next

			Label9.Text = Format(c, "###,###")
			Label10.Text = Format(d, "###,###")
			If c - d > 0 Then
				Label11.Text = Format(c - d, "###,###")
			ElseIf c - d < 0 Then
				Label12.Text = Format(c - d, "###,###")
			Else
				Label11.Text = "00.00"
				Label12.Text = "00.00"
			End If
			Label78.DataBindings.Clear()
			DomainUpDown1.DataBindings.Clear()
			TextBox2.DataBindings.Clear()
			TextBox8.DataBindings.Clear()
			ComboBox19.DataBindings.Clear()
			DateTimePicker1.DataBindings.Clear()

			Me.Cursor = Cursors.Default

			If round_data = 2 Then
				Label20.Enabled = False
				Label24.Enabled = False
				Label25.Enabled = False
				Label26.Enabled = False
				MenuItem2.Enabled = False
				MenuItem4.Enabled = False
				MenuItem5.Enabled = False
				MenuItem7.Enabled = False
			End If

		Else
			clear_voucher()
		End If
	End Sub

	''' <summary>
	''' A voucher above the user's rank: its number stays in TextBox1, the grid, lists and totals
	''' are emptied and the edit, delete and print controls disabled.
	''' </summary>
	Private Sub clear_voucher()
		' Clone copies only the columns, so the grid keeps its layout with no rows. data_set must
		' already be filled before this is called.
		DataGrid1.DataSource = data_set.Tables(0).Clone()
		ListBox3.Items.Clear()
		ListBox4.Items.Clear()
		' lin = -1 is the same empty marker the loaders set, and the Label13/Label15 hand-off
		' checks it.
		lin = -1
		Label9.Text = ""
		Label10.Text = ""
		Label11.Text = "00.00"
		Label12.Text = "00.00"
		Label24.Enabled = False
		MenuItem2.Enabled = False
		Label25.Enabled = False
		MenuItem4.Enabled = False
		Label17.Enabled = False
		MenuItem9.Enabled = False
		Me.Cursor = Cursors.Default
	End Sub

End Class
