Partial Public Class Form67
    Inherits System.Windows.Forms.Form

#Region "الحصول على قيمة في النظام العشري بناءً على رقم مخزن"
    ''' <summary>
    ''' t2 selects the mode: 1 gives a markup multiplier, 2 a discount multiplier, and any other
    ''' value returns 0, as in Form117.
    ''' </summary>
    Function ret_per(ByVal t1 As Integer, ByVal t2 As Integer)
        Try
            Dim d As Decimal
            If t2 = 1 Then
                If t1 = 0 Then
                    d = 1
                ElseIf t1 < 10 Then
                    d = CDec("1.0" & t1)
                Else
                    d = 1 + CDec(t1) / 100

                End If
            ElseIf t2 = 2 Then
                If t1 = 0 Then
                    d = 1
                Else
                    Dim x As Decimal = (100 - t1)
                    d = x / 100
                End If
            End If
            Return d
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "DorroRio - A4979")
        End Try
    End Function
#End Region
End Class
