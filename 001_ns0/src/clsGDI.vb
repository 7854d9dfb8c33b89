' Draws icon layers into bitmaps and lists files while skipping hidden entries. ConvertSVGToPng
' stacks five layers onto one square bitmap and recolours the two layers that go through
' Conversions. The private helpers test folders for visible entries, warp an image onto a 512×512
' canvas with FreeTransform, and filter file lists. GetLastModifiedFiles orders the visible files
' by last write time.
Imports TelvaLin

Module GdiTools
    ''' <summary>
    ''' Draws layers 0 to 4 in order, each over the last, onto a size × size bitmap. Layer_1 takes
    ''' backColor and Layer_3 takes frontColor.
    ''' </summary>
    Function ConvertSVGToPng(ByVal svgDetails As GetSvgDetails, ByVal frontColor As Color, ByVal backColor As Color, ByVal size As Integer)
        Try
            Dim image As New Bitmap(size, size)
            Dim gfx As Graphics = Graphics.FromImage(image)
            ' When the two colours match and there is exactly one variable, backColor is replaced.
            ' For example, front = back = red with DefaultBackColor white makes backColor white,
            ' so the later checks choose VariablesBack.
            If frontColor = backColor Then
                If svgDetails.Variables.Count = 1 Then
                    backColor = svgDetails.DefaultBackColor
                End If
            End If
            With svgDetails
                ' Layers 0, 2 and 4 are read from a 512×512 source rectangle and scaled to size;
                ' for size 256 they are drawn at half scale.
                If .Layer_0 IsNot Nothing Then
                    gfx.DrawImage(.Layer_0, New Rectangle(0, 0, size, size), New Rectangle(0, 0, 512, 512), GraphicsUnit.Pixel)
                End If

                If backColor <> frontColor Then
                    ' ConvertSvgPng already renders at size, so the result is drawn at 0,0 without
                    ' further scaling.
                    gfx.DrawImage(Conversions.ConvertSvgPng(Conversions.ApplyColor(.Layer_1, backColor, .VariablesBack), size), 0, 0)
                Else
                    gfx.DrawImage(Conversions.ConvertSvgPng(Conversions.ApplyColor(.Layer_1, backColor, .Variables), size), 0, 0)
                End If

                If .Layer_2 IsNot Nothing Then
                    gfx.DrawImage(.Layer_2, New Rectangle(0, 0, size, size), New Rectangle(0, 0, 512, 512), GraphicsUnit.Pixel)
                End If
                If backColor <> frontColor Then
                    gfx.DrawImage(Conversions.ConvertSvgPng(Conversions.ApplyColor(svgDetails.Layer_3, frontColor, svgDetails.VariablesBack), size), 0, 0)
                Else
                    gfx.DrawImage(Conversions.ConvertSvgPng(Conversions.ApplyColor(.Layer_3, frontColor, .Variables), size), 0, 0)
                End If

                If .Layer_4 IsNot Nothing Then
                    gfx.DrawImage(.Layer_4, New Rectangle(0, 0, size, size), New Rectangle(0, 0, 512, 512), GraphicsUnit.Pixel)
                End If
            End With

            gfx.Dispose()
            Return image
        Catch
            Return Nothing
        End Try
    End Function
