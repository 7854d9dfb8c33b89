' Stands in for IconLib's MultiIcon (System.Drawing.IconLib), written from how the program uses it.
Namespace System.Drawing.IconLib

    ''' <summary>
    ''' The icons of one file: one for an .ico, one per icon group for an .exe, .dll, .ocx or .icl.
    ''' </summary>
    Public Class MultiIcon

        Private ReadOnly mIcons As New List(Of SingleIcon)

        Public Property SelectedIndex As Integer = -1

        Public ReadOnly Property Count As Integer
            Get
                Return mIcons.Count
            End Get
        End Property

        Default Public ReadOnly Property Item(index As Integer) As SingleIcon
            Get
                Return mIcons(index)
            End Get
        End Property

        ''' <summary>
        ''' Adds an empty icon with the given name.
        ''' </summary>
        Public Function Add(name As String) As SingleIcon
            Dim icon As New SingleIcon(name)
            mIcons.Add(icon)
            Return icon
        End Function

        ''' <summary>
        ''' Replaces the icons with those of an .ico file or of a PE or NE library.
        ''' </summary>
        Public Sub Load(fileName As String)
            Dim icons As List(Of SingleIcon) = IconFile.Read(fileName)
            mIcons.Clear()
            mIcons.AddRange(icons)
            SelectedIndex = If(mIcons.Count > 0, 0, -1)
        End Sub

    End Class

End Namespace
