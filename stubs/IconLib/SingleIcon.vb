' Stands in for IconLib's SingleIcon (System.Drawing.IconLib), written from how the program uses it.
Namespace System.Drawing.IconLib

    ''' <summary>
    ''' One icon: the images of one .ico file or of one icon group of a library.
    ''' </summary>
    Public Class SingleIcon
        Implements IEnumerable(Of IconImage)

        Friend ReadOnly Images As New List(Of IconImage)

        Friend Sub New(name As String)
            Me.Name = name
        End Sub

        Public ReadOnly Property Name As String

        Public ReadOnly Property Count As Integer
            Get
                Return Images.Count
            End Get
        End Property

        Default Public ReadOnly Property Item(index As Integer) As IconImage
            Get
                Return Images(index)
            End Get
        End Property

        ''' <summary>
        ''' Replaces the images with image drawn at 16, 24, 32, 48, 64 and 128 pixels, 32bppArgb.
        ''' </summary>
        Public Sub CreateFrom(image As Image)
            Images.Clear()
            For Each side As Integer In {16, 24, 32, 48, 64, 128}
                Images.Add(New IconImage(image, New Size(side, side)))
            Next
        End Sub

        ''' <summary>
        ''' Adds image at its own size as a 32bppArgb entry.
        ''' </summary>
        Public Function Add(image As Image) As IconImage
            Dim entry As New IconImage(image, image.Size)
            Images.Add(entry)
            Return entry
        End Function

        ''' <summary>
        ''' Writes the icon as an .ico file; the stream stays open.
        ''' </summary>
        Public Sub Save(stream As Stream)
            IconFile.Write(stream, Images, Images.ConvertAll(Function(i) i.Data()))
        End Sub

        Public Sub Save(fileName As String)
            Using fs As FileStream = File.Create(fileName)
                Save(fs)
            End Using
        End Sub

        Public Function GetEnumerator() As IEnumerator(Of IconImage) Implements IEnumerable(Of IconImage).GetEnumerator
            Return Images.GetEnumerator
        End Function

        Private Function GetEnumerator1() As IEnumerator Implements IEnumerable.GetEnumerator
            Return Images.GetEnumerator
        End Function

    End Class

End Namespace
