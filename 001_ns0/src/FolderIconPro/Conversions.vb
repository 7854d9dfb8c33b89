Namespace FolderIconPro

''' <summary>
''' Colour, SVG and image conversion helpers plus the folder icon writer. The module holds no fields
''' and works only on its arguments and the file system.
''' </summary>
Public Module Conversions

    ''' <summary>
    ''' Convert a HEX string eg: #B021AC to a Color
    ''' </summary>
    ''' <param name="hexColor">HEX color string</param>
    Public Function ConvertHexToColor(ByVal hexColor As String) As Color

        If hexColor Is String.Empty Then

            Return Color.Empty

        Else

            ' At least one character must remain after trimming, since position 0 is read. A
            ' leading # is dropped and short values are left-padded with zeros: "F0" becomes
            ' "0000F0", i.e. (0, 0, 240). Only the first six digits are read, so an eight-digit
            ' value never supplies alpha.
            hexColor = hexColor.Trim

            If hexColor(0) = "#" Then hexColor = hexColor.Substring(1)

            If hexColor.Length < 6 Then hexColor = "000000".Substring(0, 6 - hexColor.Length) & hexColor

            Return Color.FromArgb(CInt("&h" & hexColor.Substring(0, 2)), CInt("&h" & hexColor.Substring(2, 2)), CInt("&h" & hexColor.Substring(4, 2)))

        End If

    End Function

    ''' <summary>
    ''' Expects "R;G;B", e.g. "0;247;230", each part 0 to 255, converted to Integer implicitly.
    ''' Fewer than three parts throws; an empty or Nothing string returns Transparent.
    ''' </summary>
    Public Function ConvertRgbStringToColor(ByVal _Color As String) As Color

        If _Color <> "" Then

            Dim RGB() As String = _Color.Split(";")

            Return Color.FromArgb(RGB(0).Trim, RGB(1).Trim, RGB(2).Trim)

        End If

        Return Color.Transparent

    End Function

    ''' <summary>
    ''' Convert RGB string eg 10;20;20 to HEX eg: #B021AC
    ''' </summary>
    ''' <param name="_Color">String color Ex: 0;247;230</param>
    Public Function ConvertRgbStringToHex(ByVal _Color As String) As String

        ' For an empty string this yields "#FFFFFF", because Color.Transparent stores R, G and B
        ' as 255.
        Dim _col As Color = ConvertRgbStringToColor(_Color)

        Return String.Format("#{0:X2}{1:X2}{2:X2}", _col.R, _col.G, _col.B) ' # 000000

    End Function

    ''' <summary>
    ''' Convert a Color to HEX eg: #B021AC
    ''' </summary>
    ''' <param name="_Color">Color expression</param>
    Public Function ConvertColorToHex(ByVal _Color As Color) As String

        ' Alpha is dropped and each channel becomes two uppercase hex digits, e.g. (176, 33, 172)
        ' gives "#B021AC".
        Return String.Format("#{0:X2}{1:X2}{2:X2}", _Color.R, _Color.G, _Color.B) ' # 000000

    End Function


    ''' <summary>
    ''' Convert a Svg file to PNG.
    ''' </summary>
    Public Function ConvertSvgPng(ByVal _Svg As String, ByVal _size As Size) As Image

        ' Draws at exactly _size regardless of the artwork's ratio. Exceptions propagate, unlike
        ' in the Integer overload.
        Dim svgDocument As Svg.SvgDocument = Svg.SvgDocument.FromSvg(Of Svg.SvgDocument)(_Svg)
        Return svgDocument.Draw(_size.Width, _size.Height)

    End Function

    ''' <summary>
    ''' Convert a Svg file to PNG.
    ''' </summary>
    Public Function ConvertSvgPng(_Svg As String, ByVal _size As Integer) As Image

        Try

            Dim svgDocument As Svg.SvgDocument = Svg.SvgDocument.FromSvg(Of Svg.SvgDocument)(_Svg)
            Dim fragSize = svgDocument.GetDimensions()
            ' ToSize drops fractions, so 100.4 x 100.8 counts as square and is drawn at _size x
            ' _size.
            Dim fragSizeAux = fragSize.ToSize
            If fragSizeAux.Width <> fragSizeAux.Height Then
                Dim bitAuxW As Integer = fragSizeAux.Width
                Dim bitAuxH As Integer = fragSizeAux.Height
                If bitAuxW > bitAuxH Then
                    bitAuxW = _size
                    ' The longer side becomes _size and the other keeps the ratio. 300x100 at 16
                    ' gives 16x5, since 1600/300 = 5.33 is rounded on assignment.
                    bitAuxH = (bitAuxH * _size) / fragSizeAux.Width
                Else
                    bitAuxH = _size
                    bitAuxW = (bitAuxW * _size) / fragSizeAux.Height
                End If
                Return svgDocument.Draw(bitAuxW, bitAuxH)
            End If
            Return svgDocument.Draw(_size, _size)

        Catch ex As Exception
            ' Any parse or render failure returns Nothing, so callers must check before using the
            ' image.
            Return Nothing
        End Try

    End Function


    ''' <summary>
    ''' Pads to a square on the longer side, centring the image on a new Bitmap that starts fully
    ''' transparent. 100x60 becomes 100x100 drawn at y = 20; an odd difference gives a half-pixel
    ''' offset, e.g. 7 gives 3.5. A square input is returned as the same instance, not a copy.
    ''' </summary>
    Public Function AlignImageForIcon(ByVal _SvgFile As Image) As Image

        'Align image for the icon
        If _SvgFile.Width < _SvgFile.Height Then

            Dim aux As New Bitmap(_SvgFile.Height, _SvgFile.Height) 'To convert to a square

            'create a Graphics object to draw on the picture
            Dim svgGA As Graphics = Graphics.FromImage(aux)

            'Get difference from width and Height
            Dim width_result = (_SvgFile.Height - _SvgFile.Width) / 2

            'draw our picture on the square
            svgGA.DrawImage(_SvgFile, New RectangleF(width_result, 0, _SvgFile.Width, _SvgFile.Height), New RectangleF(0, 0, _SvgFile.Width, _SvgFile.Height), GraphicsUnit.Pixel)
            svgGA.Dispose()

            'overwriting our original _SvgFile Image with our aux Image.
            _SvgFile = aux

        ElseIf _SvgFile.Width > _SvgFile.Height Then

            Dim aux As New Bitmap(_SvgFile.Width, _SvgFile.Width) 'To convert to a square

            'create a Graphics object to draw on the picture
            Dim svgGA As Graphics = Graphics.FromImage(aux)

            'Get difference from width and Height
            Dim height_result = (_SvgFile.Width - _SvgFile.Height) / 2

            'draw our picture on the square
            svgGA.DrawImage(_SvgFile, New RectangleF(0, height_result, _SvgFile.Width, _SvgFile.Height), New RectangleF(0, 0, _SvgFile.Width, _SvgFile.Height), GraphicsUnit.Pixel)
            svgGA.Dispose()

            'overwriting our original _SvgFile Image with our aux Image.
            _SvgFile = aux

        End If

        Return _SvgFile

    End Function


    Public Function AlignImageForIcon(ByVal _SvgFile As Image, ByVal _size As Size) As Image

        'Align image for the icon
        If _SvgFile.Width < _SvgFile.Height Then

            Dim aux As New Bitmap(_SvgFile.Height, _SvgFile.Height) 'To convert to a square
            'create a Graphics object to draw on the picture
            Dim svgGA As Graphics = Graphics.FromImage(aux)
            'Get difference from width and Height
            Dim width_result = (_SvgFile.Height - _SvgFile.Width) / 2
            'draw our picture on the square
            svgGA.DrawImage(_SvgFile, New RectangleF(width_result, 0, _SvgFile.Width, _SvgFile.Height), New RectangleF(0, 0, _SvgFile.Width, _SvgFile.Height), GraphicsUnit.Pixel)
            'overwriting our original _SvgFile Image with our aux Image.
            _SvgFile = aux
            aux = New Bitmap(_size.Width, _size.Height)
            svgGA = Graphics.FromImage(aux)
            svgGA.DrawImage(_SvgFile, 0, 0, _size.Width, _size.Height)
            _SvgFile.Dispose()
            _SvgFile = aux

        ElseIf _SvgFile.Width > _SvgFile.Height Then

            Dim aux As New Bitmap(_SvgFile.Width, _SvgFile.Width) 'To convert to a square
            'create a Graphics object to draw on the picture
            Dim svgGA As Graphics = Graphics.FromImage(aux)
            'Get difference from width and Height
            Dim height_result = (_SvgFile.Width - _SvgFile.Height) / 2
            'draw our picture on the square
            svgGA.DrawImage(_SvgFile, New RectangleF(0, height_result, _SvgFile.Width, _SvgFile.Height), New RectangleF(0, 0, _SvgFile.Width, _SvgFile.Height), GraphicsUnit.Pixel)
            'overwriting our original _SvgFile Image with our aux Image.
            _SvgFile = aux
            aux = New Bitmap(_size.Width, _size.Height)
            svgGA = Graphics.FromImage(aux)
            svgGA.DrawImage(_SvgFile, 0, 0, _size.Width, _size.Height)
            _SvgFile.Dispose()
            _SvgFile = aux

        End If

        Return _SvgFile

    End Function

    ''' <summary>
    ''' Convert a Svg file to icon using the default SVG size
    ''' </summary>
    ''' <param name="_SvgFile">Svg file string</param>
    Public Function ConvertSvgIcon(ByVal _SvgFile As String, Optional ByVal _Align As Boolean = False) As IconLib.MultiIcon

        ' Each size is rendered from the vector source rather than scaled from one bitmap. A
        ' failing render throws here, because this overload has no Try.
        Dim png16 As Image = ConvertSvgPng(_SvgFile, New Size(16, 16))
        Dim png24 As Image = ConvertSvgPng(_SvgFile, New Size(24, 24))
        Dim png32 As Image = ConvertSvgPng(_SvgFile, New Size(32, 32))
        Dim png48 As Image = ConvertSvgPng(_SvgFile, New Size(48, 48))
        Dim png64 As Image = ConvertSvgPng(_SvgFile, New Size(64, 64))
        Dim png128 As Image = ConvertSvgPng(_SvgFile, New Size(128, 128))
        Dim png256 As Image = ConvertSvgPng(_SvgFile, New Size(256, 256))

        If _Align Then
            png16 = AlignImageForIcon(png16)
            png24 = AlignImageForIcon(png24)
            png32 = AlignImageForIcon(png32)
            png48 = AlignImageForIcon(png48)
            png64 = AlignImageForIcon(png64)
            png128 = AlignImageForIcon(png128)
            png256 = AlignImageForIcon(png256)
        End If

        'Icon
        Dim MultiFile As New IconLib.MultiIcon
        MultiFile.Add("TempIcon")

        ' The entries are built from the 128 image and the 256 image is added as is. The loop then
        ' swaps each 24 or 32 bpp entry of a listed height for the render of that size, keeping
        ' its mask. Entries of other bit depths keep what CreateFrom made.
        MultiFile(0).CreateFrom(png128)
        With MultiFile(0)
            .Add(png256)
        End With

        For ix As Integer = 0 To MultiFile(0).Count - 1

            'Convert only (24bppRgb - 32bppRgb - 32bppArgb) The other formats is unsupported.
            If MultiFile(0)(ix).PixelFormat = Imaging.PixelFormat.Format24bppRgb Or MultiFile(0)(ix).PixelFormat = Imaging.PixelFormat.Format32bppRgb Or MultiFile(0)(ix).PixelFormat = Imaging.PixelFormat.Format32bppArgb Then

                Select Case MultiFile(0)(ix).Size.Height

                    Case 16

                        MultiFile(0)(ix).Set(png16, MultiFile(0)(ix).Mask, Color.Transparent)

                    Case 24

                        MultiFile(0)(ix).Set(png24, MultiFile(0)(ix).Mask, Color.Transparent)

                    Case 32

                        MultiFile(0)(ix).Set(png32, MultiFile(0)(ix).Mask, Color.Transparent)

                    Case 48

                        MultiFile(0)(ix).Set(png48, MultiFile(0)(ix).Mask, Color.Transparent)

                    Case 64

                        MultiFile(0)(ix).Set(png64, MultiFile(0)(ix).Mask, Color.Transparent)

                    Case 128

                        MultiFile(0)(ix).Set(png128, MultiFile(0)(ix).Mask, Color.Transparent)

                End Select

            End If

        Next

        ' The renders are disposed after the last Set, so nothing after this point may use them.
        png128.Dispose()
        png16.Dispose()
        png24.Dispose()
        png256.Dispose()
        png32.Dispose()
        png48.Dispose()
        png64.Dispose()

        Return MultiFile

    End Function


    ''' <summary>
    ''' Squares the input first with the same centring as AlignImageForIcon, so each fixed square
    ''' size starts from a square source. An already square input is resized directly and is not
    ''' disposed here.
    ''' </summary>
    Public Function ConvertImgIcon(ByVal img As Image) As IconLib.MultiIcon
        Dim imgIcon As Image = img
        If (imgIcon.Width < imgIcon.Height) Then
            Dim aux As New Bitmap(imgIcon.Height, imgIcon.Height) 'To convert to a square
            'create a Graphics object to draw on the picture
            Dim svgGA As Graphics = Graphics.FromImage(aux)
            'Get difference from width and Height
            Dim width_result = (imgIcon.Height - imgIcon.Width) / 2
            'draw our picture on the square
            svgGA.DrawImage(imgIcon, New RectangleF(width_result, 0, imgIcon.Width, imgIcon.Height), New RectangleF(0, 0, imgIcon.Width, imgIcon.Height), GraphicsUnit.Pixel)
            svgGA.Dispose()
            'overwriting our original imgIcon Image with our aux Image.
            imgIcon = aux
        ElseIf (imgIcon.Width > imgIcon.Height) Then
            Dim aux As New Bitmap(imgIcon.Width, imgIcon.Width) 'To convert to a square
            'create a Graphics object to draw on the picture
            Dim svgGA As Graphics = Graphics.FromImage(aux)
            'Get difference from width and Height
            Dim height_result = (imgIcon.Width - imgIcon.Height) / 2
            'draw our picture on the square
            svgGA.DrawImage(imgIcon, New RectangleF(0, height_result, imgIcon.Width, imgIcon.Height), New RectangleF(0, 0, imgIcon.Width, imgIcon.Height), GraphicsUnit.Pixel)
            svgGA.Dispose()
            'overwriting our original imgIcon Image with our aux Image.
            imgIcon = aux
        End If

        Dim png16 As Image = Utilities.ResizeImage(imgIcon, New Size(16, 16), True)
        Dim png24 As Image = Utilities.ResizeImage(imgIcon, New Size(24, 24), True)
        Dim png32 As Image = Utilities.ResizeImage(imgIcon, New Size(32, 32), True)
        Dim png48 As Image = Utilities.ResizeImage(imgIcon, New Size(48, 48), True)
        Dim png64 As Image = Utilities.ResizeImage(imgIcon, New Size(64, 64), True)
        Dim png128 As Image = Utilities.ResizeImage(imgIcon, New Size(128, 128), True)
        Dim png256 As Image = Utilities.ResizeImage(imgIcon, New Size(256, 256), True)
        ' The padded square made above is this function's own.
        If imgIcon IsNot img Then imgIcon.Dispose()

        'Icon
        Dim MultiFile As New IconLib.MultiIcon
        MultiFile.Add("TempIcon")

        MultiFile(0).CreateFrom(png128)
        With MultiFile(0)
            .Add(png256)
        End With

        For ix As Integer = 0 To MultiFile(0).Count - 1

            'Convert only (24bppRgb - 32bppRgb - 32bppArgb) The other formats is unsupported.
            If MultiFile(0)(ix).PixelFormat = Imaging.PixelFormat.Format24bppRgb Or MultiFile(0)(ix).PixelFormat = Imaging.PixelFormat.Format32bppRgb Or MultiFile(0)(ix).PixelFormat = Imaging.PixelFormat.Format32bppArgb Then

                Select Case MultiFile(0)(ix).Size.Height

                    Case 16

                        MultiFile(0)(ix).Set(png16, MultiFile(0)(ix).Mask, Color.Transparent)

                    Case 24

                        MultiFile(0)(ix).Set(png24, MultiFile(0)(ix).Mask, Color.Transparent)

                    Case 32

                        MultiFile(0)(ix).Set(png32, MultiFile(0)(ix).Mask, Color.Transparent)

                    Case 48

                        MultiFile(0)(ix).Set(png48, MultiFile(0)(ix).Mask, Color.Transparent)

                    Case 64

                        MultiFile(0)(ix).Set(png64, MultiFile(0)(ix).Mask, Color.Transparent)

                    Case 128

                        MultiFile(0)(ix).Set(png128, MultiFile(0)(ix).Mask, Color.Transparent)

                End Select

            End If

        Next

        png128.Dispose()
        png16.Dispose()
        png24.Dispose()
        png256.Dispose()
        png32.Dispose()
        png48.Dispose()
        png64.Dispose()

        Return MultiFile

    End Function
    ''' <summary>
    ''' Convert icon to byte array
    ''' </summary>
    Public Function ConvertIconByte(ByVal Icon As IconLib.SingleIcon) As Byte()

        Dim ms As New System.IO.MemoryStream

        Icon.Save(ms)

        Return ms.ToArray

    End Function
    ''' <summary>
    ''' Change icon of folder
    ''' </summary>
    ''' <param name="_Path">Folder path</param>
    ''' <param name="_Icon">Icon string</param>
    ''' <param name="_Refresh">Inform if need refresh windows explorer</param>
    Public Function ChangeFolderIcon(_Path As String, _Icon As String, _Refresh As Boolean, _Delete As Boolean) As ChangeResults

        ' Every exception becomes AccessDenied, including a missing folder or a failing Explorer
        ' refresh. That refresh runs after the icon and ini are already written.
        Try
            'Remove current icon
            RemoveCurrentIcon(_Path, False)

            'Set desktop.ini file location
            Dim ini_file As String = _Path & Chr(92) & "desktop.ini"

            'Create icon name from the current time
            Dim iconName As String = DateAndTime.Now.ToString("yyyy_MM_dd_HH_mm_ss") & ".ico"


            Dim sb As New System.Text.StringBuilder

            With sb

                .AppendLine("[.ShellClassInfo]")
                ' RemoveCurrentIcon finds the icon to delete by parsing this exact
                ' "IconResource=<name>,0" form, so changing it changes what a later removal
                ' deletes.
                .AppendLine("IconResource=" & iconName & ",0")
                .AppendLine()
                .AppendLine("[ViewState]")
                .AppendLine("Mode=")
                .AppendLine("Vid=")
                .AppendLine("FolderType=Generic")
                .AppendLine()

                'Put icon on the folder
                Dim IconByte() As Byte = Microsoft.VisualBasic.FileIO.FileSystem.ReadAllBytes(_Icon)
                Microsoft.VisualBasic.FileIO.FileSystem.WriteAllBytes(_Path & "\" & iconName, IconByte, False)


                'Create ini file
                Microsoft.VisualBasic.FileIO.FileSystem.WriteAllText(ini_file, sb.ToString, False, System.Text.Encoding.Default)

            End With

            ' Attributes are applied only after both files exist. ReadOnly, Hidden and System are
            ' passed together because each call replaces all earlier flags.
            ChangeFileAttribute(_Path & Chr(92) & iconName, IO.FileAttributes.ReadOnly Or IO.FileAttributes.Hidden Or IO.FileAttributes.System)
            ChangeFileAttribute(ini_file, IO.FileAttributes.ReadOnly Or IO.FileAttributes.Hidden Or IO.FileAttributes.System)

            ' Explorer reads desktop.ini only for folders marked ReadOnly or System. This call
            ' replaces all folder attributes, so any Hidden flag the folder had is cleared.
            ChangeFolderAttribute(_Path, IO.FileAttributes.ReadOnly Or IO.FileAttributes.Directory)

            If _Refresh Then

                RefreshWindows()

            End If
            ' The source file is deleted last, only after every step above succeeded; on any
            ' exception it is kept.
            If _Delete Then
                Microsoft.VisualBasic.FileIO.FileSystem.DeleteFile(
                _Icon,
                        Microsoft.VisualBasic.FileIO.UIOption.OnlyErrorDialogs,
                        Microsoft.VisualBasic.FileIO.RecycleOption.DeletePermanently)
            End If
            'Success
            Return ChangeResults.IconChanged

        Catch

            'Denied exception
            Return ChangeResults.AccessDenied

        End Try

    End Function


    ''' <summary>
    ''' Change the icon of a folder
    ''' </summary>
    ''' <param name="_Path">Path of folder</param>
    ''' <param name="_Icon">Multi-Icon - Required icons</param>
    ''' <param name="_Refresh">Indicates if needs to refresh the windows explorer folders view</param>
    Public Function ChangeFolderIcon(_Path As String, _Icon As IconLib.MultiIcon, _Refresh As Boolean, _pack As String, _Code_1 As String, _Code_2 As String) As ChangeResults

        ' Only the first SingleIcon of _Icon is saved into the folder.
        Try
            'Remove current icon
            RemoveCurrentIcon(_Path, False)

            'Set desktop.ini file location
            Dim ini_file As String = _Path & Chr(92) & "desktop.ini"

            'Create icon name from the current time
            Dim iconName As String = DateAndTime.Now.ToString("yyyy_MM_dd_HH_mm_ss") & ".ico"


            Dim sb As New System.Text.StringBuilder

            With sb

                ' Clears ReadOnly, Hidden and System on the folder before anything is written.
                ' ReadOnly alone is set again once the icon is saved.
                ChangeFolderAttribute(_Path, IO.FileAttributes.Directory)

                'Put icon on the folder
                _Icon(0).Save(_Path & Chr(92) & iconName)

                'Create ini file
                Microsoft.VisualBasic.FileIO.FileSystem.WriteAllText(ini_file, sb.ToString, False, System.Text.Encoding.Default)

                ChangeFileAttribute(_Path & Chr(92) & iconName, IO.FileAttributes.Hidden Or IO.FileAttributes.System)

                ChangeFolderAttribute(_Path, IO.FileAttributes.ReadOnly)


                'Build ini content
                .AppendLine("[.ShellClassInfo]")
                .AppendLine("IconResource=" & iconName & ",0")
                .AppendLine()
                .AppendLine("[ViewState]")
                .AppendLine("Mode=")
                .AppendLine("Vid=")
                .AppendLine("FolderType=Generic")
                ' Pack, Code_1 and Code_2 are written raw as extra keys. A value containing a line
                ' break would add further lines to the ini.
                .AppendLine("Pack=" & _pack)
                .AppendLine("Code_1=" & _Code_1)
                .AppendLine("Code_2=" & _Code_2)
                .AppendLine()

                ' The ini was just written empty, so OpenOrCreate without truncation still yields
                ' only the new content. ASCIIEncoding.Default is the system ANSI code page, the
                ' same as Encoding.Default in the other overloads.
                Dim fs As System.IO.FileStream = System.IO.File.Open(ini_file, IO.FileMode.OpenOrCreate, IO.FileAccess.ReadWrite)
                Dim bt() As Byte = System.Text.ASCIIEncoding.Default.GetBytes(.ToString())

                fs.Write(bt, 0, bt.Length)
                fs.Close()

                ChangeFileAttribute(ini_file, IO.FileAttributes.ReadOnly Or IO.FileAttributes.Hidden Or IO.FileAttributes.System)
                ChangeFileAttribute(ini_file, IO.FileAttributes.Normal)
                ChangeFileAttribute(ini_file, IO.FileAttributes.ReadOnly Or IO.FileAttributes.Hidden Or IO.FileAttributes.System)


            End With

            If _Refresh Then

                RefreshWindows()

            End If

            'Success
            Return ChangeResults.IconChanged

        Catch

            'Denied exception
            Return ChangeResults.AccessDenied

        End Try

    End Function
    ''' <summary>
    ''' Change the icon of a folder
    ''' </summary>
    ''' <param name="_Path">Path of folder</param>
    ''' <param name="_Icon">Icon file bytes</param>
    ''' <param name="_Refresh">Indicates if needs to refresh the windows explorer folders view</param>
    Public Function ChangeFolderIcon(_Path As String, _Icon As Byte(), _Refresh As Boolean, _pack As String, _Code_1 As String, _Code_2 As String) As ChangeResults

        ' Same steps as the file-path overload, but the icon bytes are given directly and no
        ' source file is deleted.
        Try
            'Remove current icon
            RemoveCurrentIcon(_Path, False)

            'Set desktop.ini file location
            Dim ini_file As String = _Path & Chr(92) & "desktop.ini"

            'Create icon name from the current time
            Dim iconName As String = DateAndTime.Now.ToString("yyyy_MM_dd_HH_mm_ss") & ".ico"


            Dim sb As New System.Text.StringBuilder

            With sb

                'Put icon on the folder
                Microsoft.VisualBasic.FileIO.FileSystem.WriteAllBytes(_Path & "\" & iconName, _Icon, False)

                'Build ini content
                .AppendLine("[.ShellClassInfo]")
                .AppendLine("IconResource=" & iconName & ",0")
                .AppendLine()
                .AppendLine("[ViewState]")
                .AppendLine("Mode=")
                .AppendLine("Vid=")
                .AppendLine("FolderType=Generic")
                .AppendLine("Pack=" & _pack)
                .AppendLine("Code_1=" & _Code_1)
                .AppendLine("Code_2=" & _Code_2)
                .AppendLine()

                'Create ini file
                Microsoft.VisualBasic.FileIO.FileSystem.WriteAllText(ini_file, sb.ToString, False, System.Text.Encoding.Default)

            End With

            ChangeFileAttribute(_Path & Chr(92) & iconName, IO.FileAttributes.ReadOnly Or IO.FileAttributes.Hidden Or IO.FileAttributes.System)
            ChangeFileAttribute(ini_file, IO.FileAttributes.ReadOnly Or IO.FileAttributes.Hidden Or IO.FileAttributes.System)

            ChangeFolderAttribute(_Path, IO.FileAttributes.ReadOnly Or IO.FileAttributes.Directory)

            If _Refresh Then

                RefreshWindows()

            End If

            'Success
            Return ChangeResults.IconChanged

        Catch

            'Denied exception
            Return ChangeResults.AccessDenied

        End Try

    End Function

    ''' <summary>
    ''' Remove existing icon on the folder
    ''' </summary>
    ''' <param name="_Path">Folder path</param>
    ''' <param name="_RefreshRequired">Inform if the function needs to refresh (icon cache)</param>
    Public Function RemoveCurrentIcon(_Path As String, _RefreshRequired As Boolean) As RemoveIconResults

        Dim ini_file As String = _Path & Chr(92) & "desktop.ini"

        ' With no desktop.ini nothing is touched, no refresh happens, and Removed is still
        ' returned. Folder attributes are never reset here.
        If Microsoft.VisualBasic.FileIO.FileSystem.FileExists(ini_file) Then

            Try

                Dim iniLines() As String = System.IO.File.ReadAllLines(ini_file)

                For i As Integer = 0 To (iniLines.Count - 1)

                    ' The key match ignores case and leading spaces. Only ",0" is stripped, so
                    ' "IconResource=a.ico,3" leaves "a.ico,3", which fails the .ico test and
                    ' deletes nothing.
                    If (iniLines(i).ToLower.Trim.StartsWith("IconResource=".ToLower)) Then

                        'Get icon name
                        Dim iconName As String = iniLines(i).ToLower.Replace("IconResource=".ToLower, "").Trim.Replace(",0", "")

                        If (iconName.ToLower.EndsWith(".ico")) Then

                            'If icon name contains a drive (:), the complete path is present; only an icon inside the folder is deleted
                            If (iconName.Contains(":" & Chr(92))) Then

                                Try

                                    If Microsoft.VisualBasic.FileIO.FileSystem.FileExists(iconName) AndAlso IO.Path.GetFullPath(iconName).StartsWith(IO.Path.GetFullPath(_Path).ToLower.TrimEnd(Chr(92)) & Chr(92)) Then

                                        Microsoft.VisualBasic.FileIO.FileSystem.DeleteFile(
                                        iconName,
                                        Microsoft.VisualBasic.FileIO.UIOption.OnlyErrorDialogs,
                                        Microsoft.VisualBasic.FileIO.RecycleOption.DeletePermanently)

                                    End If

                                Catch

                                End Try

                                Continue For

                            End If

                            'Delete icon (the relative location)
                            Try

                                If Microsoft.VisualBasic.FileIO.FileSystem.FileExists(_Path & Chr(92) & iconName) Then

                                    Microsoft.VisualBasic.FileIO.FileSystem.DeleteFile(
                                    _Path & Chr(92) & iconName,
                                    Microsoft.VisualBasic.FileIO.UIOption.OnlyErrorDialogs,
                                    Microsoft.VisualBasic.FileIO.RecycleOption.DeletePermanently)
                                End If

                            Catch

                            End Try

                        End If

                    End If

                Next

                'Remove ini
                Microsoft.VisualBasic.FileIO.FileSystem.DeleteFile(
                ini_file,
                Microsoft.VisualBasic.FileIO.UIOption.OnlyErrorDialogs,
                Microsoft.VisualBasic.FileIO.RecycleOption.DeletePermanently)

                If _RefreshRequired Then

                    RefreshWindows()

                End If

                ' Individual icon deletions may fail silently and still yield Removed. Only
                ' failing to read or delete desktop.ini, or a failing refresh, gives AccessDenied.
                Return RemoveIconResults.Removed

            Catch

                Return RemoveIconResults.AccessDenied

            End Try

        Else

            Return RemoveIconResults.Removed

        End If

    End Function

    ''' <summary>
    ''' Change the attributes of a file
    ''' </summary>
    ''' <param name="_Path">Path of the file</param>
    Public Sub ChangeFileAttribute(_Path As String, attbs As IO.FileAttributes)

        ' Assigning Attributes replaces every flag rather than adding one; Refresh reloads the
        ' cached FileInfo.
        Dim fi As System.IO.FileInfo = Microsoft.VisualBasic.FileIO.FileSystem.GetFileInfo(_Path)

        fi.Attributes = attbs
        fi.Refresh()

    End Sub

    ''' <summary>
    ''' Change the attributes of a folder
    ''' </summary>
    ''' <param name="_Path">Path of the folder</param>
    Public Sub ChangeFolderAttribute(_Path As String, attbs As IO.FileAttributes)

        ' As for files, the given flags replace all current folder attributes.
        Dim fi As System.IO.DirectoryInfo = Microsoft.VisualBasic.FileIO.FileSystem.GetDirectoryInfo(_Path)

        fi.Attributes = attbs
        fi.Refresh()

    End Sub

    ''' <summary>
    ''' Refresh windows explorer and desktop
    ''' </summary>
    Public Sub RefreshWindows()

        'Refresh icon cache on windows
        NativeMethods.SHChangeNotify(NativeMethods.ShellChangeNotifyEventId.SHCNE_ASSOCCHANGED, NativeMethods.ShellChangeNotifyFlags.SHCNF_IDLIST, IntPtr.Zero, IntPtr.Zero)

        'Refresh icon cache on windows
        NativeMethods.SHChangeNotify(NativeMethods.ShellChangeNotifyEventId.SHCNE_ASSOCCHANGED, NativeMethods.ShellChangeNotifyFlags.SHCNF_IDLIST, IntPtr.Zero, IntPtr.Zero)

        'Refresh windows explorer
        RefreshExplorer()

    End Sub

    ''' <summary>
    ''' Refresh any open windows explorer
    ''' </summary>
    Public Sub RefreshExplorer()

        'Refresh icon cache on windows
        NativeMethods.SHChangeNotify(NativeMethods.ShellChangeNotifyEventId.SHCNE_ASSOCCHANGED, NativeMethods.ShellChangeNotifyFlags.SHCNF_IDLIST, IntPtr.Zero, IntPtr.Zero)

        ' Guid for shell application object
        Dim shellGuid As New Guid("13709620-C279-11CE-A49E-444553540000")

        ' Get shell application object type
        Dim shellType As Type = System.Type.GetTypeFromCLSID(shellGuid, True)
        ' Shell.Application is created late-bound through COM; a failure here propagates to the
        ' caller.
        Dim shell As Object = Activator.CreateInstance(shellType)

        Dim ShellWindows As Object = shellType.InvokeMember("Windows", Reflection.BindingFlags.InvokeMethod, Nothing,
                                                            shell, New Object() {})

        Dim ShellWindowsType As Type = ShellWindows.GetType()
        Dim windowsCount As Object = ShellWindowsType.InvokeMember("Count", Reflection.BindingFlags.GetProperty, Nothing,
                                                                   ShellWindows, Nothing)

        If CInt(windowsCount) = 0 Then

            Exit Sub

        End If


        For i As Integer = 0 To CInt(windowsCount) - 1

            ' Per-window errors are ignored so that one closed or busy window does not stop the
            ' rest.
            Try

                ' Reference the shell window
                Dim ShellWindow As Object = ShellWindowsType.InvokeMember("Item", Reflection.BindingFlags.InvokeMethod,
                                                                          Nothing, ShellWindows, New Object() {i})
                Dim ShellWindowType As Type = ShellWindow.GetType

                ' Test for the windows explorer application instance
                Dim appName As String = DirectCast(ShellWindowType.InvokeMember("FullName", Reflection.BindingFlags.GetProperty,
                                                                     Nothing, ShellWindow, Nothing), String)

                ' Matched on the program file, which is the same on every Windows version and
                ' language; windows of other programs (Internet Explorer) are not refreshed.
                If (IO.Path.GetFileName(appName).ToLower = "explorer.exe") Then

                    ' Refresh the explorer content
                    ShellWindowType.InvokeMember("Refresh", Reflection.BindingFlags.InvokeMethod,
                                                 Nothing, ShellWindow, Nothing)


                End If

            Catch

            End Try

        Next


    End Sub

    ''' <summary>
    ''' FolderNotFound is 0, the default value of an unassigned ChangeResults. No function in this
    ''' module returns it.
    ''' </summary>
    Public Enum ChangeResults
        FolderNotFound = 0
        AccessDenied = 1
        IconChanged = 2
    End Enum

    Public Enum RemoveIconResults
        Removed = 0
        AccessDenied = 1
    End Enum

    ''' <summary>
    ''' Each entry of _Variables is either a literal to replace with the colour's hex, or
    ''' "old|r,g,b", which replaces old with the colour scaled per channel. With colour (100, 200,
    ''' 50), "#FF0000|1.5,0.5,2" becomes "#966464". Replacements run in order on the growing result,
    ''' so a later entry can match text an earlier one inserted.
    ''' </summary>
    Public Function ApplyColor(ByVal _Svg As String, ByVal _Color As Color, ByVal _Variables As String) As String

        If Not IsNothing(_Svg) Then

            ' Split receives only the first character of vbCrLf, so entries are cut at each
            ' carriage return. The line feed left at the start of the next entry is removed by the
            ' Trim calls below.
            Dim _Vars() As String = _Variables.Split(vbCrLf)

            For i As Integer = 0 To _Vars.Length - 1

                If _Vars(i).Trim <> "" Then

                    If _Vars(i).Trim.Contains("|") Then 'Used for LGBT FLAG

                        Dim _old As String = _Vars(i).Split("|")(0).Trim

                        Dim _Multiply() As String = _Vars(i).Split("|")(1).Trim.Split(",")

                        ' Multipliers must be zero or more and are parsed with the current
                        ' culture's number format. The product is rounded to even on assignment,
                        ' so 101 × 0.5 gives 50.
                        Dim _r As Integer = (_Color.R * _Multiply(0).Trim)
                        Dim _g As Integer = (_Color.G * _Multiply(1).Trim)
                        Dim _b As Integer = (_Color.B * _Multiply(2).Trim)

                        ' Only the upper bound is clamped, e.g. 200 × 1.5 = 300 becomes 255.
                        If _r > 255 Then _r = 255
                        If _g > 255 Then _g = 255
                        If _b > 255 Then _b = 255

                        Dim _new As Color = Color.FromArgb(_r, _g, _b)

                        Dim _Hex As String = ConvertColorToHex(_new)

                        _Svg = _Svg.Replace(_old, _Hex)

                    Else ' Used for ORIGINAL

                        Dim _old As String = _Vars(i).Trim

                        _Svg = _Svg.Replace(_old, ConvertColorToHex(_Color))

                    End If

                End If

            Next

            Return _Svg

        End If


        ' A Nothing SVG returns an empty string, not Nothing.
        Return ""

    End Function


    Public Function ApplyColor(ByVal _Svg As String, ByVal _Color As Color, ByVal _Variables As List(Of String)) As String

        Try

            If Not IsNothing(_Svg) Then

                For i As Integer = 0 To _Variables.Count - 1

                    If _Variables(i).Trim <> "" Then

                        If _Variables(i).Trim.Contains("|") Then 'Used for LGBT FLAG

                            Dim _old As String = _Variables(i).Split("|")(0).Trim

                            Dim _Multiply() As String = _Variables(i).Split("|")(1).Trim.Split(",")

                            Dim _r As Integer = (_Color.R * Double.Parse(_Multiply(0).Trim))
                            Dim _g As Integer = (_Color.G * Double.Parse(_Multiply(1).Trim))
                            Dim _b As Integer = (_Color.B * Double.Parse(_Multiply(2).Trim))

                            If _r > 255 Then _r = 255
                            If _g > 255 Then _g = 255
                            If _b > 255 Then _b = 255

                            Dim _new As Color = Color.FromArgb(_r, _g, _b)

                            Dim _Hex As String = ConvertColorToHex(_new)

                            _Svg = _Svg.Replace(_old, _Hex)

                        Else ' Used for ORIGINAL

                            Dim _old As String = _Variables(i).Trim

                            _Svg = _Svg.Replace(_old, ConvertColorToHex(_Color))

                        End If

                    End If

                Next

                Return _Svg

            End If

        Catch

            ' Any failure returns the SVG with the replacements done so far, so the result can be
            ' partly recoloured. A Nothing list also lands here and returns the input unchanged.
            Return _Svg

        End Try

        Return ""

    End Function

End Module

End Namespace
