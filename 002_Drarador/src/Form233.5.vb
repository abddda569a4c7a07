' Opens a detail form for a ledger row when the user double-clicks it. The grid handler checks the
' row's column 2 text and column 3 amount, then picks the form to open from the shared value mhm2,
' and for sales also from mhm3. Before each form opens it writes mhm1 into the shared variable
' number. Purchase invoices also need ubuys to be something other than "0". A separate picture-box
' handler copies last_number1 into lode_mat11 and opens Form27. Each handler shows any exception
' in a message box with its own code tag.
Partial Public Class Form233
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The PictureBox2 handler reads this value; Nothing and "" both count as empty there.
    ''' </summary>
    Dim last_number1 As String


    Private Sub DataGridView1_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridView1.CellDoubleClick
        Try
            Dim index As Integer
            ' CurrentRow.Index is turned into text and then implicitly back into an Integer. If no
            ' row is current, CurrentRow is Nothing and the NullReferenceException goes to the
            ' Catch below.
            index = DataGridView1.CurrentRow.Index.ToString()

            ' The row whose column 2 holds this literal marker is never opened.
            If DataGridView1.Item(2, index).Value = "الرصيد السابق" Then
                Exit Sub
            End If

            Dim s As String
            Dim md As String

            s = DataGridView1.Item(2, index).Value
            md = DataGridView1.Item(3, index).Value

            If s = "" Then
                Exit Sub
            End If
            ' md is text compared with 0 by late-bound conversion. For example, "150" passes,
            ' while "0" or "-5" exit. Non-numeric text throws an InvalidCastException, which the
            ' Catch reports.
            If md = "" OrElse md <= 0 Then
                Exit Sub
            End If
            ' Every matched branch below replaces this with mhm1. The column 3 amount stays in
            ' number only when mhm2 matches none of the listed values.
            number = md

            ' An empty mhm2 opens nothing, even though number has already been overwritten.
            If mhm2 = "" Then
                Exit Sub
            End If

            ' Each branch assigns number before calling Show, so whatever the new form reads from
            ' it during loading is already in place.
            If mhm2 = "دفع" Then
                Dim Form_added2 As New Form6
                number = mhm1
                Form_added2.Show()
                Exit Sub
            ElseIf mhm2 = "قبض" Then
                number = mhm1
                Dim Form_added2 As New Form8
                Form_added2.Show()
                Exit Sub
            ElseIf mhm2 = "قبض قسط" Then
                number = mhm1
                Dim Form_added2 As New Form90
                Form_added2.Show()
                Exit Sub
            ElseIf mhm2 = "قيد" Then
                number = mhm1
                Dim Form_added2 As New Form120
                Form_added2.Show()
                Exit Sub
            ElseIf mhm2 = "يومية" Then
                number = mhm1
                Dim Form_added2 As New Form9
                Form_added2.Show()
                Exit Sub
            ElseIf mhm2 = "ميزانية" Then
                number = mhm1
                Dim Form_added2 As New Form14
                Form_added2.Show()
                Exit Sub
            ElseIf mhm2 = "افتتاحي" Then
                number = mhm1
                Dim Form_added2 As New Form20
                Form_added2.Show()
                Exit Sub
            ElseIf mhm2 = "أول مدة" Then
                number = mhm1
                Dim Form_added2 As New Form80
                Form_added2.Show()
                Exit Sub
            ElseIf mhm2 = "شراء آجل" Or mhm2 = "شراء نقدي" Then
                number = mhm1
                Dim Form_added2 As New Form115
                ' The form is built before the permission check, so a denied user causes it to be
                ' disposed without ever being shown.
                If ubuys = "0" Then
                    MsgBox("أنت لا تملك صلاحية فتح فواتير المشتريات", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
                    Form_added2.Dispose()
                    Exit Sub
                End If
                Form_added2.Show()
                Exit Sub
            ElseIf mhm2 = "مبيع آجل" Then
                number = mhm1
                ' An mhm3 value other than "" or "2" opens nothing for a credit sale, because this
                ' branch has no "3" case.
                If mhm3 = "" Then
                    Dim Form_added2 As New Form103
                    Form_added2.Show()
                    Exit Sub
                ElseIf mhm3 = "2" Then
                    Dim Form_added2 As New Form67
                    Form_added2.Show()
                    Exit Sub
                End If
            ElseIf mhm2 = "مبيع نقدي" Then
                number = mhm1
                ' An mhm3 value other than "", "2" or "3" falls through without opening a form.
                If mhm3 = "" Then
                    Dim Form_added2 As New Form103
                    Form_added2.Show()
                    Exit Sub
                ElseIf mhm3 = "2" Then
                    Dim Form_added2 As New Form67
                    Form_added2.Show()
                    Exit Sub
                ElseIf mhm3 = "3" Then
                    Dim Form_added2 As New Form37
                    Form_added2.Show()
                    Exit Sub
                End If
            ElseIf mhm2 = "مبيع بطاقة" Then
                number = mhm1
                ' Card sales use the same mhm3 mapping as cash sales: "" opens Form103, "2" opens
                ' Form67 and "3" opens Form37. Any other value opens nothing.
                If mhm3 = "" Then
                    Dim Form_added2 As New Form103
                    Form_added2.Show()
                    Exit Sub
                ElseIf mhm3 = "2" Then
                    Dim Form_added2 As New Form67
                    Form_added2.Show()
                    Exit Sub
                ElseIf mhm3 = "3" Then
                    Dim Form_added2 As New Form37
                    Form_added2.Show()
                    Exit Sub
                End If
            ElseIf mhm2 = "فاتورة تصنيع" Then
                number = mhm1
                Dim Form_added2 As System.Windows.Forms.Form
                Form_added2 = New Form74()
                Form_added2.Show()
                Exit Sub
            ElseIf mhm2 = "مرتجع شراء آجل" Then
                ' Deferred and cash purchase returns both open Form241. The matching sales returns
                ' both open Form176.
                number = mhm1
                Dim Form_added2 As System.Windows.Forms.Form
                Form_added2 = New Form241()
                Form_added2.Show()
                Exit Sub
            ElseIf mhm2 = "مرتجع مبيع آجل" Then
                number = mhm1
                Dim Form_added2 As System.Windows.Forms.Form
                Form_added2 = New Form176()
                Form_added2.Show()
                Exit Sub
            ElseIf mhm2 = "مرتجع شراء نقدي" Then
                number = mhm1
                Dim Form_added2 As System.Windows.Forms.Form
                Form_added2 = New Form241()
                Form_added2.Show()
                Exit Sub
            ElseIf mhm2 = "مرتجع مبيع نقدي" Then
                number = mhm1
                Dim Form_added2 As System.Windows.Forms.Form
                Form_added2 = New Form176()
                Form_added2.Show()
                Exit Sub
            ElseIf mhm2 = "فاتورة استيراد" Then
                number = mhm1
                Dim Form_added2 As System.Windows.Forms.Form
                Form_added2 = New Form77()
                Form_added2.Show()
                Exit Sub
            End If

        Catch ex As Exception
            ' The tag text lets a reported message be traced to this handler. After the box is
            ' closed, the form stays open.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A5072")
        End Try
    End Sub

    Private Sub PictureBox2_DoubleClick(sender As Object, e As EventArgs) Handles PictureBox2.DoubleClick
        Try
            ' In VB, a String that is Nothing compares equal to "", so an unset last_number1 opens
            ' nothing.
            If last_number1 <> "" Then
                lode_mat11 = last_number1
                Dim Form_added2 As New Form27
                Form_added2.Show()
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4331")
        End Try
    End Sub

End Class
