' A user control that fills a grid table with 48x48 icons read from two icon library DLLs in the
' application folder, and picks the main library from the OS name. Loading runs when the control
' loads. Each qualifying image adds a row holding a bitmap preview, a running label and the saved
' bytes of its whole icon group. Apply stores Paths in AppSettings and raises ChangeIcon with the
' focused row's clmIcon value. Switch passes the same Paths list to frmSwitchTo and raises Close.
Imports System.Diagnostics.Eventing.Reader
Imports System.Drawing.Drawing2D
Imports System.Drawing.IconLib
Imports System.IO

Namespace TelmeTo
Public Class ucWindowsIcons
    ''' <summary>
    ''' Show Close event
    ''' </summary>
    Public Event Close()
    ''' <summary>
    ''' Change Icons
    ''' </summary>
    ''' <param name="_Icon"></param>
    ''' <param name="_Pack"></param>
    ''' <param name="_Code_1"></param>
    ''' <param name="_Code_2"></param>
    Public Event ChangeIcon(ByVal _Icon As Byte(), _Pack As String, _Code_1 As String, _Code_2 As String)
    ''' <summary>
    ''' Get or Set the Paths of Folders
    ''' </summary>
    ''' <returns></returns>
    Public Property Paths As New List(Of String)
    ''' <summary>
    ''' Get or Set visibility of Switch to....
    ''' </summary>
    ''' <returns></returns>
    Public Property ShowSwitch As DevExpress.XtraLayout.Utils.LayoutVisibility
        Get
            ' ShowSwitch keeps no state of its own and reads and writes the layout item's
            ' visibility directly.
            Return LayoutControlItem4.Visibility
        End Get
        Set(value As DevExpress.XtraLayout.Utils.LayoutVisibility)
            LayoutControlItem4.Visibility = value
        End Set
    End Property
    ''' <summary>
    ''' Load Windows Icons
    ''' </summary>
    Sub LoadWindowsIcons()
        Dim mainLibrary As String = ""
        Dim secondLibrary As String = ""

        ' Any OS name containing the character 7 selects Win7.dll, and every other name takes
        ' Win10.dll. Both branches use Win7S.dll as the second library.
        If My.Computer.Info.OSFullName.Contains("7") = True Then
            mainLibrary = My.Application.Info.DirectoryPath & "\Win7.dll"
            secondLibrary = My.Application.Info.DirectoryPath & "\Win7S.dll"
        Else
            mainLibrary = My.Application.Info.DirectoryPath & "\Win10.dll"
            secondLibrary = My.Application.Info.DirectoryPath & "\Win7S.dll"
        End If

        ' Clearing first makes a repeated call rebuild the table instead of appending duplicate
        ' rows.
        tblFolders.Rows.Clear()

        Dim icons As New MultiIcon()

        icons.Load(mainLibrary)

        For i As Integer = 0 To icons.Count - 1

            For Each icon As IconImage In icons.Item(i)
                ' Only 48x48 images in 24bpp RGB, 32bpp RGB or 32bpp ARGB pass. A group with
                ' several passing images adds one row per image, and each row carries the full
                ' group's bytes.
                If icon.Size = New Size(48, 48) Then

                    If icon.PixelFormat = System.Drawing.Imaging.PixelFormat.Format24bppRgb Or
                    icon.PixelFormat = System.Drawing.Imaging.PixelFormat.Format32bppRgb Or
                    icon.PixelFormat = System.Drawing.Imaging.PixelFormat.Format32bppArgb Then
                        Using ico As Icon = icon.Icon, bmp As Bitmap = ico.ToBitmap
                            ' The label number is the row count before the add, so the first row
                            ' reads "Icon Code 0".
                            tblFolders.Rows.Add(Utilities.ToByte(bmp), "Icon Code " & tblFolders.Rows.Count, ToByteArray(
                                    icons(i)))
                        End Using
                        ' DoEvents lets the UI repaint between rows, since the whole load runs on
                        ' the UI thread.
                        Application.DoEvents()
                    End If

                End If
            Next
        Next

        ' DLL 1
        icons = New MultiIcon()

        ' These rows append after the first library's rows, so their label numbers continue from
        ' where the first library stopped.
        icons.Load(secondLibrary)

        For i As Integer = 0 To icons.Count - 1

            For Each icon As IconImage In icons.Item(i)
                If icon.Size = New Size(48, 48) Then

                    If icon.PixelFormat = System.Drawing.Imaging.PixelFormat.Format24bppRgb Or
                    icon.PixelFormat = System.Drawing.Imaging.PixelFormat.Format32bppRgb Or
                    icon.PixelFormat = System.Drawing.Imaging.PixelFormat.Format32bppArgb Then
                        Using ico As Icon = icon.Icon, bmp As Bitmap = ico.ToBitmap
                            tblFolders.Rows.Add(Utilities.ToByte(bmp), "Icon Code " & tblFolders.Rows.Count, ToByteArray(
                                    icons(i)))
                        End Using
                        Application.DoEvents()
                    End If

                End If
            Next
        Next
    End Sub

    Private Sub ucWindowsIcons_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Application.DoEvents()

        LoadWindowsIcons()
    End Sub

    ''' <summary>
    ''' The whole SingleIcon, with every image in the group, is written to an in-memory stream, and
    ''' the stream's bytes are returned.
    ''' </summary>
    Private Function ToByteArray(ByVal singleIcon As SingleIcon) As Byte()

        Dim ms As New IO.MemoryStream

        singleIcon.Save(ms)

        Return ms.ToArray
    End Function

    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        RaiseEvent Close()
    End Sub

    Private Sub btnApply_Click(sender As Object, e As EventArgs) Handles btnApply.Click
        AppSettings.SelectedFolders = Paths
        ' Handlers receive empty strings for the pack and both codes. Only the icon bytes are
        ' filled.
        RaiseEvent ChangeIcon(CType(dgv01.GetFocusedDataRow()("clmIcon"), Byte()), "", "", "")
    End Sub

    Private Sub btnSwitchTo_Click(sender As Object, e As EventArgs) Handles btnSwitchTo.Click
        Dim frmSwitch As New frmSwitchTo
        frmSwitch.Paths = Paths
        frmSwitch.Show()
        ' Close is raised after the new form is shown, so the host can remove this control once
        ' the paths are handed over.
        RaiseEvent Close()
    End Sub
End Class
End Namespace
