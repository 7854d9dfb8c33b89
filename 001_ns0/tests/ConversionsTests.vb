Imports System.Drawing.IconLib

''' <summary>
''' The folder-icon engine every icon tool ends in: FolderIconPro.Conversions.
''' </summary>
Public Class ConversionsTests

    Private Shared Function NewFolder() As String
        Dim path As String = IO.Path.Combine(IO.Path.GetTempPath(), "telmeto_" & Guid.NewGuid.ToString("N"))
        Directory.CreateDirectory(path)
        Return path
    End Function

    Private Shared Function RedSquare(size As Integer) As Bitmap
        Dim bmp As New Bitmap(size, size)
        Using g As Graphics = Graphics.FromImage(bmp)
            g.Clear(Color.Red)
        End Using
        Return bmp
    End Function

    <Fact>
    Public Sub ChangeFolderIcon_WritesIconAndIni_ThenRemoveCurrentIconDeletesBoth()
        Dim folder As String = NewFolder()
        Dim ico As Byte() = Conversions.ConvertIconByte(Conversions.ConvertImgIcon(RedSquare(64))(0))

        Assert.Equal(ChangeResults.IconChanged, Conversions.ChangeFolderIcon(folder, ico, False, "Pack", "C1", "C2"))

        Dim ini As String() = File.ReadAllLines(IO.Path.Combine(folder, "desktop.ini"))
        Dim iconName As String = ini.First(Function(l) l.StartsWith("IconResource=")).Substring(13).Replace(",0", "")
        Assert.Equal(ico, File.ReadAllBytes(IO.Path.Combine(folder, iconName)))
        Assert.Contains("Pack=Pack", ini)

        Assert.Equal(RemoveIconResults.Removed, Conversions.RemoveCurrentIcon(folder, False))
        Assert.Empty(Directory.GetFiles(folder))
    End Sub

    <Fact>
    Public Sub ChangeFolderIcon_MissingFolder_IsAccessDenied()
        Dim missing As String = IO.Path.Combine(IO.Path.GetTempPath(), "telmeto_missing_" & Guid.NewGuid.ToString("N"))
        Assert.Equal(ChangeResults.AccessDenied, Conversions.ChangeFolderIcon(missing, New Byte() {0, 0, 1, 0}, False, "", "", ""))
    End Sub

    <Fact>
    Public Sub ApplyColor_ReplacesLiteralsAndScalesChannels_InBothForms()
        Dim svg As String = "<svg fill=""#111111"" stroke=""#FF0000""/>"
        Dim col As Color = Color.FromArgb(100, 200, 50)
        Dim expected As String = "<svg fill=""#64C832"" stroke=""#966464""/>"

        Assert.Equal(expected, Conversions.ApplyColor(svg, col, "#111111" & vbCrLf & "#FF0000|1.5,0.5,2"))
        Assert.Equal(expected, Conversions.ApplyColor(svg, col, New List(Of String) From {"#111111", "#FF0000|1.5,0.5,2"}))
    End Sub

    <Fact>
    Public Sub ConvertImgIcon_GivesAnIconIconLibReadsBackWithItsSizes()
        Dim ico As Byte() = Conversions.ConvertIconByte(Conversions.ConvertImgIcon(New Bitmap(RedSquare(300), 300, 150))(0))
        Dim file As String = IO.Path.Combine(NewFolder(), "a.ico")
        IO.File.WriteAllBytes(file, ico)

        Dim mi As New MultiIcon
        mi.Load(file)

        Dim heights = mi(0).Select(Function(i) i.Size.Height).OrderBy(Function(h) h).ToArray()
        Assert.Equal(New Integer() {16, 24, 32, 48, 64, 128, 256}, heights)
    End Sub

End Class

Public Class IconLibTests

    <Fact>
    Public Sub MultiIcon_ReadsTheIconGroupOfAPeFile()
        ' TelmeTo.exe carries the program icon as a Win32 icon group.
        Dim mi As New MultiIcon
        mi.Load(GetType(Conversions).Assembly.Location)

        Assert.True(mi.Count > 0)
        Assert.Contains(32, mi(0).Select(Function(i) i.Size.Height))
    End Sub

End Class
