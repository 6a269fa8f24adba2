' Stand-in for the VB6 compatibility library's DriveListBox: a drop-down list of the machine's drives,
' each as VB6 shows it ("c: [label]"); Drive is the one chosen.
Namespace VB6

    Public Class DriveListBox
        Inherits ComboBox

        Public Sub New()
            DropDownStyle = ComboBoxStyle.DropDownList
            For Each d As IO.DriveInfo In IO.DriveInfo.GetDrives()
                ' Drive letters as Windows has them; on Unix, Mono (MONO_IOMAP) takes a drive letter for the root "/".
                If d.Name.Length >= 2 AndAlso d.Name(1) = ":"c Then
                    Items.Add(d.Name.Substring(0, 2).ToLowerInvariant() & If(d.IsReady AndAlso d.VolumeLabel <> "", " [" & d.VolumeLabel & "]", ""))
                ElseIf d.Name = "/" Then
                    Items.Add("c: [/]")
                End If
            Next
            If Items.Count > 0 Then SelectedIndex = 0
        End Sub

        Public ReadOnly Property Drive() As String
            Get
                Return Text
            End Get
        End Property

    End Class

End Namespace
