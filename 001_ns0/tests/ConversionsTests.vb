Imports System.Drawing.IconLib

''' <summary>
''' The folder-icon engine every icon tool ends in: FolderIconPro.Conversions.
''' </summary>
Public Class ConversionsTests

    ''' <summary>
    ''' A GUID in the folder name means the path cannot exist, and ChangeFolderIcon answers such a
    ''' path with ChangeResults.AccessDenied instead of throwing.
    ''' </summary>
    <Fact>
    Public Sub ChangeFolderIcon_MissingFolder_IsAccessDenied()
        Dim missing As String = IO.Path.Combine(IO.Path.GetTempPath(), "telmeto_missing_" & Guid.NewGuid.ToString("N"))
        Assert.Equal(ChangeResults.AccessDenied, Conversions.ChangeFolderIcon(missing, New Byte() {0, 0, 1, 0}, False, "", "", ""))
    End Sub

    <Fact>
    Public Sub ApplyColor_ReplacesLiteralsAndScalesChannels_InBothForms()
        Dim svg As String = "<svg fill=""#111111"" stroke=""#FF0000""/>"
        Dim col As Color = Color.FromArgb(100, 200, 50)
        ' Colour 100,200,50 is hex 64C832, which the plain rule "#111111" takes as it is, while
        ' "#FF0000|1.5,0.5,2" scales each channel: 100 x 1.5 = 150 (96), 200 x 0.5 = 100 (64) and
        ' 50 x 2 = 100 (64), giving #966464.
        Dim expected As String = "<svg fill=""#64C832"" stroke=""#966464""/>"

        Assert.Equal(expected, Conversions.ApplyColor(svg, col, "#111111" & vbCrLf & "#FF0000|1.5,0.5,2"))
        ' The same two rules given as a list must produce the same text as the CRLF-separated
        ' form.
        Assert.Equal(expected, Conversions.ApplyColor(svg, col, New List(Of String) From {"#111111", "#FF0000|1.5,0.5,2"}))
    End Sub

    <Fact>
    Public Sub ConvertImgIcon_GivesAnIconIconLibReadsBackWithItsSizes()
        Dim ico As Byte() = Conversions.ConvertIconByte(Conversions.ConvertImgIcon(New Bitmap(Square(Color.Red, 300), 300, 150))(0))
        Dim file As String = IO.Path.Combine(NewFolder(), "a.ico")
        IO.File.WriteAllBytes(file, ico)

        Dim mi As New MultiIcon
        mi.Load(file)

        ' The heights of the first icon's images, sorted, must be the seven sizes 16 to 256, even
        ' though the source is 300 x 150.
        Dim heights = mi(0).Select(Function(i) i.Size.Height).OrderBy(Function(h) h).ToArray()
        Assert.Equal(New Integer() {16, 24, 32, 48, 64, 128, 256}, heights)
    End Sub

    <Fact>
    Public Sub AlignImageForIcon_WithASize_GivesThatSize_ForWideAndTallImages()
        ' One wide and one tall bitmap, and each must come out exactly 32 x 32.
        For Each img In {New Bitmap(300, 150), New Bitmap(150, 300)}
            Assert.Equal(New Size(32, 32), Conversions.AlignImageForIcon(img, New Size(32, 32)).Size)
        Next
    End Sub

End Class
