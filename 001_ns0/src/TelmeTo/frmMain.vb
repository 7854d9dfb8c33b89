Imports DevExpress.XtraBars.Navigation

Namespace TelmeTo
''' <summary>
''' Main window. It hosts exactly one tool control at a time in pnlObjects, and each accordion
''' button swaps that control. The folder picked in the explorer tree flows through ucSelectedPath
''' into the hosted control's Paths.
''' </summary>
Public Class frmMain

    Private Sub frmMain_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        CheckForIllegalCrossThreadCalls = False
        AppSettings.TrayForm.Hide()
        Me.Icon = My.Resources.Icon
        Me.Text = My.Application.Info.Title & " " & My.Application.Info.Version.ToString(2)
        ' This sets the skin for this form only; the designer's DefaultLookAndFeel (skn) sets
        ' "Foggy" as the application default.
        Me.LookAndFeel.SkinName = "Office 2013"
        ' Opens the icon library as the starting tool. The panel is still empty here, so
        ' CanChangeThePanel returns True without asking.
        btnIconLibrary_Click(Nothing, Nothing)
        AppSettings.MainForm = Me
        ' The folder background group and its manager are offered only when the OS name contains
        ' "windows 7". ToLower makes the match case-insensitive.
        If My.Computer.Info.OSFullName.ToLower.Contains("windows 7") Then
            gbChangeBack.Visible = True
            btnManageBacks.Visible = True
        Else
            gbChangeBack.Visible = False
            btnManageBacks.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Every tool button follows the same steps. It asks CanChangeThePanel first, sets whether the
    ''' folder path bar is shown, and replaces the hosted control only when it is of a different
    ''' type. Clicking the tool already shown therefore keeps its current state.
    ''' </summary>
    Private Sub btnManageIconPacks_Click(sender As Object, e As EventArgs) Handles btnManageIconPacks.Click
        If Not CanChangeThePanel() Then Return
        ' LayoutControlItem4 holds ucSelectedPath. Management screens hide the path bar because
        ' they do not act on a folder.
        LayoutControlItem4.Visibility = DevExpress.XtraLayout.Utils.LayoutVisibility.Never
        If pnlObjects.Controls.Count > 0 Then
            ' The existing control is kept when it is already this type. Only a different tool is
            ' cleared and replaced.
            If (TryCast(pnlObjects.Controls(0), ucManage)) Is Nothing = True Then
                pnlObjects.Controls.Clear()
                Dim ucLib As New ucManage
                ucLib.Dock = DockStyle.Fill
                pnlObjects.Controls.Add(ucLib)
                lblTitle.Text = "Manage Icon Library"
            End If
        Else
            pnlObjects.Controls.Clear()
            Dim ucLib As New ucManage
            ucLib.Dock = DockStyle.Fill
            pnlObjects.Controls.Add(ucLib)
            lblTitle.Text = "Manage Icon Library"
        End If
    End Sub

    Private Sub btnMeregeIcons_Click(sender As Object, e As EventArgs) Handles btnMeregeIcons.Click
        If Not CanChangeThePanel() Then Return
        LayoutControlItem4.Visibility = DevExpress.XtraLayout.Utils.LayoutVisibility.Never
        If pnlObjects.Controls.Count > 0 Then
            If (TryCast(pnlObjects.Controls(0), ucIconMergeLibrary)) Is Nothing = True Then
                pnlObjects.Controls.Clear()
                Dim ucLib As New ucIconMergeLibrary
                ucLib.Dock = DockStyle.Fill
                pnlObjects.Controls.Add(ucLib)
                lblTitle.Text = "Manage Icon Merge"
            End If
        Else
            pnlObjects.Controls.Clear()
            Dim ucLib As New ucIconMergeLibrary
            ucLib.Dock = DockStyle.Fill
            pnlObjects.Controls.Add(ucLib)
            lblTitle.Text = "Manage Icon Merge"
        End If
    End Sub

    Private Sub btnManageBacks_Click(sender As Object, e As EventArgs) Handles btnManageBacks.Click
        If Not CanChangeThePanel() Then Return
        LayoutControlItem4.Visibility = DevExpress.XtraLayout.Utils.LayoutVisibility.Never
        If pnlObjects.Controls.Count > 0 Then
            If (TryCast(pnlObjects.Controls(0), ucManageBackgrounds)) Is Nothing = True Then
                pnlObjects.Controls.Clear()
                Dim ucLib As New ucManageBackgrounds
                ucLib.Dock = DockStyle.Fill
                pnlObjects.Controls.Add(ucLib)
                lblTitle.Text = "Manage Folder Background Templates"
            End If
        Else
            pnlObjects.Controls.Clear()
            Dim ucLib As New ucManageBackgrounds
            ucLib.Dock = DockStyle.Fill
            pnlObjects.Controls.Add(ucLib)
            lblTitle.Text = "Manage Folder Background Templates"
        End If
    End Sub

    Private Sub btnSellSettings_Click(sender As Object, e As EventArgs) Handles btnSellSettings.Click
        If Not CanChangeThePanel() Then Return
        LayoutControlItem4.Visibility = DevExpress.XtraLayout.Utils.LayoutVisibility.Never
        If pnlObjects.Controls.Count > 0 Then
            If (TryCast(pnlObjects.Controls(0), ucShellSettings)) Is Nothing = True Then
                pnlObjects.Controls.Clear()
                Dim ucLib As New ucShellSettings
                ucLib.Dock = DockStyle.Fill
                pnlObjects.Controls.Add(ucLib)
                lblTitle.Text = "Windows Context Menu (Shell - Right Click) Settings"
            End If
        Else
            pnlObjects.Controls.Clear()
            Dim ucLib As New ucShellSettings
            ucLib.Dock = DockStyle.Fill
            pnlObjects.Controls.Add(ucLib)
            lblTitle.Text = "Windows Context Menu (Shell - Right Click) Settings"
        End If
    End Sub

    ''' <summary>
    ''' A tool taken out of pnlObjects (each button clears it) is not used again, so it is disposed.
    ''' </summary>
    Private Sub pnlObjects_ControlRemoved(sender As Object, e As ControlEventArgs) Handles pnlObjects.ControlRemoved
        e.Control.Dispose()
    End Sub

    Private Sub btnIconLibrary_Click(sender As Object, e As EventArgs) Handles btnIconLibrary.Click
        If Not CanChangeThePanel() Then Return
        ' Icon-changing tools need a target folder, so the path bar is shown.
        LayoutControlItem4.Visibility = DevExpress.XtraLayout.Utils.LayoutVisibility.Always
        If pnlObjects.Controls.Count > 0 Then
            If (TryCast(pnlObjects.Controls(0), ucLibrary)) Is Nothing = True Then
                pnlObjects.Controls.Clear()
                Dim ucLib As New ucLibrary
                ucLib.Dock = DockStyle.Fill
                ' The hosted control gets a fresh one-item list with the current folder.
                ' ucSelectedPath_SelectedPathChanged replaces it whenever the selection changes.
                ucLib.Paths = New List(Of String)
                ucLib.Paths.Add(ucSelectedPath.Path)
                ucLib.ShowSwitch = DevExpress.XtraLayout.Utils.LayoutVisibility.Never
                ' ChangeIcon raised by the control writes the icon to the selected folder. Close
                ' hides this whole form.
                AddHandler ucLib.ChangeIcon, AddressOf ChangeIcon
                AddHandler ucLib.Close, AddressOf CloseWindow
                pnlObjects.Controls.Add(ucLib)
                lblTitle.Text = "Change Folder Icon From Icon Library"
            End If
        Else
            pnlObjects.Controls.Clear()
            Dim ucLib As New ucLibrary
            ucLib.Dock = DockStyle.Fill
            ucLib.Paths = New List(Of String)
            ucLib.Paths.Add(ucSelectedPath.Path)
            ucLib.ShowSwitch = DevExpress.XtraLayout.Utils.LayoutVisibility.Never
            AddHandler ucLib.ChangeIcon, AddressOf ChangeIcon
            AddHandler ucLib.Close, AddressOf CloseWindow
            pnlObjects.Controls.Add(ucLib)
            lblTitle.Text = "Change Folder Icon From Icon Library"
        End If
    End Sub

    Private Sub btnAnyColor_Click(sender As Object, e As EventArgs) Handles btnAnyColor.Click
        If Not CanChangeThePanel() Then Return
        LayoutControlItem4.Visibility = DevExpress.XtraLayout.Utils.LayoutVisibility.Always
        If pnlObjects.Controls.Count > 0 Then
            If (TryCast(pnlObjects.Controls(0), ucAnyColor)) Is Nothing = True Then
                pnlObjects.Controls.Clear()
                Dim ucLib As New ucAnyColor
                ucLib.Dock = DockStyle.Fill
                ucLib.Paths = New List(Of String)
                ucLib.ShowSwitch = DevExpress.XtraLayout.Utils.LayoutVisibility.Never
                ucLib.Paths.Add(ucSelectedPath.Path)
                AddHandler ucLib.ChangeIcon, AddressOf ChangeIcon
                AddHandler ucLib.Close, AddressOf CloseWindow
                pnlObjects.Controls.Add(ucLib)
                lblTitle.Text = "Change Folder Icon Using Any Color"
            End If
        Else
            pnlObjects.Controls.Clear()
            Dim ucLib As New ucAnyColor
            ucLib.Dock = DockStyle.Fill
            ucLib.Paths = New List(Of String)
            ucLib.ShowSwitch = DevExpress.XtraLayout.Utils.LayoutVisibility.Never
            ucLib.Paths.Add(ucSelectedPath.Path)
            AddHandler ucLib.ChangeIcon, AddressOf ChangeIcon
            AddHandler ucLib.Close, AddressOf CloseWindow
            pnlObjects.Controls.Add(ucLib)
            lblTitle.Text = "Change Folder Icon Using Any Color"
        End If
    End Sub

    Private Sub btnIconMerge_Click(sender As Object, e As EventArgs) Handles btnIconMerge.Click
        If Not CanChangeThePanel() Then Return
        LayoutControlItem4.Visibility = DevExpress.XtraLayout.Utils.LayoutVisibility.Always
        If pnlObjects.Controls.Count > 0 Then
            If (TryCast(pnlObjects.Controls(0), ucIconMerge)) Is Nothing = True Then
                pnlObjects.Controls.Clear()
                Dim ucLib As New ucIconMerge
                ucLib.Dock = DockStyle.Fill
                ucLib.Paths = New List(Of String)
                ucLib.ShowSwitch = DevExpress.XtraLayout.Utils.LayoutVisibility.Never
                ucLib.Paths.Add(ucSelectedPath.Path)
                AddHandler ucLib.ChangeIcon, AddressOf ChangeIcon
                AddHandler ucLib.Close, AddressOf CloseWindow
                pnlObjects.Controls.Add(ucLib)
                lblTitle.Text = "Change Folder Icon Using Icon Merge"
            End If
        Else
            pnlObjects.Controls.Clear()
            Dim ucLib As New ucIconMerge
            ucLib.Dock = DockStyle.Fill
            ucLib.Paths = New List(Of String)
            ucLib.ShowSwitch = DevExpress.XtraLayout.Utils.LayoutVisibility.Never
            ucLib.Paths.Add(ucSelectedPath.Path)
            AddHandler ucLib.ChangeIcon, AddressOf ChangeIcon
            AddHandler ucLib.Close, AddressOf CloseWindow
            pnlObjects.Controls.Add(ucLib)
            lblTitle.Text = "Change Folder Icon Using Icon Merge"
        End If
    End Sub

    Private Sub btnFrom_Click(sender As Object, e As EventArgs) Handles btnFrom.Click
        If Not CanChangeThePanel() Then Return
        LayoutControlItem4.Visibility = DevExpress.XtraLayout.Utils.LayoutVisibility.Always
        If pnlObjects.Controls.Count > 0 Then
            If (TryCast(pnlObjects.Controls(0), ucFrom)) Is Nothing = True Then
                pnlObjects.Controls.Clear()
                Dim ucLib As New ucFrom
                ucLib.Dock = DockStyle.Fill
                ucLib.Paths = New List(Of String)
                ucLib.ShowSwitch = DevExpress.XtraLayout.Utils.LayoutVisibility.Never
                ucLib.Paths.Add(ucSelectedPath.Path)
                AddHandler ucLib.ChangeIcon, AddressOf ChangeIcon
                AddHandler ucLib.Close, AddressOf CloseWindow
                pnlObjects.Controls.Add(ucLib)
                lblTitle.Text = "Change Folder Icon From Any Source"
            End If
        Else
            pnlObjects.Controls.Clear()
            Dim ucLib As New ucFrom
            ucLib.Dock = DockStyle.Fill
            ucLib.Paths = New List(Of String)
            ucLib.ShowSwitch = DevExpress.XtraLayout.Utils.LayoutVisibility.Never
            ucLib.Paths.Add(ucSelectedPath.Path)
            AddHandler ucLib.ChangeIcon, AddressOf ChangeIcon
            AddHandler ucLib.Close, AddressOf CloseWindow
            pnlObjects.Controls.Add(ucLib)
            lblTitle.Text = "Change Folder Icon From Any Source"
        End If
    End Sub

    Private Sub btnWindowsIcons_Click(sender As Object, e As EventArgs) Handles btnWindowsIcons.Click
        If Not CanChangeThePanel() Then Return
        LayoutControlItem4.Visibility = DevExpress.XtraLayout.Utils.LayoutVisibility.Always
        If pnlObjects.Controls.Count > 0 Then
            If (TryCast(pnlObjects.Controls(0), ucWindowsIcons)) Is Nothing = True Then
                pnlObjects.Controls.Clear()
                Dim ucLib As New ucWindowsIcons
                ucLib.Dock = DockStyle.Fill
                ucLib.Paths = New List(Of String)
                ucLib.ShowSwitch = DevExpress.XtraLayout.Utils.LayoutVisibility.Never
                ucLib.Paths.Add(ucSelectedPath.Path)
                AddHandler ucLib.ChangeIcon, AddressOf ChangeIcon
                AddHandler ucLib.Close, AddressOf CloseWindow
                pnlObjects.Controls.Add(ucLib)
                lblTitle.Text = "Change Folder Icon Using Windows Icons"
            End If
        Else
            pnlObjects.Controls.Clear()
            Dim ucLib As New ucWindowsIcons
            ucLib.Dock = DockStyle.Fill
            ucLib.Paths = New List(Of String)
            ucLib.ShowSwitch = DevExpress.XtraLayout.Utils.LayoutVisibility.Never
            ucLib.Paths.Add(ucSelectedPath.Path)
            AddHandler ucLib.ChangeIcon, AddressOf ChangeIcon
            AddHandler ucLib.Close, AddressOf CloseWindow
            pnlObjects.Controls.Add(ucLib)
            lblTitle.Text = "Change Folder Icon Using Windows Icons"
        End If
    End Sub

    ''' <summary>
    ''' No CanChangeThePanel call here. The prompt only guards an Icon Factory already in the panel,
    ''' and in that case this handler leaves the panel unchanged anyway.
    ''' </summary>
    Private Sub btnIconFactory_Click(sender As Object, e As EventArgs) Handles btnIconFactory.Click
        LayoutControlItem4.Visibility = DevExpress.XtraLayout.Utils.LayoutVisibility.Always
        If pnlObjects.Controls.Count > 0 Then
            If (TryCast(pnlObjects.Controls(0), ucIconFactory)) Is Nothing = True Then
                pnlObjects.Controls.Clear()
                Dim ucLib As New ucIconFactory
                ucLib.Dock = DockStyle.Fill
                ucLib.Paths = New List(Of String)
                ucLib.ShowSwitch = DevExpress.XtraLayout.Utils.LayoutVisibility.Never
                ucLib.Paths.Add(ucSelectedPath.Path)
                AddHandler ucLib.ChangeIcon, AddressOf ChangeIcon
                AddHandler ucLib.Close, AddressOf CloseWindow
                pnlObjects.Controls.Add(ucLib)
                lblTitle.Text = "Change Folder Icon Using TelvaLin Icon Factory"
            End If
        Else
            pnlObjects.Controls.Clear()
            Dim ucLib As New ucIconFactory
            ucLib.Dock = DockStyle.Fill
            ucLib.Paths = New List(Of String)
            ucLib.ShowSwitch = DevExpress.XtraLayout.Utils.LayoutVisibility.Never
            ucLib.Paths.Add(ucSelectedPath.Path)
            AddHandler ucLib.ChangeIcon, AddressOf ChangeIcon
            AddHandler ucLib.Close, AddressOf CloseWindow
            pnlObjects.Controls.Add(ucLib)
            lblTitle.Text = "Change Folder Icon Using TelvaLin Icon Factory"
        End If
    End Sub

    Private Sub btnTexture_Click(sender As Object, e As EventArgs) Handles btnTexture.Click
        If Not CanChangeThePanel() Then Return
        LayoutControlItem4.Visibility = DevExpress.XtraLayout.Utils.LayoutVisibility.Always
        If pnlObjects.Controls.Count > 0 Then
            If (TryCast(pnlObjects.Controls(0), ucTexture)) Is Nothing = True Then
                pnlObjects.Controls.Clear()
                Dim ucLib As New ucTexture
                ucLib.Dock = DockStyle.Fill
                ucLib.Paths = New List(Of String)
                ucLib.ShowSwitch = DevExpress.XtraLayout.Utils.LayoutVisibility.Never
                ucLib.Paths.Add(ucSelectedPath.Path)
                AddHandler ucLib.ChangeIcon, AddressOf ChangeIcon
                AddHandler ucLib.Close, AddressOf CloseWindow
                pnlObjects.Controls.Add(ucLib)
                lblTitle.Text = "Change Folder Icon Using Windows Icons"
            End If
        Else
            pnlObjects.Controls.Clear()
            Dim ucLib As New ucTexture
            ucLib.Dock = DockStyle.Fill
            ucLib.Paths = New List(Of String)
            ucLib.ShowSwitch = DevExpress.XtraLayout.Utils.LayoutVisibility.Never
            ucLib.Paths.Add(ucSelectedPath.Path)
            AddHandler ucLib.ChangeIcon, AddressOf ChangeIcon
            AddHandler ucLib.Close, AddressOf CloseWindow
            pnlObjects.Controls.Add(ucLib)
            lblTitle.Text = "Change Folder Icon Using Windows Icons"
        End If
    End Sub

    ''' <summary>
    ''' Returns True when the hosted control may be replaced. The user is asked only when an Icon
    ''' Factory holds unfinished work. Answering Yes ("continue the design") returns False and keeps
    ''' the panel. Answering No returns True.
    ''' </summary>
    Public Function CanChangeThePanel() As Boolean
        If pnlObjects.Controls.Count = 0 Then Return True
        If TypeOf pnlObjects.Controls(0) Is ucIconFactory = False Then Return True
        ' A null annotation list means nothing has been drawn, so switching needs no prompt.
        If DirectCast(pnlObjects.Controls(0), ucIconFactory).Canvas1.BaseCanvas.gAnnotates Is Nothing Then Return True
        ' Unfinished work means either one annotation with no cover, or more than one annotation.
        ' Zero annotations, or one annotation with a cover, switches without asking.
        If DirectCast(pnlObjects.Controls(0), ucIconFactory).Canvas1.BaseCanvas.gAnnotates.Count = 1 And DirectCast(pnlObjects.Controls(0), ucIconFactory).Canvas1.BaseCanvas.HasCover = False Then
            If msgIconFactory.Show = Windows.Forms.DialogResult.No Then Return True Else Return False
        ElseIf DirectCast(pnlObjects.Controls(0), ucIconFactory).Canvas1.BaseCanvas.gAnnotates.Count > 1 Then
            If msgIconFactory.Show = Windows.Forms.DialogResult.No Then Return True Else Return False
        Else
            Return True
        End If
    End Function

    Private Sub btnBackgroundFromLib_Click(sender As Object, e As EventArgs) Handles btnBackgroundFromLib.Click
        If Not CanChangeThePanel() Then Return
        ' Background tools get only a Close handler. They receive no Paths and no ChangeIcon
        ' handler.
        If pnlObjects.Controls.Count > 0 Then
            If (TryCast(pnlObjects.Controls(0), ucChangeBackGroundLib)) Is Nothing = True Then
                pnlObjects.Controls.Clear()
                LayoutControlItem4.Visibility = DevExpress.XtraLayout.Utils.LayoutVisibility.Always
                Dim ucBack As New ucChangeBackGroundLib
                ucBack.Dock = DockStyle.Fill
                AddHandler ucBack.Close, AddressOf CloseWindow
                pnlObjects.Controls.Add(ucBack)
                lblTitle.Text = "Change Folder Background Using TelvaLin Background Library"
            End If
        Else
            pnlObjects.Controls.Clear()
            LayoutControlItem4.Visibility = DevExpress.XtraLayout.Utils.LayoutVisibility.Always
            Dim ucBack As New ucChangeBackGroundLib
            ucBack.Dock = DockStyle.Fill
            AddHandler ucBack.Close, AddressOf CloseWindow
            pnlObjects.Controls.Add(ucBack)
            lblTitle.Text = "Change Folder Background Using TelvaLin Background Library"
        End If
    End Sub

    Private Sub btnBackgroundFromFile_Click(sender As Object, e As EventArgs) Handles btnBackgroundFromFile.Click
        If Not CanChangeThePanel() Then Return
        If pnlObjects.Controls.Count > 0 Then
            If (TryCast(pnlObjects.Controls(0), ucChangeBackground)) Is Nothing = True Then
                pnlObjects.Controls.Clear()
                LayoutControlItem4.Visibility = DevExpress.XtraLayout.Utils.LayoutVisibility.Always
                Dim ucBack As New ucChangeBackground
                ucBack.Dock = DockStyle.Fill
                AddHandler ucBack.Close, AddressOf CloseWindow
                pnlObjects.Controls.Add(ucBack)
                lblTitle.Text = "Change Folder Background Using Any Image"
            End If
        Else
            pnlObjects.Controls.Clear()
            Dim ucBack As New ucChangeBackground
            LayoutControlItem4.Visibility = DevExpress.XtraLayout.Utils.LayoutVisibility.Always
            ucBack.Dock = DockStyle.Fill
            AddHandler ucBack.Close, AddressOf CloseWindow
            pnlObjects.Controls.Add(ucBack)
            lblTitle.Text = "Change Folder Background Using Any Image"
        End If
    End Sub

    ''' <summary>
    ''' Does nothing when no folder path is entered. Any exception from the removal is swallowed.
    ''' </summary>
    Public Sub RemoveIcon()
        Try
            If ucSelectedPath.txtSelectedPath.Text <> "" Then Conversions.RemoveCurrentIcon(ucSelectedPath.txtSelectedPath.Text, False)
        Catch
        End Try
    End Sub

    ''' <summary>
    ''' Applies the icon bytes to the selected folder. It then writes the same icon, pack and codes
    ''' to AppSettings.SettingsPath with the third argument True. If the first call throws, the
    ''' second call and both refreshes are skipped, and the error is swallowed.
    ''' </summary>
    Public Sub ChangeIcon(_Byte As Byte(), _Pack As String, _Code_1 As String, _Code_2 As String)
        Try
            If ucSelectedPath.txtSelectedPath.Text <> "" Then
                If Conversions.ChangeFolderIcon(ucSelectedPath.txtSelectedPath.Text, _Byte, False, _Pack, _Code_1, _Code_2) = Conversions.ChangeResults.AccessDenied Then
                    DevExpress.XtraEditors.XtraMessageBox.Show("The icon could not be written to " & ucSelectedPath.txtSelectedPath.Text)
                End If
                Conversions.ChangeFolderIcon(AppSettings.SettingsPath, _Byte, True, _Pack, _Code_1, _Code_2)
                ' The path control and then the tree are refreshed so the new icon shows without
                ' reselecting the folder.
                ucSelectedPath.RefreshIcon()
                RefreshTreeIcon()
            Else
                ' With an empty path nothing is written; the user is only told to pick a folder.
                msgPath.Show()
            End If
        Catch
        End Try
    End Sub

    ''' <summary>
    ''' The parent node is refreshed before the item itself. Any failure is ignored, for example
    ''' when nothing is selected or the item has no parent.
    ''' </summary>
    Public Sub RefreshTreeIcon()
        Try
            ExpTree1.SelectedItem.Parent.ResetIconIndex()
            ExpTree1.SelectedItem.Parent.UpdateRefresh(True, True)
            ExpTree1.SelectedItem.UpdateRefresh(True, True)
            ExpTree1.SelectedItem.ResetIconIndex()
        Catch
        End Try
    End Sub

    ''' <summary>
    ''' Hides rather than closes, matching frmMain_FormClosing, so this instance stays alive.
    ''' </summary>
    Public Sub CloseWindow()
        Me.Hide()
    End Sub

    Private Sub btnProject_Click(sender As Object, e As EventArgs) Handles btnProject.Click
        If Not CanChangeThePanel() Then Return
        LayoutControlItem4.Visibility = DevExpress.XtraLayout.Utils.LayoutVisibility.Never
        If pnlObjects.Controls.Count > 0 Then
            If (TryCast(pnlObjects.Controls(0), ucProjectCenter)) Is Nothing = True Then
                pnlObjects.Controls.Clear()
                Dim ucProject As New ucProjectCenter
                ucProject.Dock = DockStyle.Fill
                pnlObjects.Controls.Add(ucProject)
                lblTitle.Text = "Manage Icon Projects"
            End If
        Else
            pnlObjects.Controls.Clear()
            Dim ucProject As New ucProjectCenter
            ucProject.Dock = DockStyle.Fill
            pnlObjects.Controls.Add(ucProject)
            lblTitle.Text = "Manage Icon Projects"
        End If
    End Sub

    Private Sub CreateIconPack_Image(sender As Object, e As EventArgs) Handles btnCreatePackImage.Click
        If Not CanChangeThePanel() Then Return
        LayoutControlItem4.Visibility = DevExpress.XtraLayout.Utils.LayoutVisibility.Never
        If pnlObjects.Controls.Count > 0 Then
            If (TryCast(pnlObjects.Controls(0), ucCreateIconPackFromImages)) Is Nothing = True Then
                pnlObjects.Controls.Clear()
                Dim ucImages As New ucCreateIconPackFromImages
                ucImages.ofdOpenFile.Filter = "All Images (*.jpg;*.png;*.gif;*.bmp;*.tiff;*.tif)|*.jpg;*.png;*.gif;*.bmp;*.tiff;*.tif"
                ucImages.Dock = DockStyle.Fill
                pnlObjects.Controls.Add(ucImages)
                lblTitle.Text = "Create New Icon Packs Using Image Files"
            End If
        Else
            pnlObjects.Controls.Clear()
            Dim ucImages As New ucCreateIconPackFromImages
            ucImages.ofdOpenFile.Filter = "All Images (*.jpg;*.png;*.gif;*.bmp;*.tiff;*.tif)|*.jpg;*.png;*.gif;*.bmp;*.tiff;*.tif"
            ucImages.Dock = DockStyle.Fill
            pnlObjects.Controls.Add(ucImages)
            lblTitle.Text = "Create New Icon Packs Using Image Files"
        End If
    End Sub

    Private Sub CreateIconPack_OtherSources(sender As Object, e As EventArgs) Handles btnCreatePackOthers.Click
        If Not CanChangeThePanel() Then Return
        LayoutControlItem4.Visibility = DevExpress.XtraLayout.Utils.LayoutVisibility.Never
        If pnlObjects.Controls.Count > 0 Then
            If (TryCast(pnlObjects.Controls(0), ucCreateIconPackFromOtherSources)) Is Nothing = True Then
                pnlObjects.Controls.Clear()
                Dim ucImages As New ucCreateIconPackFromOtherSources
                ucImages.ofdOpenFile.Filter = "Icon File (*.ico;*.icl)|*.ico;*.icl|Resources File (*.exe;*.dll;*.ocx)|*.exe;*.dll;*.ocx"
                ucImages.Dock = DockStyle.Fill
                pnlObjects.Controls.Add(ucImages)
                lblTitle.Text = "Create New Icon Packs Using Other Supported Formats"
            End If
        Else
            pnlObjects.Controls.Clear()
            Dim ucImages As New ucCreateIconPackFromOtherSources
            ucImages.ofdOpenFile.Filter = "Icon File (*.ico;*.icl)|*.ico;*.icl|Resources File (*.exe;*.dll;*.ocx)|*.exe;*.dll;*.ocx"
            ucImages.Dock = DockStyle.Fill
            pnlObjects.Controls.Add(ucImages)
            lblTitle.Text = "Create New Icon Packs Using Other Supported Formats"
        End If
    End Sub

    Private Sub btnHelp_Click(sender As Object, e As EventArgs) Handles btnHelp.Click
        ' A missing or unopenable help file fails silently.
        Try : Process.Start(My.Application.Info.DirectoryPath & "\Help.chm") : Catch : End Try
    End Sub

    Private Sub btnActivate_Click(sender As Object, e As EventArgs) Handles btnActivate.Click
        AppSettings.TrayForm.mstLicense.ShowMessage()
    End Sub

    Private Sub btnLicenseDetails_Click(sender As Object, e As EventArgs) Handles btnLicenseDetails.Click
        AppSettings.TrayForm.mstLicense.ShowLicenseDetails()
    End Sub

    Private Sub btnDeactivate_Click(sender As Object, e As EventArgs) Handles btnDeactivate.Click
        If msgDeactivate.Show = Windows.Forms.DialogResult.Yes Then
            ' When Deactivate returns Abort, End stops the process at once. FormClosing handlers
            ' do not run, so the cancel in frmMain_FormClosing does not hold it.
            If AppSettings.TrayForm.mstLicense.Deactivate = DialogResult.Abort Then
                End
            End If
        End If
    End Sub

    Private Sub btnFolderIcon_Click(sender As Object, e As EventArgs) Handles btnFolderIcon.Click
        Process.Start("https://vendor.example/folder-icon/")
    End Sub

    Private Sub btnTelvaLin_Click(sender As Object, e As EventArgs) Handles btnTelvaLin.Click
        Process.Start("https://vendor.example/")
    End Sub

    Private Sub btnAbout_Click(sender As Object, e As EventArgs) Handles btnAbout.Click
        AppSettings.TrayForm.mstLicense.ShowAbout()
    End Sub

    ''' <summary>
    ''' Pushes the new folder into whatever control is hosted.
    ''' </summary>
    Private Sub ucSelectedPath_SelectedPathChanged() Handles ucSelectedPath.SelectedPathChanged
        Try
            ' Paths is reached by late binding, so any hosted control with a Paths member gets it.
            ' Controls without one throw, and the inner Catch lets the type-specific refreshes
            ' below still run.
            Try
                CObj(pnlObjects.Controls(0)).Paths = New List(Of String)
                CObj(pnlObjects.Controls(0)).Paths.Add(ucSelectedPath.Path)
            Catch
            End Try
            ' Only these three tools rebuild their content when the folder changes. The outer
            ' Catch covers an empty panel, where Controls(0) throws.
            If TypeOf pnlObjects.Controls(0) Is ucAnyColor Then CType(pnlObjects.Controls(0), ucAnyColor).PaintFolderPathChanged()
            If TypeOf pnlObjects.Controls(0) Is ucIconFactory Then CType(pnlObjects.Controls(0), ucIconFactory).LoadThumbnails()
            If TypeOf pnlObjects.Controls(0) Is ucFrom Then CType(pnlObjects.Controls(0), ucFrom).GetList()
        Catch

        End Try
    End Sub

    ''' <summary>
    ''' Closing is always cancelled and the form is hidden. The instance stored in
    ''' AppSettings.MainForm therefore stays valid and can be shown again.
    ''' </summary>
    Private Sub frmMain_FormClosing(sender As Object, e As FormClosingEventArgs) Handles MyBase.FormClosing
        e.Cancel = True
        Me.Hide()
    End Sub

    ''' <summary>
    ''' Shown fires only on the first display of a form instance. Because closing only hides this
    ''' form, the licence check below runs once per process.
    ''' </summary>
    Private Sub frmMain_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        If LicenseMonitor.GetCurrentLicense().GetLicenseStatus() = IntelliLock.Licensing.LicenseStatus.Licensed Then
            btnActivate.Visible = False
        End If
        AppSettings.TrayForm.Hide()
    End Sub

    Private Sub expExplorer_ExpTreeNodeSelected(SelPath As String, Item As ExpTreeLib.CShItem) Handles expExplorer.ExpTreeNodeSelected, ExpTree1.ExpTreeNodeSelected
        ' Tree icons are refreshed before the path is read. Failures here must not stop the path
        ' update, so they have their own Catch.
        Try
            Try
                Me.ExpTree1.SelectedItem.ClearItems(True, True)
                Me.ExpTree1.SelectedItem.ResetIconIndex()
                Me.ExpTree1.SelectedItem.UpdateRefresh(True, True)
                Me.ExpTree1.SelectedItem.Parent.ResetIconIndex()
                Me.ExpTree1.SelectedItem.Parent.UpdateRefresh(True, True)
            Catch
            End Try
            ' This shell item path is mapped to the Desktop folder on disk so it can be used as a
            ' real target.
            If Item.Path = "::{00021400-0000-0000-c000-000000000046}" Then
                ucSelectedPath.txtSelectedPath.Text = My.Computer.FileSystem.SpecialDirectories.Desktop
                Exit Sub
            End If
            ' Other paths starting with "::" name shell namespace items, not directories. The
            ' selected path is cleared, so ChangeIcon then shows msgPath instead of writing
            ' anything.
            If Item.Path.StartsWith("::") Then ucSelectedPath.txtSelectedPath.Text = "" : Exit Sub
            ucSelectedPath.txtSelectedPath.Text = Item.Path
        Catch
        End Try
    End Sub

    Private Sub AccordionControlElement2_Click(sender As Object, e As EventArgs) Handles AccordionControlElement2.Click
        Dim frmOffers As New frmLatestOffers
        frmOffers.ShowDialog()
    End Sub

    Private Sub AccordionControlElement1_Click(sender As Object, e As EventArgs) Handles AccordionControlElement1.Click
        AppSettings.TrayForm.mstLicense.CheckForUpdate()
    End Sub
End Class
End Namespace
