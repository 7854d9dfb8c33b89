' Gets the icon Windows shows for a file path as a bitmap by calling the shell's SHGetFileInfo, at
' the default large size or the small size. Both public functions reset and refill the
' module-level shinfo and ico16, so those fields hold whatever the latest call left. A private
' routine loads an icon file with a multi-icon library and writes one of its 16-pixel, 32-bit
' images to a new file.
Imports System.IO
Imports System.Runtime.InteropServices
Imports Svg
Imports System.Drawing.IconLib
Namespace TelmeTo
Public Module IconTools

    ''' <summary>
    ''' Releases an HICON; handles returned in shinfo.hIcon belong to the caller and are freed here
    ''' after each conversion.
    ''' </summary>
    Public Declare Auto Function DestroyIcon Lib "user32.dll" (ByVal hIcon As IntPtr) As Boolean
    ''' <summary>
    ''' Auto marshaling selects the native character set; psfi is filled by reference and the return
    ''' value is kept in ico16.
    ''' </summary>
    Public Declare Auto Function SHGetFileInfo Lib "shell32.dll" (ByVal pszPath As String, ByVal dwFileAttributes As Integer, ByRef psfi As SHFILEINFO, ByVal cbFileInfo As Integer, ByVal uFlags As Integer) As IntPtr
    Public ico16 As IntPtr
    Public shinfo As New SHFILEINFO
    ''' <summary>
    ''' Field order and the fixed 260- and 80-character inline strings mirror the native structure,
    ''' whose size is passed as cbFileInfo.
    ''' </summary>
    Public Structure SHFILEINFO
        Public hIcon As IntPtr
        Public iIcon As Integer
        Public dwAttributes As Integer
        <MarshalAs(UnmanagedType.ByValTStr, SizeConst:=260)> Public szDisplayName As String
        <MarshalAs(UnmanagedType.ByValTStr, SizeConst:=80)> Public szTypeName As String
    End Structure

    ''' <summary>
    ''' SHGFI_ICON asks for hIcon; OR-ing SHGFI_SMALLICON picks the small size, and SHGFI_LARGEICON
    ''' is zero, so omitting it yields large.
    ''' </summary>
    Public Const SHGFI_ICON = &H100
    Public Const SHGFI_SMALLICON = &H1
    Public Const SHGFI_LARGEICON = &H0

    Public Function _GetIcon(ByVal _Path As String) As System.Drawing.Image
        shinfo = New SHFILEINFO()
        ico16 = SHGetFileInfo(_Path, 0, shinfo, System.Runtime.InteropServices.Marshal.SizeOf(shinfo), SHGFI_ICON)
        ' The bitmap is a copy, so the icon and the shell's icon handle are released.
        Using icon As System.Drawing.Icon = System.Drawing.Icon.FromHandle(shinfo.hIcon)
            Dim result As System.Drawing.Image = icon.ToBitmap
            DestroyIcon(shinfo.hIcon)
            Return result
        End Using
    End Function

    Public Function _GetIconSmall(ByVal _Path As String) As System.Drawing.Image
        shinfo = New SHFILEINFO()
        ' Pads the fixed-length string fields to their declared lengths before the structure is
        ' marshaled.
        shinfo.szDisplayName = New String(vbNullChar, 260)
        shinfo.szTypeName = New String(vbNullChar, 80)
        ico16 = SHGetFileInfo(_Path, 0, shinfo, System.Runtime.InteropServices.Marshal.SizeOf(shinfo), SHGFI_ICON Or SHGFI_SMALLICON)
        ' The bitmap is a copy, so the icon and the shell's icon handle are released.
        Using icon As System.Drawing.Icon = System.Drawing.Icon.FromHandle(shinfo.hIcon)
            Dim result As System.Drawing.Image = icon.ToBitmap
            DestroyIcon(shinfo.hIcon)
            Return result
        End Using
    End Function

    ''' <summary>
    ''' Each matching image reopens outputPath with FileMode.Create, so with two 16-high 32-bit
    ''' images the second overwrites the first.
    ''' </summary>
    Private Function SaveSmallIcon(ByVal iconPath As String, ByVal iconIndex As Integer, ByVal outputPath As String)
        Dim icons As MultiIcon = New MultiIcon
        icons.Load(iconPath)
        icons.SelectedIndex = iconIndex
        Dim currentImage As IconImage
        Dim enumerator As IEnumerator(Of IconImage)
        Try
            enumerator = icons.Item(iconIndex).GetEnumerator
            Do While enumerator.MoveNext
                currentImage = enumerator.Current
                If (currentImage.Size.Height = 16 And
                    ((currentImage.PixelFormat = Imaging.PixelFormat.Format32bppArgb) Or
                     (currentImage.PixelFormat = Imaging.PixelFormat.Format32bppPArgb) Or
                     (currentImage.PixelFormat = Imaging.PixelFormat.Format32bppRgb))) Then
                    Dim fileStream As FileStream = New FileStream(outputPath, FileMode.Create)
                    currentImage.Icon.Save(fileStream)
                    fileStream.Close()
                End If
            Loop
        Finally
            ' The enumerator is disposed even when enumeration or saving throws.
            If Not (enumerator Is Nothing) Then enumerator.Dispose()
        End Try
    End Function


End Module
End Namespace