#Region "Project"
    ''' <summary>
    ''' True as soon as one subdirectory's attribute text lacks "Hidden"; an empty folder gives
    ''' False.
    ''' </summary>
    Private Function FolderExists(ByVal folderPath As String) As Boolean
        For Each directory As String In FileIO.FileSystem.GetDirectories(folderPath)

            ' Attributes.ToString lists flag names, for example "Hidden, Directory", and the match
            ' on "Hidden" is case-sensitive.
            If Not FileIO.FileSystem.GetDirectoryInfo(directory).Attributes.ToString.Contains("Hidden") Then
                Return True
            End If

        Next
        Return False
    End Function
    Private Function FileExists(ByVal folderPath As String) As Boolean
        For Each _file As String In FileIO.FileSystem.GetFiles(folderPath)

            If Not FileIO.FileSystem.GetFileInfo(_file).Attributes.ToString.Contains("Hidden") Then
                Return True
            End If

        Next
        Return False
    End Function
    Private Function Merge_Free(ByVal sourceImage As Image, ByVal _Trans As System.Collections.Generic.List(Of PointF)) As Image
        Dim img_Output As Bitmap = New Bitmap(512, 512)
        Dim Graph As Graphics = Graphics.FromImage(img_Output)
        ' The work is done on a copy, so sourceImage itself is not disposed at the end.
        Dim img_back As Image = New Bitmap(sourceImage)

        Dim f As New FreeTransform
        f.Bitmap = img_back
        f.FourCorners = _Trans.ToArray
        ' The transformed image is drawn with its top-left corner at the first point of
        ' FourCorners, on a fixed 512×512 canvas.
        Dim _Location As PointF = f.FourCorners(0)
        img_back = f.Bitmap
        Graph.DrawImage(img_back, _Location)


        Graph.Dispose()
        img_back.Dispose()
        Return img_Output
    End Function
    Private Function Merge_FreeLayer(ByVal imagePath As String, ByVal _Trans As System.Collections.Generic.List(Of PointF)) As Image
        Dim img_Output As Bitmap = New Bitmap(512, 512)
        Dim Graph As Graphics = Graphics.FromImage(img_Output)
        Dim img_back As Image = Utilities.ByteToImage(IO.File.ReadAllBytes(imagePath))

        Dim f As New FreeTransform
        f.Bitmap = img_back
        f.FourCorners = _Trans.ToArray
        Dim _Location As PointF = f.FourCorners(0)
        img_back = f.Bitmap
        Graph.DrawImage(img_back, _Location)


        Graph.Dispose()
        img_back.Dispose()
        Return img_Output
    End Function
    ''' <summary>
    ''' Returns the non-hidden files in the order GetFiles yields them. This check lowercases the
    ''' attribute text first.
    ''' </summary>
    Private Function SortByLastModifiedfiles(ByVal folderPath As String) As System.Collections.Generic.List(Of String)
        Dim stringArrayCollection As System.Collections.ObjectModel.ReadOnlyCollection(Of String) = FileIO.FileSystem.GetFiles(folderPath)
        Dim list As System.Collections.Generic.List(Of String) = New System.Collections.Generic.List(Of String)
        For i As Integer = 0 To stringArrayCollection.Count - 1

            If Not FileIO.FileSystem.GetFileInfo(stringArrayCollection.Item(i)).Attributes.ToString.ToLower.Contains("hidden") Then
                list.Add(stringArrayCollection.Item(i))
            End If

        Next
        Return list
    End Function
#End Region
End Module
Namespace TelvaLin
Public Module LastModiledFiles
    Public Function GetLastModifiedFiles(ByVal _Path As String) As System.Collections.Generic.List(Of String)
        Dim stringArrayCollection As System.Collections.ObjectModel.ReadOnlyCollection(Of String) = FileIO.FileSystem.GetFiles(_Path)
        Dim list As System.Collections.Generic.List(Of String) = New System.Collections.Generic.List(Of String)
        For i As Integer = 0 To stringArrayCollection.Count - 1

            If Not FileIO.FileSystem.GetFileInfo(stringArrayCollection.Item(i)).Attributes.ToString.Contains("Hidden") Then
                list.Add(stringArrayCollection.Item(i))
            End If

        Next
        ' Zero or one visible files are returned as filtered, without sorting.
        If list.Count > 1 Then
            Dim _Table As New DataTable
            _Table.Columns.Add("clmFile", Type.GetType("System.String"))
            _Table.Columns.Add("clmDate", Type.GetType("System.DateTime"))
            For i As Integer = 0 To list.Count - 1
                _Table.Rows.Add(list.Item(i), FileIO.FileSystem.GetFileInfo(list.Item(i)).LastWriteTime)

            Next
            _Table.DefaultView.Sort = "clmDate Desc"
            list.Clear()
            ' ToTable builds the sorted copy again on every pass; rows come out newest first.
            For i As Integer = 0 To _Table.DefaultView.ToTable.Rows.Count - 1

                list.Add(_Table.DefaultView.ToTable.Rows(i)("clmFile"))
            Next

            ' Returns the second-newest file, then the newest. With a at 10:00, b at 11:00 and c
            ' at 12:00, the sorted list is c, b, a and the result is b, c.
            Dim returnlist As New System.Collections.Generic.List(Of String)
            returnlist.Add(list(1))
            returnlist.Add(list(0))

            Return returnlist
        Else
            Return list

        End If
    End Function
End Module
End Namespace
