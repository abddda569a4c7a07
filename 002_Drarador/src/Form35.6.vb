' Opens the detail window for a selected record from this form's menu. The window is chosen by the
' record's kind string in mhm2 and, for sales, by the layout code in mhm3. No form here takes
' constructor arguments, so the record number mhm1 is copied into the shared variable number
' before each window is shown. A picture double-click likewise hands last_number1 to Form27
' through lode_mat11. Errors in either handler are caught and shown in a message box with a fixed
' code.
Imports System.Data.SqlClient
Imports System.Drawing.Printing
Imports System.Drawing.Text
Imports DevComponents.DotNetBar

Partial Public Class Form35
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Record number read by the picture double-click; an empty value means there is nothing to
    ''' open.
    ''' </summary>
    Dim last_number1 As String
    ''' <summary>
    ''' Maps each kind string to one window. Kinds not listed, like an empty mhm2, open nothing and
    ''' leave number unchanged. Cash and credit returns share a window: purchase returns go to
    ''' Form241 and sales returns to Form176.
    ''' </summary>
    Private Sub ToolStripMenuItem2_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem2.Click
        Try
            If mhm2 = "" Then Exit Sub

            If mhm2 = "دفع" Then
                Dim ofrm As New Form6
                number = mhm1
                ofrm.Show()

            ElseIf mhm2 = "قبض" Then
                number = mhm1
                Dim ofrm As New Form8
                ofrm.Show()

            ElseIf mhm2 = "قبض قسط" Then
                number = mhm1
                Dim ofrm As New Form90
                ofrm.Show()

            ElseIf mhm2 = "قيد" Then
                number = mhm1
                Dim ofrm As New Form120
                ofrm.Show()

            ElseIf mhm2 = "يومية" Then
                number = mhm1
                Dim ofrm As New Form9
                ofrm.Show()

            ElseIf mhm2 = "ميزانية" Then
                number = mhm1
                Dim ofrm As New Form14
                ofrm.Show()

            ElseIf mhm2 = "افتتاحي" Then
                number = mhm1
                Dim ofrm As New Form20
                ofrm.Show()

            ElseIf mhm2 = "أول مدة" Then
                number = mhm1
                Dim ofrm As New Form80
                ofrm.Show()

            ElseIf mhm2 = "شراء آجل" Or mhm2 = "شراء نقدي" Then
                number = mhm1
                Dim ofrm As New Form115
                ' The permission check runs after the window is built, so a user with ubuys equal
                ' to "0" gets a notice and the unshown window is disposed. number has already been
                ' overwritten by then.
                If Module1.ubuys = "0" Then
                    MsgBox("أنت لا تملك صلاحية فتح فواتير المشتريات", MsgBoxStyle.Information + MsgBoxStyle.MsgBoxRight, "تنبيه")
                    ofrm.Dispose()
                    Exit Sub
                End If
                ofrm.Show()


            ElseIf mhm2 = "مبيع آجل" Or mhm2 = "مبيع نقدي" Or mhm2 = "مبيع بطاقة" Then
                Invoice_Branch = Invoice_Branch
                ' number is set before mhm3 is tested, so it changes even when mhm3 matches no
                ' window.
                number = mhm1
                ' Empty mhm3 counts the same as "0". A value other than "0" to "3" opens no
                ' sales window.
                If mhm3 = "0" Or mhm3 = "" Then
                    Dim ofrm As New Form103
                    ofrm.Show()
                ElseIf mhm3 = "2" Then
                    Dim ofrm As New Form67
                    ofrm.Show()
                ElseIf mhm3 = "3" Then
                    Dim ofrm As New Form37
                    ofrm.Show()
                ElseIf mhm3 = "1" Then
                    Dim ofrm As New Form130
                    ofrm.Show()
                End If

            ElseIf mhm2 = "تصنيع إخراج" Or mhm2 = "تصنيع إدخال" Then
                number = mhm1
                Dim ofrm As New Form74
                ofrm.Show()

            ElseIf mhm2 = "مرتجع شراء آجل" Then
                number = mhm1
                Dim ofrm As New Form241
                ofrm.Show()

            ElseIf mhm2 = "مرتجع مبيع آجل" Then
                number = mhm1
                Dim ofrm As New Form176
                ofrm.Show()

            ElseIf mhm2 = "مرتجع شراء نقدي" Then
                number = mhm1
                Dim ofrm As New Form241
                ofrm.Show()

            ElseIf mhm2 = "مرتجع مبيع نقدي" Then
                number = mhm1
                Dim ofrm As New Form176
                ofrm.Show()

            ElseIf mhm2 = "فاتورة استيراد" Then
                number = mhm1
                Dim ofrm As New Form77
                ofrm.Show()

            ElseIf mhm2 = "فاتورة ادخال" Then
                number = mhm1
                Dim ofrm As New Form177
                ofrm.Show()

            ElseIf mhm2 = "فاتورة اخراج" Then
                number = mhm1
                Dim ofrm As New Form217
                ofrm.Show()

            ElseIf mhm2 = "مناقلة إخراج" Or mhm2 = "مناقلة إدخال" Then
                number = mhm1
                Dim ofrm As New Form66
                ofrm.Show()

            End If

        Catch ex As Exception
            ' Any exception in the dispatch, including one raised while a window is constructed or
            ' shown, is reported with code A2238 instead of propagating.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A2238")
        End Try
    End Sub

    Private Sub PictureBox2_DoubleClick(sender As Object, e As EventArgs) Handles PictureBox2.DoubleClick
        Try

            ' Exiting here keeps Form27 from opening with no value placed in lode_mat11.
            If last_number1 = "" Then Exit Sub
            lode_mat11 = last_number1
            Dim ofrm As New Form27
            ofrm.Show()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4331")
        End Try

    End Sub

    Private Sub ListBox3_SelectedIndexChanged(sender As Object, e As EventArgs)

    End Sub

    Private Sub ListView2_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ListView2.SelectedIndexChanged

    End Sub
End Class
