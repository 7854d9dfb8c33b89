' Builds an icon pack from image, icon or program files the user picks. Picking files stores the
' path array in the path box's Tag and fills tblFolders with one row per usable image or icon
' group: a 48px preview, a name, icon bytes, a state of 0 and a 16px image. The selection buttons
' set, clear or flip the state column of every row. Create Pack saves a pack record under the
' typed name, then one icon details record per checked row, linked through the pack ID read back
' by that name.
Imports System.Drawing.IconLib

Namespace TelmeTo
Partial Class ucCreateIconPackFromImages

#Region " Private Methods "

    Private Sub btnSelectAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSelectAll.Click
        For I As Integer = 0 To dgv01.RowCount - 1
            dgv01.SetRowCellValue(I, "clmState", True)
        Next
    End Sub

    Private Sub btnInvertSelection_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnInvertSelection.Click
        For I As Integer = 0 To dgv01.RowCount - 1
            ' Each row's current value is read and its negation written back, so checked and
            ' unchecked rows swap in one pass.
            dgv01.SetRowCellValue(I, "clmState", Not dgv01.GetRowCellValue(I, "clmState"))
        Next
    End Sub

    Private Sub btnClearSelection_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClearSelection.Click
        For I As Integer = 0 To dgv01.RowCount - 1
            dgv01.SetRowCellValue(I, "clmState", False)
        Next
    End Sub

    Private Sub btnClearList_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClearList.Click
        ' Rows are removed only when the user answers Yes. Tag still holds the picked paths, so
        ' Reload can rebuild the same list afterwards.
        If msgConfirmDeleteIcons.Show = System.Windows.Forms.DialogResult.Yes Then
            tblFolders.Rows.Clear()
        End If
    End Sub

    Private Sub btnReloadList_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnReloadList.Click
        ' Re-reads every file held in Tag, so the rows are rebuilt from scratch and any checks
        ' made since loading are lost.
        txtFilePath_EditValueChanged(Nothing, Nothing)
    End Sub

    Private Sub btnCreatePack_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCreatePack.Click
        ' Only the checked rows go into the pack.
        Dim _Checked As DataRow() = tblFolders.Select("clmState = True")
        ' The checks run in order (no checked row, then a blank name, then a name already in use).
        ' Each failure shows its own message and saves nothing.
        If _Checked.Length > 0 Then
            If txtPackName.Text.Trim <> "" Then
                If Transactions.IsPackExists(txtPackName.Text.Trim) = False Then
                    With New SingleItem_Pack
                        .clmIsSvg = False
                        ' The logo and shell come from the first checked row.
                        .clmLogo = _Checked(0).Item("clmImage")
                        .clmPackName = txtPackName.Text.Trim
                        .clmSerial = ""
                        .clmShell = _Checked(0).Item("clmShell")
                        .ID = -1
                        .clmTemplate = False
                        .Save()
                    End With
                    ' The ID is looked up by the same trimmed name right after Save, so every
                    ' details record below points at the pack just written.
                    Dim intID As Integer = Transactions.GetPackID(txtPackName.Text.Trim)
                    For I As Integer = 0 To _Checked.Length - 1
                        With New SingleItem_IconDetails
                            .clmColor = ""
                            .clmColors = ""
                            .clmIcon = _Checked(I).Item("clmIcon")
                            .clmImage = _Checked(I).Item("clmImage")
                            .clmPackID = intID
                            .clmShell = _Checked(I).Item("clmShell")
                            .clmTitle = _Checked(I).Item("clmName")
                            .clmBackMask = ""
                            .clmBackTransform = ""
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
                    Next
                    ' Clearing the list after saving means a second click finds no checked rows
                    ' and shows the no-icon message instead of saving the pack again.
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

    Private Sub txtFilePath_ButtonClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles txtFilePath.ButtonClick
        If ofdOpenFile.ShowDialog = System.Windows.Forms.DialogResult.OK Then
            ' Tag keeps the full path array for loading. The Text is only a " | " joined display
            ' and is never split back into paths.
            txtFilePath.Tag = ofdOpenFile.FileNames
            txtFilePath.Text = Join(ofdOpenFile.FileNames, " | ")
            txtFilePath_EditValueChanged(Nothing, Nothing)
        End If
    End Sub

    Private Sub txtFilePath_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtFilePath.EditValueChanged
        Try
            ' Tag holds the String array from the dialog. Before any file is picked it is Nothing,
            ' and the Catch passes the resulting error over, so nothing loads; a file that cannot
            ' be read or converted is reported there.
            If txtFilePath.Tag(0) IsNot Nothing AndAlso FileIO.FileSystem.FileExists(txtFilePath.Tag(0)) Then
                Dim _Paths As String() = txtFilePath.Tag
                ' Only the first file's extension chooses the branch, and every path is then
                ' handled by that branch. A .png picked together with an .ico sends the .ico
                ' through the image decoder, which fails into the Catch.
                Dim _Ext As String = FileIO.FileSystem.GetFileInfo(_Paths(0)).Extension.ToLower
                If _Ext = ".png" Or _Ext = ".bmp" Or _Ext = ".gif" Or _Ext = ".jpg" Or _Ext = ".tif" Then
                    ' The list is cleared only once a known extension matched. Any other extension
                    ' leaves the current rows untouched.
                    tblFolders.Rows.Clear()
                    For I As Integer = 0 To _Paths.Length - 1
                        If _Paths(I).Trim <> "" Then
                            ' Only the last extension is removed, so "a.png.png" becomes "a.png".
                            Dim _Name As String = IO.Path.GetFileNameWithoutExtension(_Paths(I)).Trim
                            Dim _Bytes As Byte() = FileIO.FileSystem.ReadAllBytes(_Paths(I))

                            'Image From File
                            Dim _Img As System.Drawing.Image = Utilities.ByteToImage(_Bytes)
                            Dim _Img256 As Image = Utilities.ResizeImage(_Img, New System.Drawing.Size(256, 256), True)
                            Dim _Img48 As Image = Utilities.ResizeImage(_Img, New System.Drawing.Size(48, 48), True)
                            Dim _Img16 As Image = Utilities.ResizeImage(_Img, New System.Drawing.Size(16, 16), True)
                            ' The 256px copy is aligned and converted to a MultiIcon, and only its
                            ' first group, mi(0), is turned into the bytes stored for the icon.
                            Dim mi As MultiIcon = Conversions.ConvertImgIcon(Conversions.AlignImageForIcon(_Img256))
                            tblFolders.Rows.Add(Utilities.ToByte(_Img48), _Name, Conversions.ConvertIconByte(mi(0)), 0, Utilities.ToByte(_Img16))
                            ' The four images are disposed only after their bytes have been taken,
                            ' since the row holds byte arrays and not the images.
                            _Img.Dispose()
                            _Img256.Dispose()
                            _Img48.Dispose()
                            _Img16.Dispose()
                        End If
                    Next
                ElseIf _Ext = ".ico" Or _Ext = ".icl" Then
                    tblFolders.Rows.Clear()
                    For I As Integer = 0 To _Paths.Length - 1
                        If _Paths(I).Trim <> "" Then
                            LoadWindowsIcons(_Paths(I))
                        End If
                    Next
                ElseIf _Ext = ".exe" Or _Ext = ".ocx" Or _Ext = ".dll" Then
                    tblFolders.Rows.Clear()
                    For I As Integer = 0 To _Paths.Length - 1
                        If _Paths(I).Trim <> "" Then
                            LoadWindowsIcons(_Paths(I))
                        End If
                    Next
                End If
            End If
        Catch
            If txtFilePath.Tag IsNot Nothing Then DevExpress.XtraEditors.XtraMessageBox.Show("A selected file could not be read; the list holds what was loaded before it.")
        End Try
    End Sub

    Public Sub LoadWindowsIcons(ByVal _Path As String)
        Dim icons As MultiIcon
        icons = New MultiIcon()
        ' The whole file is loaded at once. A file MultiIcon cannot read throws here, and the
        ' error reaches the Catch of the calling handler.
        Call icons.Load(_Path)
        Dim SC As Integer
        For SC = 0 To icons.Count - 1
            ' The outer loop walks the icon groups by index and this loop walks the images inside
            ' one group.
            For Each singleIcon As IconImage In icons.Item(SC)
                ' Only 48x48 images in 24 or 32 bit formats add a row. The row stores the whole icon
                ' group at this index, so the group's other matching images are passed over.
                If singleIcon.Size = New Size(48, 48) Then
                    If singleIcon.PixelFormat = System.Drawing.Imaging.PixelFormat.Format24bppRgb Or singleIcon.PixelFormat = System.Drawing.Imaging.PixelFormat.Format32bppRgb Or singleIcon.PixelFormat = System.Drawing.Imaging.PixelFormat.Format32bppArgb Then
                        ' The number in the title is the row count before the add, so titles start
                        ' at "Icon Code 0". clmShell gets the 16px image Create Pack stores.
                        tblFolders.Rows.Add(Utilities.ToByte(singleIcon.Icon.ToBitmap), "Icon Code " & tblFolders.Rows.Count,
                                             Conversions.ConvertIconByte(icons.Item(SC)), 0, Utilities.ToByte(Utilities.ResizeImage(singleIcon.Icon.ToBitmap, New Size(16, 16), True)))
                        ' Lets the form repaint and handle input between rows, since a library
                        ' with many groups can take a while to read.
                        Application.DoEvents()
                        ' Leaves only the image loop, so each group index adds at most one row
                        ' before the outer loop moves to the next group.
                        Exit For
                    End If
                End If
            Next
        Next
    End Sub

#End Region

End Class
End Namespace
