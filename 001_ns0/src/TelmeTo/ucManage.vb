' Manages installed icon packs in a user control made of two grids: dgv00 (bound through gc00)
' lists the packs, and dgv01 (bound through gc01) shows the local tblIcon table built for
' whichever pack is focused. dgv00_ItemClick is the shared refresh routine. The install, delete,
' edit, add-icon and apply handlers first change the database through Transactions, SingleItem_
' objects or dialogs, then call LoadDetails or dgv00_ItemClick so both grids match the stored
' data. Packs flagged clmIsSvg follow separate paths: their rows come from GetSvgDetails, and they
' can be recoloured through btnApply but are refused by the edit, add-icon and delete-icon
' handlers. ExportPack writes the focused pack out as a standalone SQLite file.
Namespace TelmeTo
Public Class ucManage

    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub

    ''' <summary>
    ''' Set True at the start of every dgv00_ItemClick and back to False only once tblIcon has been
    ''' cleared for rebuilding. It stays True when an SVG pack has no normal SVG, or when an
    ''' exception occurs before the rebuild starts.
    ''' </summary>
    Public RowCanceled As Boolean = False

    ''' <summary>
    ''' Packs are loaded before the icon grid style is chosen from the IconSize setting: 0 gives
    ''' small, 1 gives medium, and any other value, including 2 or a negative number, gives large.
    ''' </summary>
    Private Sub ucManage_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        LoadDetails()
        If My.Settings.IconSize = 0 Then
            dgv01.OptionsView.Style = DevExpress.XtraGrid.Views.WinExplorer.WinExplorerViewStyle.Small
        ElseIf My.Settings.IconSize = 1 Then
            dgv01.OptionsView.Style = DevExpress.XtraGrid.Views.WinExplorer.WinExplorerViewStyle.Medium
        Else
            dgv01.OptionsView.Style = DevExpress.XtraGrid.Views.WinExplorer.WinExplorerViewStyle.Large
        End If
    End Sub

    ''' <summary>
    ''' Rebinds the pack grid to a fresh query, focuses the first pack and runs the item-click
    ''' refresh by hand. Passing Nothing for sender and e works because dgv00_ItemClick reads only
    ''' the focused row. With no packs, the focused row is Nothing, so dgv00_ItemClick fails inside
    ''' its own Try and leaves tblIcon as it was, with RowCanceled True.
    ''' </summary>
    Public Sub LoadDetails()
        gc00.DataSource = DataAccess.GetData(DataAccess.dtPacks)
        Try
            dgv00.FocusedRowHandle = 0
            dgv00_ItemClick(Nothing, Nothing)
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Rebuilds tblIcon for the focused pack. Each row is added as a blank first column, the image,
    ''' the title and an ID, and the grid is refreshed afterwards because tblIcon is changed in
    ''' place.
    ''' </summary>
    Private Sub dgv00_ItemClick(sender As Object, e As DevExpress.XtraGrid.Views.WinExplorer.WinExplorerViewItemClickEventArgs) Handles dgv00.ItemClick
        RowCanceled = True
        Try
            If dgv00.GetFocusedDataRow()("clmIsSvg") = True Then
                ' Here -1 is passed where the per-icon loop below passes an icon's tblIconDetails
                ' ID.
                Dim _details As New GetSvgDetails(dgv00.GetFocusedDataRow()("ID"), -1)

                ' The clear comes after this check, so an SVG pack with an empty normal SVG shows
                ' msgUnRegistered and leaves the previous pack's icons on screen, with RowCanceled
                ' still True.
                If _details.NormalSvg.Trim = "" Then
                    msgUnRegistered.Show()
                    Exit Sub
                End If

                tblIcon.Rows.Clear()
                RowCanceled = False

                ' For a pack-type SVG, each tblIconDetails row of the pack becomes one icon and
                ' the colour group is enabled. SelectedColor is overwritten on every pass, so with
                ' three icons the picker ends on the third icon's DefaultColor.
                If _details.IsPack Then
                    LayoutControlGroup2.Enabled = True
                    Dim packInfo As DataTable = DataAccess.GetData(DataAccess.dtIconDetails, "clmPackID=" & dgv00.GetFocusedDataRow()("ID"))

                    For i = 0 To packInfo.Rows.Count - 1
                        Dim svgDetails As New GetSvgDetails(dgv00.GetFocusedDataRow()("ID"), packInfo.Rows(i)("ID"))
                        UcColorSettings1.SelectedColor = svgDetails.DefaultColor
                        tblIcon.Rows.Add("",
                                         packInfo.Rows(i)("clmImage"),
                                         svgDetails.Title,
                                         packInfo.Rows(i)("ID")
                                         )
                    Next
                Else
                    ' For a single SVG, one row is created per entry in Colors, titled "Icon Code
                    ' 0", "Icon Code 1" and so on. The ID column holds that index rather than a
                    ' database ID.
                    LayoutControlGroup2.Enabled = False
                    For i = 0 To _details.Colors.Count - 1
                        tblIcon.Rows.Add("",
                                         Nothing,
                                         "Icon Code " & i,
                                         i
                                         )
                    Next

                    ' Preview images are copied by position, so image row i goes to icon row i. If
                    ' dtImages has fewer rows, the later icons keep a Nothing image. If it has
                    ' more, indexing past tblIcon throws and the outer Catch ends the refresh
                    ' before RefreshDataSource.
                    Dim tblIcons = DataAccess.GetData(DataAccess.dtImages, "clmPackID=" & dgv00.GetFocusedDataRow()("ID"))
                    For i = 0 To tblIcons.Rows.Count - 1
                        tblIcon.Rows(i).Item("clmImage") = tblIcons.Rows(i).Item("clmImage")
                    Next

                End If

                gc01.RefreshDataSource()
            Else
                ' Non-SVG packs take the colour group out of use and list their tblIconDetails
                ' rows directly.
                LayoutControlGroup2.Enabled = False
                Dim packInfo As DataTable = DataAccess.GetData(DataAccess.dtIconDetails, "clmPackID=" & dgv00.GetFocusedDataRow()("ID"))
                tblIcon.Rows.Clear()
                RowCanceled = False

                ' For normal packs the title falls back to the icon's ID when clmTitle is empty.
                ' ID is the tblIconDetails ID, which btnDeleteIcon_Click deletes by.
                For i = 0 To packInfo.Rows.Count - 1
                    tblIcon.Rows.Add("",
                                     packInfo.Rows(i)("clmImage"),
                                     IIf(packInfo.Rows(i)("clmTitle").ToString <> "", packInfo.Rows(i)("clmTitle").ToString, packInfo.Rows(i)("ID")),
                                     packInfo.Rows(i)("ID")
                                     )
                Next
                packInfo.Dispose()

                If RowCanceled Then Exit Sub
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub lblLink_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles lblLink.LinkClicked
        ' Opens the address with the system's default handler through Process.Start.
        System.Diagnostics.Process.Start("https://iconpacks.example/free-icon-packs/")
    End Sub

    ''' <summary>
    ''' Paths starting with \\ are rejected before the file is opened. If IconPack yields no Pack
    ''' row, the selection is ignored without a message.
    ''' </summary>
    Private Sub btnInstall_Click(sender As Object, e As EventArgs) Handles btnInstall.Click
        If ofdOpenPack.ShowDialog = DialogResult.OK Then
            If ofdOpenPack.FileName.StartsWith("\\") Then
                msgNetworkPack.Show()
            Else
                Dim myPack As New IconPack(ofdOpenPack.FileName)
                If myPack.Pack IsNot Nothing Then
                    ' A pack with a password is handed to frmPackInstaller, which does its own
                    ' installing. The list is reloaded only when that dialog returns OK.
                    If myPack.HasPass Then
                        Dim frm As New frmPackInstaller
                        frm.Pack = myPack
                        If frm.ShowDialog = DialogResult.OK Then LoadDetails()
                    Else
                        ' Duplicates are detected by clmPackName. Answering anything but Yes
                        ' cancels the install.
                        If Transactions.IsPackExists(myPack.Pack("clmPackName")) Then
                            If msgDuplicate.Show = DialogResult.Yes Then
                                ' Only the existing pack's tblIconDetails rows are removed here,
                                ' by the ID looked up from its name, and this happens before
                                ' InstallPack runs.
                                Dim packID As Integer = Transactions.GetPackID(myPack.Pack("clmPackName"))
                                Try
                                    ' Errors from showing or closing the wait form are ignored, so
                                    ' the splash screen cannot stop the install itself.
                                    SplashScreenManager1.ShowWaitForm()
                                Catch ex As Exception
                                End Try

                                Transactions.tblIconDetails_DeleteBatch(packID)
                                Transactions.InstallPack(myPack)
                                Try
                                    SplashScreenManager1.CloseWaitForm()
                                Catch ex As Exception
                                End Try
                                msgInstall.Show()
                                LoadDetails()
                            End If
                        Else
                            Try
                                SplashScreenManager1.ShowWaitForm()
                            Catch ex As Exception
                            End Try

                            Transactions.InstallPack(myPack)
                            Try
                                SplashScreenManager1.CloseWaitForm()
                            Catch ex As Exception
                            End Try
                            msgInstall.Show()
                            LoadDetails()
                        End If
                    End If
                End If

            End If
        End If
    End Sub

    ''' <summary>
    ''' A pack with ID 1 is refused with msgSystemPack. For any other pack, its row is deleted
    ''' through SingleItem_Pack and then its icons through DeleteBatch on the same ID, before the
    ''' grids are reloaded.
    ''' </summary>
    Private Sub btnDeletePack_Click(sender As Object, e As EventArgs) Handles btnDeletePack.Click
        If dgv00.FocusedRowHandle >= 0 Then
            If dgv00.GetFocusedDataRow()("ID") = 1 Then
                msgSystemPack.Show()
                Exit Sub
            End If
            If msgDeletePack.Show = DialogResult.Yes Then
                Dim id As Integer = dgv00.GetFocusedDataRow()("ID")
                Dim pack As New SingleItem_Pack(id)
                pack.Delete()

                Transactions.tblIconDetails_DeleteBatch(id)
                LoadDetails()
                dgv00_ItemClick(Nothing, Nothing)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Both a pack and an icon must be focused. SVG packs are refused, so the icon's ID here is
    ''' always a tblIconDetails ID, as the ID column is for normal packs.
    ''' </summary>
    Private Sub btnDeleteIcon_Click(sender As Object, e As EventArgs) Handles btnDeleteIcon.Click
        If dgv00.FocusedRowHandle < 0 OrElse dgv01.FocusedRowHandle < 0 Then Exit Sub
        If dgv00.GetFocusedDataRow()("clmIsSvg") = True Then
            msgError.Show()
        Else
            If msgDeleteIcon.Show = DialogResult.Yes Then
                Dim iconDetail As New SingleItem_IconDetails(dgv01.GetFocusedDataRow()("ID"))
                iconDetail.Delete()
                ' The row is removed locally and then the whole table is rebuilt from the database
                ' by dgv00_ItemClick.
                tblIcon.Rows.RemoveAt(dgv01.FocusedRowHandle)
                gc01.RefreshDataSource()
                dgv00_ItemClick(Nothing, Nothing)
            End If
        End If

    End Sub

    ''' <summary>
    ''' SVG packs get msgPremium instead of the editor. Otherwise frmNewPack receives the pack ID,
    ''' and the grids are reloaded only when it returns OK.
    ''' </summary>
    Private Sub btnEdit_Click(sender As Object, e As EventArgs) Handles btnEdit.Click
        If dgv00.FocusedRowHandle >= 0 Then
            If dgv00.GetFocusedDataRow()("clmIsSvg") Then
                msgPremium.Show()
            Else

                Dim frm As New frmNewPack
                frm.ID = dgv00.GetFocusedDataRow()("ID")
                If frm.ShowDialog = DialogResult.OK Then
                    LoadDetails()
                    dgv00_ItemClick(Nothing, Nothing)
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Adds one image file to the focused non-SVG pack as a new tblIconDetails row. PNG, JPG and
    ''' BMP share the same steps; SVG is rasterised from its text instead. Any other extension saves
    ''' nothing, but the icon list is still refreshed.
    ''' </summary>
    Private Sub btnAddIcon_Click(sender As Object, e As EventArgs) Handles btnAddIcon.Click
        If dgv00.FocusedRowHandle >= 0 Then
            If dgv00.GetFocusedDataRow()("clmIsSvg") = True Then
                msgError.Show()
            Else
                If ofdSelectIconSource.ShowDialog = DialogResult.OK Then
                    Dim newIconPath As String = ofdSelectIconSource.FileName
                    ' The extension is lowercased, so "Logo.PNG" gives ".png" and is accepted. A
                    ' ".jpeg" file matches no branch.
                    Dim Extension As String = My.Computer.FileSystem.GetFileInfo(newIconPath).Extension.ToLower()
                    If Extension = ".png" Then
                        ' The file's bytes are decoded once. From that one source image the code
                        ' derives a 128x128 preview for clmImage, a 16x16 image for clmShell, and
                        ' a multi-icon whose first entry becomes clmIcon.
                        Dim srcImage As Image = Utilities.ByteToImage(My.Computer.FileSystem.ReadAllBytes(newIconPath))

                        Dim bmpPreview As Image = Utilities.ResizeImage(srcImage, New Size(128, 128), True)
                        Dim smallImg As Image = Utilities.ResizeImage(srcImage, New Size(16, 16), True)

                        Dim multiIcon As System.Drawing.IconLib.MultiIcon = Conversions.ConvertImgIcon(srcImage)
                        Dim newIcon As New SingleItem_IconDetails()
                        With newIcon
                            .clmColor = ""
                            .clmColors = ""
                            .clmIcon = Conversions.ConvertIconByte(multiIcon(0))
                            .clmImage = Utilities.ToByte(bmpPreview)
                            ' Linking by the focused pack's ID puts the icon under the clmPackID
                            ' filter that dgv00_ItemClick queries.
                            .clmPackID = dgv00.GetFocusedDataRow()("ID")
                            .clmShell = Utilities.ToByte(smallImg)
                            ' With an empty title, the icon list shows the icon's ID in its place.
                            .clmTitle = ""

                            ' The SVG-related columns are filled with empty strings or Nothing,
                            ' because a bitmap icon has no layers, masks or colour data.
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
                            ' The images are disposed after Save, since their contents have
                            ' already been turned into bytes for the record.
                            srcImage.Dispose()
                            smallImg.Dispose()
                            bmpPreview.Dispose()
                        End With

                    ElseIf Extension = ".jpg" Then
                        Dim srcImage As Image = Utilities.ByteToImage(My.Computer.FileSystem.ReadAllBytes(newIconPath))

                        Dim bmpPreview As Image = Utilities.ResizeImage(srcImage, New Size(128, 128), True)
                        Dim smallImg As Image = Utilities.ResizeImage(srcImage, New Size(16, 16), True)

                        Dim multiIcon As System.Drawing.IconLib.MultiIcon = Conversions.ConvertImgIcon(srcImage)
                        Dim newIcon As New SingleItem_IconDetails()
                        With newIcon
                            .clmColor = ""
                            .clmColors = ""
                            .clmIcon = Conversions.ConvertIconByte(multiIcon(0))
                            .clmImage = Utilities.ToByte(bmpPreview)
                            .clmPackID = dgv00.GetFocusedDataRow()("ID")
                            .clmShell = Utilities.ToByte(smallImg)
                            .clmTitle = ""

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
                            srcImage.Dispose()
                            smallImg.Dispose()
                            bmpPreview.Dispose()
                        End With

                    ElseIf Extension = ".bmp" Then
                        Dim srcImage As Image = Utilities.ByteToImage(My.Computer.FileSystem.ReadAllBytes(newIconPath))

                        Dim bmpPreview As Image = Utilities.ResizeImage(srcImage, New Size(128, 128), True)
                        Dim smallImg As Image = Utilities.ResizeImage(srcImage, New Size(16, 16), True)

                        Dim multiIcon As System.Drawing.IconLib.MultiIcon = Conversions.ConvertImgIcon(srcImage)
                        Dim newIcon As New SingleItem_IconDetails()
                        With newIcon
                            .clmColor = ""
                            .clmColors = ""
                            .clmIcon = Conversions.ConvertIconByte(multiIcon(0))
                            .clmImage = Utilities.ToByte(bmpPreview)
                            .clmPackID = dgv00.GetFocusedDataRow()("ID")
                            .clmShell = Utilities.ToByte(smallImg)
                            .clmTitle = ""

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
                            srcImage.Dispose()
                            smallImg.Dispose()
                            bmpPreview.Dispose()
                        End With

                    ElseIf Extension = ".svg" Then
                        ' The SVG text is read from disk separately for each conversion: a
                        ' 128-pixel preview, a 16-pixel shell image and the icon.
                        Dim bmpPreview_lrg As Image = Conversions.ConvertSvgPng(My.Computer.FileSystem.ReadAllText(newIconPath), 128)
                        Dim bmpPreview_sml As Image = Conversions.ConvertSvgPng(My.Computer.FileSystem.ReadAllText(newIconPath), 16)
                        Dim ico As System.Drawing.IconLib.MultiIcon = Conversions.ConvertSvgIcon(My.Computer.FileSystem.ReadAllText(newIconPath), True)
                        Dim newIcon As New SingleItem_IconDetails()
                        With newIcon
                            .clmColor = ""
                            .clmColors = ""
                            .clmIcon = Conversions.ConvertIconByte(ico(0))
                            .clmImage = Utilities.ToByte(bmpPreview_lrg)
                            .clmPackID = dgv00.GetFocusedDataRow()("ID")
                            .clmShell = Utilities.ToByte(bmpPreview_sml)
                            .clmTitle = ""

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
                            bmpPreview_sml.Dispose()
                            bmpPreview_lrg.Dispose()
                        End With
                    End If

                    ' This refresh runs for every extension, including unrecognised ones that
                    ' saved nothing.
                    dgv00_ItemClick(Nothing, Nothing)

                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Export needs a focused pack. msgExport is shown only after ExportPack returns, so an
    ''' exception thrown there skips the message.
    ''' </summary>
    Private Sub btnExportPack_Click(sender As Object, e As EventArgs) Handles btnExportPack.Click
        If dgv00.FocusedRowHandle >= 0 Then
            If sfdExportPack.ShowDialog = DialogResult.OK Then
                ExportPack(sfdExportPack.FileName)
                msgExport.Show()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Writes the focused pack to _Path as a pack file, the format IconPack opens and btnInstall
    ''' installs: an SQLite file holding the pack's tblPacks row and its tblIconDetails rows, in
    ''' tables made as the program's database has them. An existing file is replaced.
    ''' </summary>
    Public Sub ExportPack(_Path As String)
        Dim packID As Integer = dgv00.GetFocusedDataRow()("ID")
        ' Deleting an existing file first lets SQLite create an empty database, so the CREATE
        ' TABLE statements below find no tables already in place.
        If IO.File.Exists(_Path) Then IO.File.Delete(_Path)
        Using cnn As New SQLite.SQLiteConnection("Data Source=" & _Path & ";Version=3")
            cnn.Open()
            ' The pack's own tblPacks row is selected by ID and its icons by clmPackID. Each
            ' DataTable's TableName must match a table in the program's database, because the
            ' schema is looked up by that name.
            For Each table As DataTable In {DataAccess.GetData(DataAccess.dtPacks, "ID=" & packID), DataAccess.GetData(DataAccess.dtIconDetails, "clmPackID=" & packID)}
                ' The CREATE statement is read from the program's own sqlite_master, so the tables
                ' in the file get the same columns and types.
                Using ddl As New SQLite.SQLiteCommand("Select sql From sqlite_master Where type='table' And name=@name", DataAccess.Connection)
                    ddl.Parameters.AddWithValue("@name", table.TableName)
                    Using create As New SQLite.SQLiteCommand(CStr(ddl.ExecuteScalar()), cnn)
                        create.ExecuteNonQuery()
                    End Using
                End Using
                ' The rows are marked as new, so the adapter inserts them into the file.
                Using adapter As New SQLite.SQLiteDataAdapter("Select * From " & table.TableName, cnn), builder As New SQLite.SQLiteCommandBuilder(adapter)
                    ' The command builder derives the INSERT statement from the Select * on the
                    ' file's new table.
                    adapter.InsertCommand = builder.GetInsertCommand
                    For Each row As DataRow In table.Rows
                        row.SetAdded()
                    Next
                    ' Update runs the INSERT once for each row marked as added, copying the pack
                    ' row and then each icon row into the file.
                    adapter.Update(table)
                End Using
            Next
        End Using
    End Sub

    ''' <summary>
    ''' Recolouring runs only while LayoutControlItem5 is shown. For every icon row, the selected
    ''' colour is saved as "R;G;B", so pure red becomes "255;0;0". The icon's normal SVG is then
    ''' painted in that colour, rasterised at 128 pixels into clmImage, and saved.
    ''' </summary>
    Private Sub btnApply_Click(sender As Object, e As EventArgs) Handles btnApply.Click
        If LayoutControlItem5.Visibility = DevExpress.XtraLayout.Utils.LayoutVisibility.Always Then
            Try
                SplashScreenManager1.ShowWaitForm()
            Catch ex As Exception
            End Try
            Try
                ' Rows are visited by row handle from 0 to RowCount - 1. An exception stops the
                ' remaining rows and skips the refresh, but the wait form is still closed by the
                ' separate Try below.
                For x = 0 To dgv01.RowCount - 1
                    Dim iconDetail As New SingleItem_IconDetails(dgv01.GetDataRow(x)("ID"))
                    Dim svgDetails As New GetSvgDetails(dgv00.GetFocusedDataRow()("ID"), dgv01.GetDataRow(x)("ID"))

                    iconDetail.clmColor = String.Format("{0};{1};{2}", UcColorSettings1.SelectedColor.R, UcColorSettings1.SelectedColor.G, UcColorSettings1.SelectedColor.B)
                    Using img As Image = Conversions.ConvertSvgPng(svgDetails.Paint_NormalView_Svg(UcColorSettings1.SelectedColor), 128)
                        iconDetail.clmImage = Utilities.ToByte(img)
                    End Using
                    iconDetail.Save()
                Next
                dgv00_ItemClick(Nothing, Nothing)
            Catch ex As Exception

            End Try
            Try
                SplashScreenManager1.CloseWaitForm()
            Catch ex As Exception
            End Try
        End If
    End Sub
End Class
End Namespace
