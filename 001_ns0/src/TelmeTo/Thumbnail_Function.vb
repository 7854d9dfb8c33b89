Namespace TelmeTo
''' <summary>
''' Previews of a folder's files for the thumbnail slots of GetSvgDetails: a 256x256 transparent
''' bitmap with the picture fitted and centred.
''' </summary>
Public Module Thumbnail_Function

    ''' <summary>
    ''' The preview of a file: the picture itself for image files, otherwise the icon the system
    ''' associates with the file.
    ''' </summary>
    Public Function GetThumbnailFromPath(ByVal _Path As String) As Image
        Dim picture As Image = Nothing
        Try
            picture = Utilities.ByteToImage(IO.File.ReadAllBytes(_Path))
        Catch
        End Try
        If picture Is Nothing Then
            Using ico As Icon = Icon.ExtractAssociatedIcon(_Path)
                picture = ico.ToBitmap
            End Using
        End If
        Return GetThumbnailFromImage(picture)
    End Function

    ''' <summary>
    ''' The preview of an image already in memory.
    ''' </summary>
    Public Function GetThumbnailFromImage(ByVal _Image As Image) As Image
        Return Utilities.ResizeImage(_Image, New Size(256, 256), True)
    End Function

End Module
End Namespace
