' Stands in for IconLib's file reading and writing (System.Drawing.IconLib), written from how the program uses it.
Namespace System.Drawing.IconLib

    ''' <summary>
    ''' Reads icons from .ico files and from the icon groups of PE (.exe, .dll, .ocx, .icl) and NE
    ''' (.icl) files, and writes .ico files.
    ''' </summary>
    Friend Module IconFile

        ' Resource types, as the "#id" names used below.
        Private Const RT_ICON As String = "#3"
        Private Const RT_GROUP_ICON As String = "#14"

        ''' <summary>
        ''' Writes an .ico file: a directory of images, then data(i), the bytes of images(i).
        ''' </summary>
        Sub Write(stream As Stream, images As IList(Of IconImage), data As IList(Of Byte()))
            Dim w As New BinaryWriter(stream)
            w.Write(0S)
            w.Write(1S)
            w.Write(CShort(images.Count))
            Dim offset As Integer = 6 + 16 * images.Count
            For i As Integer = 0 To images.Count - 1
                Dim size As Size = images(i).Size
                Dim bpp As Short = If(IconImage.IsPng(data(i)), 32S, BitConverter.ToInt16(data(i), 14))
                ' 256 is written as 0.
                w.Write(CByte(size.Width And 255))
                w.Write(CByte(size.Height And 255))
                w.Write(CByte(If(bpp < 8, 1 << bpp, 0)))
                w.Write(CByte(0))
                w.Write(1S)
                w.Write(bpp)
                w.Write(data(i).Length)
                w.Write(offset)
                offset += data(i).Length
            Next
            For Each d As Byte() In data
                w.Write(d)
            Next
            w.Flush()
        End Sub

        ''' <summary>
        ''' The icons in a file: one for an .ico file, one per icon group for a PE or NE file.
        ''' </summary>
        Function Read(fileName As String) As List(Of SingleIcon)
            Dim b As Byte() = File.ReadAllBytes(fileName)
            If b.Length >= 6 AndAlso BitConverter.ToInt16(b, 0) = 0 AndAlso BitConverter.ToInt16(b, 2) = 1 Then
                Dim icon As New SingleIcon(Path.GetFileNameWithoutExtension(fileName))
                For i As Integer = 0 To BitConverter.ToUInt16(b, 4) - 1
                    Dim e As Integer = 6 + 16 * i
                    icon.Images.Add(New IconImage(Slice(b, BitConverter.ToInt32(b, e + 12), BitConverter.ToInt32(b, e + 8))))
                Next
                Return New List(Of SingleIcon) From {icon}
            End If
            If b.Length >= 64 AndAlso b(0) = AscW("M"c) AndAlso b(1) = AscW("Z"c) Then
                Dim header As Integer = BitConverter.ToInt32(b, &H3C)
                If header + 4 <= b.Length AndAlso b(header) = AscW("P"c) AndAlso b(header + 1) = AscW("E"c) Then Return ReadPe(b, header)
                If header + 2 <= b.Length AndAlso b(header) = AscW("N"c) AndAlso b(header + 1) = AscW("E"c) Then Return ReadNe(b, header)
            End If
            Throw New InvalidDataException("Not an icon file or icon library: " & fileName)
        End Function

        ''' <summary>
        ''' The icon groups of a PE file (32 or 64 bit); pe is the offset of its "PE" signature.
        ''' </summary>
        Private Function ReadPe(b As Byte(), pe As Integer) As List(Of SingleIcon)
            Dim sections As Integer = BitConverter.ToUInt16(b, pe + 6)
            Dim opt As Integer = pe + 24
            Dim sectionTable As Integer = opt + BitConverter.ToUInt16(b, pe + 20)
            ' The data directories follow a PE32 or a PE32+ optional header; resources are the third.
            Dim directories As Integer = opt + If(BitConverter.ToUInt16(b, opt) = &H20B, 112, 96)
            Dim rsrcRva As Integer = BitConverter.ToInt32(b, directories + 2 * 8)
            Dim result As New List(Of SingleIcon)
            If rsrcRva = 0 Then Return result

            ' From an RVA to its offset in the file.
            Dim toOffset = Function(rva As Integer) As Integer
                               For s As Integer = 0 To sections - 1
                                   Dim sh As Integer = sectionTable + 40 * s
                                   Dim va As Integer = BitConverter.ToInt32(b, sh + 12)
                                   Dim extent As Integer = Math.Max(BitConverter.ToInt32(b, sh + 8), BitConverter.ToInt32(b, sh + 16))
                                   If rva >= va AndAlso rva < va + extent Then Return rva - va + BitConverter.ToInt32(b, sh + 20)
                               Next
                               Throw New InvalidDataException("Resource outside the sections.")
                           End Function
            Dim root As Integer = toOffset(rsrcRva)

            ' The resources of one type by name, each in its first language.
            Dim ofType = Function(wanted As String) As List(Of KeyValuePair(Of String, Byte()))
                             Dim list As New List(Of KeyValuePair(Of String, Byte()))
                             For Each t In PeEntries(b, root, root)
                                 If t.Key <> wanted Then Continue For
                                 For Each n In PeEntries(b, root, t.Value)
                                     Dim lang As Integer = PeEntries(b, root, n.Value)(0).Value
                                     Dim data As Byte() = Slice(b, toOffset(BitConverter.ToInt32(b, lang)), BitConverter.ToInt32(b, lang + 4))
                                     list.Add(New KeyValuePair(Of String, Byte())(n.Key, data))
                                 Next
                             Next
                             Return list
                         End Function

            Dim icons As New Dictionary(Of String, Byte())
            For Each i In ofType(RT_ICON)
                icons(i.Key) = i.Value
            Next
            For Each g In ofType(RT_GROUP_ICON)
                result.Add(FromGroup(g.Key, g.Value, icons))
            Next
            Return result
        End Function

        ''' <summary>
        ''' The entries of a PE resource directory: name ("#id" or the string) and the offset each
        ''' points at (a directory or a data entry).
        ''' </summary>
        Private Function PeEntries(b As Byte(), root As Integer, directory As Integer) As List(Of KeyValuePair(Of String, Integer))
            Dim list As New List(Of KeyValuePair(Of String, Integer))
            Dim count As Integer = CInt(BitConverter.ToUInt16(b, directory + 12)) + BitConverter.ToUInt16(b, directory + 14)
            For i As Integer = 0 To count - 1
                Dim e As Integer = directory + 16 + 8 * i
                Dim name As UInteger = BitConverter.ToUInt32(b, e)
                Dim key As String
                If (name And &H80000000UI) <> 0 Then
                    Dim s As Integer = root + CInt(name And &H7FFFFFFFUI)
                    key = System.Text.Encoding.Unicode.GetString(b, s + 2, 2 * BitConverter.ToUInt16(b, s))
                Else
                    key = "#" & name
                End If
                list.Add(New KeyValuePair(Of String, Integer)(key, root + CInt(BitConverter.ToUInt32(b, e + 4) And &H7FFFFFFFUI)))
            Next
            Return list
        End Function

        ''' <summary>
        ''' The icon groups of an NE file (a 16-bit icon library); ne is the offset of its "NE".
        ''' </summary>
        Private Function ReadNe(b As Byte(), ne As Integer) As List(Of SingleIcon)
            Dim table As Integer = ne + BitConverter.ToUInt16(b, ne + &H24)
            Dim shift As Integer = BitConverter.ToUInt16(b, table)
            Dim icons As New Dictionary(Of String, Byte())
            Dim groups As New List(Of KeyValuePair(Of String, Byte()))
            Dim p As Integer = table + 2
            Do
                Dim resType As Integer = BitConverter.ToUInt16(b, p)
                If resType = 0 Then Exit Do
                Dim count As Integer = BitConverter.ToUInt16(b, p + 2)
                p += 8
                For i As Integer = 0 To count - 1
                    Dim data As Byte() = Slice(b, CInt(BitConverter.ToUInt16(b, p)) << shift, CInt(BitConverter.ToUInt16(b, p + 2)) << shift)
                    ' An id with the high bit set is a number, else the offset of a length-prefixed name.
                    Dim id As Integer = BitConverter.ToUInt16(b, p + 6)
                    Dim name As String = If((id And &H8000) <> 0, "#" & (id And &H7FFF), System.Text.Encoding.ASCII.GetString(b, table + id + 1, b(table + id)))
                    If resType = &H8003 Then icons(name) = data
                    If resType = &H800E Then groups.Add(New KeyValuePair(Of String, Byte())(name, data))
                    p += 12
                Next
            Loop
            Return groups.ConvertAll(Function(g) FromGroup(g.Key, g.Value, icons))
        End Function

        ''' <summary>
        ''' An icon from a group resource (a directory whose entries name RT_ICON ids) and the
        ''' RT_ICON resources by name.
        ''' </summary>
        Private Function FromGroup(name As String, group As Byte(), icons As Dictionary(Of String, Byte())) As SingleIcon
            Dim icon As New SingleIcon(name)
            For i As Integer = 0 To BitConverter.ToUInt16(group, 4) - 1
                Dim e As Integer = 6 + 14 * i
                Dim raw As Byte() = Nothing
                If icons.TryGetValue("#" & BitConverter.ToUInt16(group, e + 12), raw) Then
                    ' NE resources are padded to their alignment; the group gives the true length.
                    icon.Images.Add(New IconImage(Slice(raw, 0, Math.Min(raw.Length, BitConverter.ToInt32(group, e + 8)))))
                End If
            Next
            Return icon
        End Function

        ''' <summary>
        ''' length bytes of b from offset, fewer if b ends first.
        ''' </summary>
        Private Function Slice(b As Byte(), offset As Integer, length As Integer) As Byte()
            Dim part(Math.Min(length, b.Length - offset) - 1) As Byte
            Array.Copy(b, offset, part, 0, part.Length)
            Return part
        End Function

    End Module

End Namespace
