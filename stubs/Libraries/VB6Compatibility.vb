' Stands in for Microsoft.VisualBasic.Compatibility.VB6.DriveListBox (the VB6 compatibility library is not on this
' machine): a drop-down list of the machine's drives, named as VB6 names them ("c: [label]"), read through System.IO.
' Where the system has no drive letters (Unix), its root "/" is listed as drive "c:".
Namespace Microsoft.VisualBasic.Compatibility.VB6

    Public Class DriveListBox
        Inherits ComboBox

        Public Sub New()
            DropDownStyle = ComboBoxStyle.DropDownList
            For Each d As IO.DriveInfo In IO.DriveInfo.GetDrives()
                If d.Name.Length >= 2 AndAlso d.Name(1) = ":"c Then
                    Items.Add(d.Name.Substring(0, 2).ToLower() & If(d.IsReady AndAlso d.VolumeLabel <> "", " [" & d.VolumeLabel & "]", ""))
                ElseIf d.Name = "/" Then
                    Items.Add("c: [/]")
                End If
            Next
            If Items.Count > 0 Then SelectedIndex = 0
        End Sub

        ''' <summary>The selected drive. Setting a drive that is not in the list throws, as VB6 does (error 68).</summary>
        Public Property Drive As String
            Get
                Return Text
            End Get
            Set(value As String)
                For Each item As String In Items
                    If item.StartsWith(Strings.Left(value, 2), StringComparison.OrdinalIgnoreCase) Then
                        SelectedItem = item
                        Return
                    End If
                Next
                Throw New IO.IOException("Device unavailable")
            End Set
        End Property

    End Class

End Namespace
