' Builds a new icon pack from outside files. The user picks images, icon files or executables, and
' each one becomes rows in a table that the grid shows with a check column. The checked rows are
' then saved as a new pack. Picking files stores their paths in the path box's Tag and runs the
' change handler, which reads that Tag, clears the table and refills it according to the first
' file's extension; icon files and executables go through LoadWindowsIcons. The select buttons
' only change each grid row's clmState cell, and pack creation reads those flags back from the
' table.
Imports TelvaLin.Paint
Imports System.Drawing.IconLib
Imports DevExpress.Utils
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views
Imports DevExpress.XtraGrid.Views.WinExplorer
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Controls
Namespace TelvaLin
Public Class ucCreateIconPackFromOtherSources
    Private Sub btnSelectAll_Click(sender As Object, e As EventArgs) Handles btnSelectAll.Click
        ' Walks grid row handles 0 to RowCount−1 and sets each row's check cell; with no rows the
        ' loop does not run.
        For _Counter = 0 To dgv01.RowCount - 1
            dgv01.SetRowCellValue(_Counter, "clmState", True)
        Next
    End Sub

    Private Sub btnInvertSelection_Click(sender As Object, e As EventArgs) Handles btnInvertSelection.Click
        For _Counter = 0 To dgv01.RowCount - 1
            ' Each cell is negated from its current value, so checked rows become unchecked and
            ' unchecked rows become checked.
            dgv01.SetRowCellValue(_Counter, "clmState", Not dgv01.GetRowCellValue(_Counter, "clmState"))
        Next
    End Sub

    Private Sub btnClearSelection_Click(sender As Object, e As EventArgs) Handles btnClearSelection.Click
        For _Counter = 0 To dgv01.RowCount - 1
            dgv01.SetRowCellValue(_Counter, "clmState", False)
        Next
    End Sub

    Private Sub btnClearList_Click(sender As Object, e As EventArgs) Handles btnClearList.Click
        ' The table is emptied only after the user confirms. The paths kept in the path box's Tag
        ' stay, so Reload can bring the rows back.
        If msgConfirmDeleteIcons.Show() = Windows.Forms.DialogResult.Yes Then
            tblFolders.Rows.Clear()
        End If
    End Sub
    Private Sub btnReloadList_Click(sender As Object, e As EventArgs) Handles btnReloadList.Click
        ' Re-runs the load from the stored Tag paths; the handler ignores its arguments, so
        ' Nothing is passed for both.
        txtFilePath_EditValueChanged(Nothing, Nothing)
    End Sub
    Private Sub btnCreatePack_Click(sender As Object, e As EventArgs) Handles btnCreatePack.Click
        Dim _PackID As Integer

        ' Only the checked rows go into the pack.
        Dim _Checked As DataRow() = tblFolders.Select("clmState = True")
        ' The checks run in order: at least one checked row, a non-blank name, then an unused
        ' name. Each failure shows its own message and saves nothing.
        If _Checked.Length > 0 Then
            If txtPackName.Text.Trim <> "" Then
                ' The name must be unused because the new pack's ID is later looked up by this
                ' same trimmed name.
                If Not Transactions.IsPackExists(txtPackName.Text.Trim) Then

                    With New SingleItem_Pack
                        .clmIsSvg = False
                        ' The pack logo and shell come from the first checked row.
                        .clmLogo = CType(_Checked(0).Item("clmImage"), Byte())
                        .clmPackName = txtPackName.Text.Trim()
                        .clmSerial = ""
                        .clmShell = CType(_Checked(0).Item("clmShell"), Byte())
                        .ID = -1
                        .clmTemplate = False
                        .Save()
                    End With

                    ' The ID is fetched after the pack's Save, and every icon row below is tied to
                    ' it.
                    _PackID = Transactions.GetPackID(txtPackName.Text.Trim)

                    ' Walks every table row again instead of _Checked and keeps those whose
                    ' clmState is True, which is the same set the Select found.
                    For _Counter = 0 To tblFolders.Rows.Count - 1
                        If tblFolders.Rows(_Counter).Item("clmState") = True Then
                            With New SingleItem_IconDetails
                                .clmColor = ""
                                .clmColors = ""
                                .clmIcon = CType(tblFolders.Rows(_Counter).Item("clmIcon"), Byte())
                                .clmImage = CType(tblFolders.Rows(_Counter).Item("clmImage"), Byte())
                                .clmPackID = _PackID
                                .clmShell = CType(tblFolders.Rows(_Counter).Item("clmShell"), Byte())
                                .clmTitle = tblFolders.Rows(_Counter).Item("clmName")

                                .clmBackMask = ""
                                .clmBackTransform = ""
                                .clmColor = ""
                                .clmColors = ""
                                .clmCoverTransform = ""
                                .clmDefaultBackColor = ""
                                .clmDouble = ""
                                .clmDoubleVariables = ""
                                .clmFrontMask = ""
                                .clmLayer_0 = Nothing
                                .clmLayer_1 = ""
                                .clmLayer_2 = Nothing
                                .clmLayer_3 = ""
                                .clmLayer_4 = Nothing
                                .clmNormal = ""
                                .clmNormalVariables = ""
                                .clmThumb_0 = ""
                                .clmThumb_1 = ""
                                .clmThumb_2 = ""
                                .Save()
                            End With
                        End If
                    Next

                    ' Resetting the path box leaves its Tag untouched, and the table is cleared
                    ' after the reset. The list therefore ends empty, while Reload still reads the
                    ' last chosen files.
                    txtFilePath.Text = ""
                    txtPackName.Text = ""
                    tblFolders.Rows.Clear()

                    msgNewPackCreated.Show()
                Else
                    msgDuplicate.Show()
                End If
            Else
                msgNoName.Show()
            End If
        Else
            msgNoIcon.Show()
        End If
    End Sub

    Private Sub txtFilePath_ButtonClick(sender As Object, e As ButtonPressedEventArgs) Handles txtFilePath.ButtonClick
        If ofdOpenFile.ShowDialog() = Windows.Forms.DialogResult.OK Then
            ' The loader reads the path array from Tag; the joined text is only for display, so
            ' two files show as "a.png | b.png".
            txtFilePath.Tag = ofdOpenFile.FileNames
            txtFilePath.Text = Join(ofdOpenFile.FileNames, " | ")
            txtFilePath_EditValueChanged(Nothing, Nothing)
        End If
    End Sub

    Private Sub txtFilePath_EditValueChanged(sender As Object, e As EventArgs) Handles txtFilePath.EditValueChanged
        Try
            ' Before the first browse, Tag is Nothing and this lookup throws, which the Catch
            ' passes over; a file that cannot be read or converted is reported there.
            If txtFilePath.Tag(0) IsNot Nothing AndAlso FileIO.FileSystem.FileExists(txtFilePath.Tag(0)) Then
                Dim _Path() As String = CType(txtFilePath.Tag, String())
                ' Only the first file's extension picks the branch, so every selected file is
                ' handled as that type.
                Dim _FileExtension As String = FileIO.FileSystem.GetFileInfo(_Path(0)).Extension.ToLower

                ' An extension that matches no branch leaves the table as it was.
                If _FileExtension = ".png" Or _FileExtension = ".bmp" Or _FileExtension = ".gif" Or _FileExtension = ".jpg" Or _FileExtension = ".tif" Then
                    tblFolders.Rows.Clear()
                    For _Counter = 0 To _Path.Length - 1
                        If _Path(_Counter).Trim <> "" Then
                            Dim _ImageAsBytes As Byte() = FileIO.FileSystem.ReadAllBytes(_Path(_Counter))
                            Dim _ImageAsImage As Image = Utilities.ByteToImage(_ImageAsBytes)
                            ' The 256×256 copy is turned into the icon, the 48×48 copy is the
                            ' shown image and the 16×16 copy fills the last column.
                            Dim _ImageAsMedium As Image = Utilities.ResizeImage(_ImageAsImage, New Size(256, 256), True)
                            Dim _ImageAsSmall As Image = Utilities.ResizeImage(_ImageAsImage, New Size(48, 48), True)

                            Dim _ImageAsTiny As Image = Utilities.ResizeImage(_ImageAsImage, New Size(16, 16), True)

                            'Create Icon from image
                            Dim _ImageAsMultiIcon As IconLib.MultiIcon
                            _ImageAsMultiIcon = Conversions.ConvertImgIcon(Conversions.AlignImageForIcon(_ImageAsMedium))
                            ' The name comes from the file's index, so the third file becomes
                            ' "Icon Code 2"; skipped blank paths still use up an index. Only the
                            ' first entry of the converted icon is stored as the icon bytes, and
                            ' the state value 0 leaves the row unchecked.
                            tblFolders.Rows.Add(Utilities.ToByte(_ImageAsSmall), "Icon Code " & _Counter, Conversions.ConvertIconByte(_ImageAsMultiIcon(0)), 0, Utilities.ToByte(_ImageAsTiny))
                            ' All four images are disposed once their bytes are in the row, so
                            ' each file's images are freed before the next file is read.
                            _ImageAsImage.Dispose()
                            _ImageAsMedium.Dispose()
                            _ImageAsSmall.Dispose()
                            _ImageAsTiny.Dispose()
                        End If
                    Next
                ElseIf _FileExtension = ".ico" Or _FileExtension = ".icl" Then
                    tblFolders.Rows.Clear()
                    For _Counter = 0 To _Path.Length - 1
                        If _Path(_Counter).Trim <> "" Then
                            LoadWindowsIcons(_Path(_Counter))
                        End If
                    Next
                ElseIf _FileExtension = ".exe" Or _FileExtension = ".ocx" Or _FileExtension = ".dll" Then
                    tblFolders.Rows.Clear()
                    For _Counter = 0 To _Path.Length - 1
                        If _Path(_Counter).Trim <> "" Then
                            LoadWindowsIcons(_Path(_Counter))
                        End If
                    Next
                End If
            End If
        Catch
            If txtFilePath.Tag IsNot Nothing Then XtraMessageBox.Show("A selected file could not be read; the list holds what was loaded before it.")
        End Try
    End Sub

    ''' <summary>
    ''' Adds at most one row per icon group in the file, and rows go onto whatever the table already
    ''' holds.
    ''' </summary>
    Public Sub LoadWindowsIcons(_Path As String)
        Dim _Icon As New IconLib.MultiIcon
        _Icon.Load(_Path)
        ' For .ico files this trimmed file name is given to every row the file produces.
        Dim _IconName As String = IO.Path.GetFileNameWithoutExtension(_Path).Trim
        For _Counter = 0 To _Icon.Count - 1
            For Each _SubIcon As IconLib.IconImage In _Icon(_Counter)
                ' Only 48×48 images at 24 or 32 bits are listed. The first match adds a row holding
                ' the whole icon group's bytes; the group's other images are passed over.
                If _SubIcon.Size = New Size(48, 48) AndAlso _
                    (_SubIcon.PixelFormat = Drawing.Imaging.PixelFormat.Format24bppRgb Or
                    _SubIcon.PixelFormat = Drawing.Imaging.PixelFormat.Format32bppRgb Or
                    _SubIcon.PixelFormat = Drawing.Imaging.PixelFormat.Format32bppArgb) Then
                    Dim _Bitmap As Bitmap = _SubIcon.Icon.ToBitmap
                    Dim _TinyIcon As Image = Utilities.ResizeImage(_Bitmap, New Size(16, 16), True)
                    ' Rows from .ico files share the file's name. Other files are named by the row
                    ' count before the add, so a table holding 5 rows gives "Icon Code 5", and
                    ' numbering continues across files.
                    If _Path.ToLower.EndsWith(".ico") Then
                        tblFolders.Rows.Add(Utilities.ToByte(_Bitmap), _IconName, Conversions.ConvertIconByte(_Icon(_Counter)), 0, Utilities.ToByte(_TinyIcon))
                    Else
                        tblFolders.Rows.Add(Utilities.ToByte(_Bitmap), "Icon Code " & tblFolders.Rows.Count, Conversions.ConvertIconByte(_Icon(_Counter)), 0, Utilities.ToByte(_TinyIcon))
                    End If
                    _Bitmap.Dispose()
                    _TinyIcon.Dispose()
                    ' DoEvents lets the grid repaint and the form respond while a file with many
                    ' groups is read.
                    Windows.Forms.Application.DoEvents()
                    ' Exit For leaves only the inner image loop, so the outer loop goes on to the
                    ' next icon group.
                    Exit For
                End If
            Next
        Next
    End Sub
End Class
End Namespace
