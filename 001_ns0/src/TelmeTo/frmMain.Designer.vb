Namespace TelmeTo
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frmMain
    Inherits DevExpress.XtraEditors.XtraForm

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMain))
        Dim SuperToolTip1 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem1 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem1 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Me.LayoutControl1 = New DevExpress.XtraLayout.LayoutControl()
        Me.ExpTree1 = New ExpTreeLib.ExpTree()
        Me.ucSelectedPath = New TelmeTo.ucPath()
        Me.lblTitle = New DevExpress.XtraEditors.LabelControl()
        Me.pnlObjects = New DevExpress.XtraEditors.PanelControl()
        Me.AccordionControl1 = New DevExpress.XtraBars.Navigation.AccordionControl()
        Me.AccordionContentContainer1 = New DevExpress.XtraBars.Navigation.AccordionContentContainer()
        Me.expExplorer = New ExpTreeLib.ExpTree()
        Me.gbExplorer = New DevExpress.XtraBars.Navigation.AccordionControlElement()
        Me.gbChangeIcon = New DevExpress.XtraBars.Navigation.AccordionControlElement()
        Me.btnIconLibrary = New DevExpress.XtraBars.Navigation.AccordionControlElement()
        Me.btnAnyColor = New DevExpress.XtraBars.Navigation.AccordionControlElement()
        Me.btnIconMerge = New DevExpress.XtraBars.Navigation.AccordionControlElement()
        Me.btnIconFactory = New DevExpress.XtraBars.Navigation.AccordionControlElement()
        Me.btnFrom = New DevExpress.XtraBars.Navigation.AccordionControlElement()
        Me.btnWindowsIcons = New DevExpress.XtraBars.Navigation.AccordionControlElement()
        Me.btnTexture = New DevExpress.XtraBars.Navigation.AccordionControlElement()
        Me.gbChangeBack = New DevExpress.XtraBars.Navigation.AccordionControlElement()
        Me.btnBackgroundFromLib = New DevExpress.XtraBars.Navigation.AccordionControlElement()
        Me.btnBackgroundFromFile = New DevExpress.XtraBars.Navigation.AccordionControlElement()
        Me.gbCreatePack = New DevExpress.XtraBars.Navigation.AccordionControlElement()
        Me.btnCreatePackImage = New DevExpress.XtraBars.Navigation.AccordionControlElement()
        Me.btnCreatePackOthers = New DevExpress.XtraBars.Navigation.AccordionControlElement()
        Me.gbTools = New DevExpress.XtraBars.Navigation.AccordionControlElement()
        Me.btnManageIconPacks = New DevExpress.XtraBars.Navigation.AccordionControlElement()
        Me.btnProject = New DevExpress.XtraBars.Navigation.AccordionControlElement()
        Me.btnManageBacks = New DevExpress.XtraBars.Navigation.AccordionControlElement()
        Me.btnMeregeIcons = New DevExpress.XtraBars.Navigation.AccordionControlElement()
        Me.btnSellSettings = New DevExpress.XtraBars.Navigation.AccordionControlElement()
        Me.AccordionControlElement18 = New DevExpress.XtraBars.Navigation.AccordionControlElement()
        Me.AccordionControlElement17 = New DevExpress.XtraBars.Navigation.AccordionControlElement()
        Me.gbHelp = New DevExpress.XtraBars.Navigation.AccordionControlElement()
        Me.btnHelp = New DevExpress.XtraBars.Navigation.AccordionControlElement()
        Me.btnActivate = New DevExpress.XtraBars.Navigation.AccordionControlElement()
        Me.btnLicenseDetails = New DevExpress.XtraBars.Navigation.AccordionControlElement()
        Me.btnDeactivate = New DevExpress.XtraBars.Navigation.AccordionControlElement()
        Me.btnFolderIcon = New DevExpress.XtraBars.Navigation.AccordionControlElement()
        Me.btnTelvaLin = New DevExpress.XtraBars.Navigation.AccordionControlElement()
        Me.AccordionControlElement2 = New DevExpress.XtraBars.Navigation.AccordionControlElement()
        Me.AccordionControlElement1 = New DevExpress.XtraBars.Navigation.AccordionControlElement()
        Me.btnAbout = New DevExpress.XtraBars.Navigation.AccordionControlElement()
        Me.LayoutControlGroup1 = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.LayoutControlItem2 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem3 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem4 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlGroup2 = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.LayoutControlItem5 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.EmptySpaceItem1 = New DevExpress.XtraLayout.EmptySpaceItem()
        Me.LayoutControlItem1 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.ofdOpenPack = New System.Windows.Forms.OpenFileDialog()
        Me.sfdExportPack = New System.Windows.Forms.SaveFileDialog()
        Me.msgDuplicate = New TelvaLin.Message.Message()
        Me.msgInstalled = New TelvaLin.Message.Message()
        Me.FormAssistant1 = New DevExpress.XtraBars.FormAssistant()
        Me.msgIconFactory = New TelvaLin.Message.Message()
        Me.msgDeactivate = New TelvaLin.Message.Message()
        Me.msgPath = New TelvaLin.Message.Message()
        Me.skn = New DevExpress.LookAndFeel.DefaultLookAndFeel(Me.components)
        CType(Me.LayoutControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.LayoutControl1.SuspendLayout()
        CType(Me.pnlObjects, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.AccordionControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.AccordionControl1.SuspendLayout()
        Me.AccordionContentContainer1.SuspendLayout()
        CType(Me.LayoutControlGroup1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlGroup2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.EmptySpaceItem1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'LayoutControl1
        '
        Me.LayoutControl1.AllowCustomization = False
        Me.LayoutControl1.Controls.Add(Me.ExpTree1)
        Me.LayoutControl1.Controls.Add(Me.ucSelectedPath)
        Me.LayoutControl1.Controls.Add(Me.lblTitle)
        Me.LayoutControl1.Controls.Add(Me.pnlObjects)
        Me.LayoutControl1.Controls.Add(Me.AccordionControl1)
        Me.LayoutControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LayoutControl1.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControl1.Name = "LayoutControl1"
        Me.LayoutControl1.OptionsCustomizationForm.DesignTimeCustomizationFormPositionAndSize = New System.Drawing.Rectangle(565, 412, 250, 350)
        Me.LayoutControl1.Root = Me.LayoutControlGroup1
        Me.LayoutControl1.Size = New System.Drawing.Size(1014, 666)
        Me.LayoutControl1.TabIndex = 0
        Me.LayoutControl1.Text = "LayoutControl1"
        '
        'ExpTree1
        '
        Me.ExpTree1.AllowFolderRename = False
        Me.ExpTree1.Cursor = System.Windows.Forms.Cursors.Default
        Me.ExpTree1.Location = New System.Drawing.Point(7, 27)
        Me.ExpTree1.Name = "ExpTree1"
        Me.ExpTree1.ShowHiddenFolders = False
        Me.ExpTree1.ShowRootLines = True
        Me.ExpTree1.Size = New System.Drawing.Size(224, 208)
        Me.ExpTree1.StartUpDirectory = ExpTreeLib.ExpTree.StartDir.Desktop
        Me.ExpTree1.TabIndex = 1
        '
        'ucSelectedPath
        '
        Me.ucSelectedPath.Location = New System.Drawing.Point(248, 4)
        Me.ucSelectedPath.MaximumSize = New System.Drawing.Size(0, 48)
        Me.ucSelectedPath.Name = "ucSelectedPath"
        Me.ucSelectedPath.Path = ""
        Me.ucSelectedPath.Size = New System.Drawing.Size(762, 48)
        Me.ucSelectedPath.TabIndex = 6
        '
        'lblTitle
        '
        Me.lblTitle.Appearance.Font = New System.Drawing.Font("Tahoma", 9.25!, System.Drawing.FontStyle.Bold)
        Me.lblTitle.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.lblTitle.LineVisible = True
        Me.lblTitle.Location = New System.Drawing.Point(248, 56)
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.Size = New System.Drawing.Size(762, 14)
        Me.lblTitle.StyleController = Me.LayoutControl1
        Me.lblTitle.TabIndex = 0
        Me.lblTitle.Text = "Change Folder Icon From Icon Library"
        '
        'pnlObjects
        '
        Me.pnlObjects.Location = New System.Drawing.Point(248, 74)
        Me.pnlObjects.Name = "pnlObjects"
        Me.pnlObjects.Size = New System.Drawing.Size(762, 588)
        Me.pnlObjects.TabIndex = 5
        '
        'AccordionControl1
        '
        Me.AccordionControl1.Controls.Add(Me.AccordionContentContainer1)
        Me.AccordionControl1.Elements.AddRange(New DevExpress.XtraBars.Navigation.AccordionControlElement() {Me.gbExplorer, Me.gbChangeIcon, Me.gbChangeBack, Me.gbCreatePack, Me.gbTools, Me.gbHelp})
        Me.AccordionControl1.ExpandElementMode = DevExpress.XtraBars.Navigation.ExpandElementMode.Single
        Me.AccordionControl1.Location = New System.Drawing.Point(4, 242)
        Me.AccordionControl1.MinimumSize = New System.Drawing.Size(200, 0)
        Me.AccordionControl1.Name = "AccordionControl1"
        Me.AccordionControl1.ScrollBarMode = DevExpress.XtraBars.Navigation.ScrollBarMode.Touch
        Me.AccordionControl1.Size = New System.Drawing.Size(230, 420)
        Me.AccordionControl1.StyleController = Me.LayoutControl1
        Me.AccordionControl1.TabIndex = 4
        Me.AccordionControl1.Text = "Tools"
        '
        'AccordionContentContainer1
        '
        Me.AccordionContentContainer1.Appearance.BackColor = System.Drawing.SystemColors.Control
        Me.AccordionContentContainer1.Appearance.Options.UseBackColor = True
        Me.AccordionContentContainer1.Controls.Add(Me.expExplorer)
        Me.AccordionContentContainer1.Name = "AccordionContentContainer1"
        Me.AccordionContentContainer1.Size = New System.Drawing.Size(228, 210)
        Me.AccordionContentContainer1.TabIndex = 1
        '
        'expExplorer
        '
        Me.expExplorer.AllowFolderRename = False
        Me.expExplorer.Cursor = System.Windows.Forms.Cursors.Default
        Me.expExplorer.Dock = System.Windows.Forms.DockStyle.Fill
        Me.expExplorer.Location = New System.Drawing.Point(0, 0)
        Me.expExplorer.Name = "expExplorer"
        Me.expExplorer.ShowHiddenFolders = False
        Me.expExplorer.ShowRootLines = True
        Me.expExplorer.Size = New System.Drawing.Size(228, 210)
        Me.expExplorer.StartUpDirectory = ExpTreeLib.ExpTree.StartDir.Desktop
        Me.expExplorer.TabIndex = 0
        '
        'gbExplorer
        '
        Me.gbExplorer.ContentContainer = Me.AccordionContentContainer1
        Me.gbExplorer.Image = Global.My.Resources.Resources.computer_16px
        Me.gbExplorer.Name = "gbExplorer"
        Me.gbExplorer.Style = DevExpress.XtraBars.Navigation.ElementStyle.Item
        Me.gbExplorer.Text = "Explorer"
        Me.gbExplorer.Visible = False
        '
        'gbChangeIcon
        '
        Me.gbChangeIcon.Elements.AddRange(New DevExpress.XtraBars.Navigation.AccordionControlElement() {Me.btnIconLibrary, Me.btnAnyColor, Me.btnIconMerge, Me.btnIconFactory, Me.btnFrom, Me.btnWindowsIcons, Me.btnTexture})
        Me.gbChangeIcon.Expanded = True
        Me.gbChangeIcon.Image = Global.My.Resources.Resources.Logo16
        Me.gbChangeIcon.Name = "gbChangeIcon"
        Me.gbChangeIcon.Text = "Change Folder Icon"
        '
        'btnIconLibrary
        '
        Me.btnIconLibrary.Image = Global.My.Resources.Resources.book_shelf_16px
        Me.btnIconLibrary.Name = "btnIconLibrary"
        Me.btnIconLibrary.Style = DevExpress.XtraBars.Navigation.ElementStyle.Item
        Me.btnIconLibrary.Text = "Icon Library"
        '
        'btnAnyColor
        '
        Me.btnAnyColor.Image = Global.My.Resources.Resources.paint_palette_16px
        Me.btnAnyColor.Name = "btnAnyColor"
        Me.btnAnyColor.Style = DevExpress.XtraBars.Navigation.ElementStyle.Item
        Me.btnAnyColor.Text = "Any Color"
        '
        'btnIconMerge
        '
        Me.btnIconMerge.Image = Global.My.Resources.Resources.merge_16px
        Me.btnIconMerge.Name = "btnIconMerge"
        Me.btnIconMerge.Style = DevExpress.XtraBars.Navigation.ElementStyle.Item
        Me.btnIconMerge.Text = "Merge Icon"
        '
        'btnIconFactory
        '
        Me.btnIconFactory.Image = Global.My.Resources.Resources.design_16px
        Me.btnIconFactory.Name = "btnIconFactory"
        Me.btnIconFactory.Style = DevExpress.XtraBars.Navigation.ElementStyle.Item
        Me.btnIconFactory.Text = "Icon Factory"
        '
        'btnFrom
        '
        Me.btnFrom.Image = Global.My.Resources.Resources.external_link_16px
        Me.btnFrom.Name = "btnFrom"
        Me.btnFrom.Style = DevExpress.XtraBars.Navigation.ElementStyle.Item
        Me.btnFrom.Text = "From ..."
        '
        'btnWindowsIcons
        '
        Me.btnWindowsIcons.Image = Global.My.Resources.Resources.windows_client_16px
        Me.btnWindowsIcons.Name = "btnWindowsIcons"
        Me.btnWindowsIcons.Style = DevExpress.XtraBars.Navigation.ElementStyle.Item
        Me.btnWindowsIcons.Text = "Windows Icons"
        '
        'btnTexture
        '
        Me.btnTexture.Image = CType(resources.GetObject("btnTexture.Image"), System.Drawing.Image)
        Me.btnTexture.Name = "btnTexture"
        Me.btnTexture.Style = DevExpress.XtraBars.Navigation.ElementStyle.Item
        Me.btnTexture.Text = "Texture (Image Overlay)"
        '
        'gbChangeBack
        '
        Me.gbChangeBack.Elements.AddRange(New DevExpress.XtraBars.Navigation.AccordionControlElement() {Me.btnBackgroundFromLib, Me.btnBackgroundFromFile})
        Me.gbChangeBack.Image = Global.My.Resources.Resources.panorama_16px
        Me.gbChangeBack.Name = "gbChangeBack"
        Me.gbChangeBack.Text = "Folder Background"
        '
        'btnBackgroundFromLib
        '
        Me.btnBackgroundFromLib.Image = Global.My.Resources.Resources.book_shelf_16px
        Me.btnBackgroundFromLib.Name = "btnBackgroundFromLib"
        Me.btnBackgroundFromLib.Style = DevExpress.XtraBars.Navigation.ElementStyle.Item
        Me.btnBackgroundFromLib.Text = "Background Library"
        '
        'btnBackgroundFromFile
        '
        Me.btnBackgroundFromFile.Image = Global.My.Resources.Resources.external_link_16px
        Me.btnBackgroundFromFile.Name = "btnBackgroundFromFile"
        Me.btnBackgroundFromFile.Style = DevExpress.XtraBars.Navigation.ElementStyle.Item
        Me.btnBackgroundFromFile.Text = "From ..."
        '
        'gbCreatePack
        '
        Me.gbCreatePack.Elements.AddRange(New DevExpress.XtraBars.Navigation.AccordionControlElement() {Me.btnCreatePackImage, Me.btnCreatePackOthers})
        Me.gbCreatePack.Image = Global.My.Resources.Resources.box_16px
        Me.gbCreatePack.Name = "gbCreatePack"
        Me.gbCreatePack.Text = "Create Icon Pack"
        '
        'btnCreatePackImage
        '
        Me.btnCreatePackImage.Image = Global.My.Resources.Resources.stack_of_photos_16px
        Me.btnCreatePackImage.Name = "btnCreatePackImage"
        Me.btnCreatePackImage.Style = DevExpress.XtraBars.Navigation.ElementStyle.Item
        Me.btnCreatePackImage.Text = "From Images"
        '
        'btnCreatePackOthers
        '
        Me.btnCreatePackOthers.Image = Global.My.Resources.Resources.documents_16px
        Me.btnCreatePackOthers.Name = "btnCreatePackOthers"
        Me.btnCreatePackOthers.Style = DevExpress.XtraBars.Navigation.ElementStyle.Item
        ToolTipTitleItem1.Appearance.Image = Global.My.Resources.Resources.info_16px
        ToolTipTitleItem1.Appearance.Options.UseImage = True
        ToolTipTitleItem1.Image = Global.My.Resources.Resources.info_16px
        ToolTipTitleItem1.Text = "Create Icon Pack From Other Sources"
        ToolTipItem1.LeftIndent = 6
        ToolTipItem1.Text = "You can create new icon packs from all supported icon souces (*.dll, *.exe, *.ocx" &
    ", *.icl, *.ico)"
        SuperToolTip1.Items.Add(ToolTipTitleItem1)
        SuperToolTip1.Items.Add(ToolTipItem1)
        Me.btnCreatePackOthers.SuperTip = SuperToolTip1
        Me.btnCreatePackOthers.Text = "From Other Sources"
        '
        'gbTools
        '
        Me.gbTools.Elements.AddRange(New DevExpress.XtraBars.Navigation.AccordionControlElement() {Me.btnManageIconPacks, Me.btnProject, Me.btnManageBacks, Me.btnMeregeIcons, Me.btnSellSettings, Me.AccordionControlElement18, Me.AccordionControlElement17})
        Me.gbTools.Image = Global.My.Resources.Resources.settings_16px
        Me.gbTools.Name = "gbTools"
        Me.gbTools.Text = "Tools"
        '
        'btnManageIconPacks
        '
        Me.btnManageIconPacks.Image = Global.My.Resources.Resources.open_box_16px
        Me.btnManageIconPacks.Name = "btnManageIconPacks"
        Me.btnManageIconPacks.Style = DevExpress.XtraBars.Navigation.ElementStyle.Item
        Me.btnManageIconPacks.Text = "Manage Icon Packs"
        '
        'btnProject
        '
        Me.btnProject.Image = CType(resources.GetObject("btnProject.Image"), System.Drawing.Image)
        Me.btnProject.Name = "btnProject"
        Me.btnProject.Style = DevExpress.XtraBars.Navigation.ElementStyle.Item
        Me.btnProject.Text = "Project Center"
        '
        'btnManageBacks
        '
        Me.btnManageBacks.Image = Global.My.Resources.Resources.pictures_folder_16px
        Me.btnManageBacks.Name = "btnManageBacks"
        Me.btnManageBacks.Style = DevExpress.XtraBars.Navigation.ElementStyle.Item
        Me.btnManageBacks.Text = "Manage Background"
        '
        'btnMeregeIcons
        '
        Me.btnMeregeIcons.Image = Global.My.Resources.Resources.query_inner_join_right_16px
        Me.btnMeregeIcons.Name = "btnMeregeIcons"
        Me.btnMeregeIcons.Style = DevExpress.XtraBars.Navigation.ElementStyle.Item
        Me.btnMeregeIcons.Text = "Manage Merge Icons"
        '
        'btnSellSettings
        '
        Me.btnSellSettings.Image = Global.My.Resources.Resources.start_menu_16px
        Me.btnSellSettings.Name = "btnSellSettings"
        Me.btnSellSettings.Style = DevExpress.XtraBars.Navigation.ElementStyle.Item
        Me.btnSellSettings.Text = "Settings"
        '
        'AccordionControlElement18
        '
        Me.AccordionControlElement18.Image = Global.My.Resources.Resources.windows_10_16px
        Me.AccordionControlElement18.Name = "AccordionControlElement18"
        Me.AccordionControlElement18.Style = DevExpress.XtraBars.Navigation.ElementStyle.Item
        Me.AccordionControlElement18.Text = "Windows Options"
        Me.AccordionControlElement18.Visible = False
        '
        'AccordionControlElement17
        '
        Me.AccordionControlElement17.Image = Global.My.Resources.Resources.toolbox_16px
        Me.AccordionControlElement17.Name = "AccordionControlElement17"
        Me.AccordionControlElement17.Style = DevExpress.XtraBars.Navigation.ElementStyle.Item
        Me.AccordionControlElement17.Text = "Shell Tools"
        Me.AccordionControlElement17.Visible = False
        '
        'gbHelp
        '
        Me.gbHelp.Elements.AddRange(New DevExpress.XtraBars.Navigation.AccordionControlElement() {Me.btnHelp, Me.btnActivate, Me.btnLicenseDetails, Me.btnDeactivate, Me.btnFolderIcon, Me.btnTelvaLin, Me.AccordionControlElement2, Me.AccordionControlElement1, Me.btnAbout})
        Me.gbHelp.Image = Global.My.Resources.Resources.help_16px
        Me.gbHelp.Name = "gbHelp"
        Me.gbHelp.Text = "Help"
        '
        'btnHelp
        '
        Me.btnHelp.Image = Global.My.Resources.Resources.user_manual_16px
        Me.btnHelp.Name = "btnHelp"
        Me.btnHelp.Style = DevExpress.XtraBars.Navigation.ElementStyle.Item
        Me.btnHelp.Text = "Help Content"
        '
        'btnActivate
        '
        Me.btnActivate.Image = Global.My.Resources.Resources.key_16px
        Me.btnActivate.Name = "btnActivate"
        Me.btnActivate.Style = DevExpress.XtraBars.Navigation.ElementStyle.Item
        Me.btnActivate.Text = "Activate"
        '
        'btnLicenseDetails
        '
        Me.btnLicenseDetails.Image = Global.My.Resources.Resources.diploma_1_16px
        Me.btnLicenseDetails.Name = "btnLicenseDetails"
        Me.btnLicenseDetails.Style = DevExpress.XtraBars.Navigation.ElementStyle.Item
        Me.btnLicenseDetails.Text = "License Details"
        '
        'btnDeactivate
        '
        Me.btnDeactivate.Image = Global.My.Resources.Resources.remove_key_16px
        Me.btnDeactivate.Name = "btnDeactivate"
        Me.btnDeactivate.Style = DevExpress.XtraBars.Navigation.ElementStyle.Item
        Me.btnDeactivate.Text = "Deactivate"
        '
        'btnFolderIcon
        '
        Me.btnFolderIcon.Image = Global.My.Resources.Resources.Logo16
        Me.btnFolderIcon.Name = "btnFolderIcon"
        Me.btnFolderIcon.Style = DevExpress.XtraBars.Navigation.ElementStyle.Item
        Me.btnFolderIcon.Text = "Folder Icon Pro Web Page"
        '
        'btnTelvaLin
        '
        Me.btnTelvaLin.Image = Global.My.Resources.Resources.TelvaLin_16x16
        Me.btnTelvaLin.Name = "btnTelvaLin"
        Me.btnTelvaLin.Style = DevExpress.XtraBars.Navigation.ElementStyle.Item
        Me.btnTelvaLin.Text = "TelvaLin Website"
        '
        'AccordionControlElement2
        '
        Me.AccordionControlElement2.Image = CType(resources.GetObject("AccordionControlElement2.Image"), System.Drawing.Image)
        Me.AccordionControlElement2.Name = "AccordionControlElement2"
        Me.AccordionControlElement2.Style = DevExpress.XtraBars.Navigation.ElementStyle.Item
        Me.AccordionControlElement2.Text = "TelvaLin Offers"
        '
        'AccordionControlElement1
        '
        Me.AccordionControlElement1.Image = CType(resources.GetObject("AccordionControlElement1.Image"), System.Drawing.Image)
        Me.AccordionControlElement1.Name = "AccordionControlElement1"
        Me.AccordionControlElement1.Style = DevExpress.XtraBars.Navigation.ElementStyle.Item
        Me.AccordionControlElement1.Text = "Check for Update"
        '
        'btnAbout
        '
        Me.btnAbout.Image = Global.My.Resources.Resources.info_16px
        Me.btnAbout.Name = "btnAbout"
        Me.btnAbout.Style = DevExpress.XtraBars.Navigation.ElementStyle.Item
        Me.btnAbout.Text = "About"
        '
        'LayoutControlGroup1
        '
        Me.LayoutControlGroup1.AppearanceGroup.FontStyleDelta = System.Drawing.FontStyle.Bold
        Me.LayoutControlGroup1.AppearanceGroup.Options.UseFont = True
        Me.LayoutControlGroup1.EnableIndentsWithoutBorders = DevExpress.Utils.DefaultBoolean.[True]
        Me.LayoutControlGroup1.GroupBordersVisible = False
        Me.LayoutControlGroup1.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem2, Me.LayoutControlItem3, Me.LayoutControlItem4, Me.LayoutControlGroup2, Me.EmptySpaceItem1, Me.LayoutControlItem1})
        Me.LayoutControlGroup1.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlGroup1.Name = "Root"
        Me.LayoutControlGroup1.Padding = New DevExpress.XtraLayout.Utils.Padding(2, 2, 2, 2)
        Me.LayoutControlGroup1.Size = New System.Drawing.Size(1014, 666)
        Me.LayoutControlGroup1.TextVisible = False
        '
        'LayoutControlItem2
        '
        Me.LayoutControlItem2.Control = Me.pnlObjects
        Me.LayoutControlItem2.Location = New System.Drawing.Point(244, 70)
        Me.LayoutControlItem2.Name = "LayoutControlItem2"
        Me.LayoutControlItem2.Size = New System.Drawing.Size(766, 592)
        Me.LayoutControlItem2.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem2.TextVisible = False
        '
        'LayoutControlItem3
        '
        Me.LayoutControlItem3.Control = Me.lblTitle
        Me.LayoutControlItem3.Location = New System.Drawing.Point(244, 52)
        Me.LayoutControlItem3.Name = "LayoutControlItem3"
        Me.LayoutControlItem3.Size = New System.Drawing.Size(766, 18)
        Me.LayoutControlItem3.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem3.TextVisible = False
        '
        'LayoutControlItem4
        '
        Me.LayoutControlItem4.Control = Me.ucSelectedPath
        Me.LayoutControlItem4.Location = New System.Drawing.Point(244, 0)
        Me.LayoutControlItem4.MaxSize = New System.Drawing.Size(0, 52)
        Me.LayoutControlItem4.MinSize = New System.Drawing.Size(451, 52)
        Me.LayoutControlItem4.Name = "LayoutControlItem4"
        Me.LayoutControlItem4.Size = New System.Drawing.Size(766, 52)
        Me.LayoutControlItem4.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        Me.LayoutControlItem4.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem4.TextVisible = False
        '
        'LayoutControlGroup2
        '
        Me.LayoutControlGroup2.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem5})
        Me.LayoutControlGroup2.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlGroup2.Name = "LayoutControlGroup2"
        Me.LayoutControlGroup2.Padding = New DevExpress.XtraLayout.Utils.Padding(0, 0, 0, 0)
        Me.LayoutControlGroup2.Size = New System.Drawing.Size(234, 238)
        Me.LayoutControlGroup2.Text = "Explorer"
        '
        'LayoutControlItem5
        '
        Me.LayoutControlItem5.Control = Me.ExpTree1
        Me.LayoutControlItem5.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem5.Name = "LayoutControlItem5"
        Me.LayoutControlItem5.Size = New System.Drawing.Size(228, 212)
        Me.LayoutControlItem5.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem5.TextVisible = False
        '
        'EmptySpaceItem1
        '
        Me.EmptySpaceItem1.AllowHotTrack = False
        Me.EmptySpaceItem1.Location = New System.Drawing.Point(234, 0)
        Me.EmptySpaceItem1.MaxSize = New System.Drawing.Size(10, 0)
        Me.EmptySpaceItem1.MinSize = New System.Drawing.Size(10, 10)
        Me.EmptySpaceItem1.Name = "EmptySpaceItem1"
        Me.EmptySpaceItem1.Size = New System.Drawing.Size(10, 662)
        Me.EmptySpaceItem1.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        Me.EmptySpaceItem1.TextSize = New System.Drawing.Size(0, 0)
        '
        'LayoutControlItem1
        '
        Me.LayoutControlItem1.Control = Me.AccordionControl1
        Me.LayoutControlItem1.Location = New System.Drawing.Point(0, 238)
        Me.LayoutControlItem1.MaxSize = New System.Drawing.Size(234, 0)
        Me.LayoutControlItem1.MinSize = New System.Drawing.Size(234, 20)
        Me.LayoutControlItem1.Name = "LayoutControlItem1"
        Me.LayoutControlItem1.Size = New System.Drawing.Size(234, 424)
        Me.LayoutControlItem1.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        Me.LayoutControlItem1.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem1.TextVisible = False
        '
        'ofdOpenPack
        '
        Me.ofdOpenPack.Filter = "TelmeTo Icon Pack (*.fip_pack)|*.fip_pack"
        Me.ofdOpenPack.Title = "Open Icon Pack"
        '
        'sfdExportPack
        '
        Me.sfdExportPack.Filter = "TelmeTo Icon Pack (*.fip_pack)|*.fip_pack"
        Me.sfdExportPack.Title = "Export Icon Pack"
        '
        'msgDuplicate
        '
        Me.msgDuplicate.Buttons = System.Windows.Forms.MessageBoxButtons.YesNo
        Me.msgDuplicate.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.msgDuplicate.FormLocation = New System.Drawing.Point(0, 0)
        Me.msgDuplicate.ParentForm = Nothing
        Me.msgDuplicate.Text = "The selected pack is already exists, do you want to replace it with the existing " &
    "pack?"
        Me.msgDuplicate.Title = "Icon Pack"
        Me.msgDuplicate.WinLocation = System.Windows.Forms.FormStartPosition.CenterScreen
        '
        'msgInstalled
        '
        Me.msgInstalled.Buttons = System.Windows.Forms.MessageBoxButtons.YesNo
        Me.msgInstalled.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.msgInstalled.FormLocation = New System.Drawing.Point(0, 0)
        Me.msgInstalled.ParentForm = Nothing
        Me.msgInstalled.Text = "The selected pack successfully installed."
        Me.msgInstalled.Title = "Icon Pack"
        Me.msgInstalled.WinLocation = System.Windows.Forms.FormStartPosition.CenterScreen
        '
        'msgIconFactory
        '
        Me.msgIconFactory.Buttons = System.Windows.Forms.MessageBoxButtons.YesNo
        Me.msgIconFactory.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.msgIconFactory.FormLocation = New System.Drawing.Point(0, 0)
        Me.msgIconFactory.ParentForm = Nothing
        Me.msgIconFactory.Text = "You have an unfinished icon in ""Icon Factory""." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "To continue the design click ""Yes"", otherwise to change the window click ""No""."
        Me.msgIconFactory.Title = "Icon Factory"
        Me.msgIconFactory.WinLocation = System.Windows.Forms.FormStartPosition.CenterScreen
        '
        'msgDeactivate
        '
        Me.msgDeactivate.Buttons = System.Windows.Forms.MessageBoxButtons.YesNo
        Me.msgDeactivate.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.msgDeactivate.FormLocation = New System.Drawing.Point(0, 0)
        Me.msgDeactivate.ParentForm = Nothing
        Me.msgDeactivate.Text = "Do you want to deactivate the software?"
        Me.msgDeactivate.Title = "Deactivate"
        Me.msgDeactivate.WinLocation = System.Windows.Forms.FormStartPosition.CenterScreen
        '
        'msgPath
        '
        Me.msgPath.Buttons = System.Windows.Forms.MessageBoxButtons.OK
        Me.msgPath.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.msgPath.FormLocation = New System.Drawing.Point(0, 0)
        Me.msgPath.ParentForm = Nothing
        Me.msgPath.Text = "To apply the folder icon, please select the folder path."
        Me.msgPath.Title = "Apply Icon"
        Me.msgPath.WinLocation = System.Windows.Forms.FormStartPosition.CenterScreen
        '
        'skn
        '
        Me.skn.LookAndFeel.SkinName = "Foggy"
        '
        'frmMain
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1014, 666)
        Me.Controls.Add(Me.LayoutControl1)
        Me.FormBorderEffect = DevExpress.XtraEditors.FormBorderEffect.Shadow
        Me.MinimumSize = New System.Drawing.Size(900, 610)
        Me.Name = "frmMain"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "TelmeTo"
        CType(Me.LayoutControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.LayoutControl1.ResumeLayout(False)
        CType(Me.pnlObjects, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.AccordionControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.AccordionControl1.ResumeLayout(False)
        Me.AccordionContentContainer1.ResumeLayout(False)
        CType(Me.LayoutControlGroup1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.EmptySpaceItem1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents LayoutControl1 As DevExpress.XtraLayout.LayoutControl
    Friend WithEvents AccordionControl1 As DevExpress.XtraBars.Navigation.AccordionControl
    Friend WithEvents gbChangeIcon As DevExpress.XtraBars.Navigation.AccordionControlElement
    Friend WithEvents LayoutControlGroup1 As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents btnIconLibrary As DevExpress.XtraBars.Navigation.AccordionControlElement
    Friend WithEvents btnIconMerge As DevExpress.XtraBars.Navigation.AccordionControlElement
    Friend WithEvents btnIconFactory As DevExpress.XtraBars.Navigation.AccordionControlElement
    Friend WithEvents btnFrom As DevExpress.XtraBars.Navigation.AccordionControlElement
    Friend WithEvents btnWindowsIcons As DevExpress.XtraBars.Navigation.AccordionControlElement
    Friend WithEvents gbChangeBack As DevExpress.XtraBars.Navigation.AccordionControlElement
    Friend WithEvents btnBackgroundFromLib As DevExpress.XtraBars.Navigation.AccordionControlElement
    Friend WithEvents btnBackgroundFromFile As DevExpress.XtraBars.Navigation.AccordionControlElement
    Friend WithEvents gbCreatePack As DevExpress.XtraBars.Navigation.AccordionControlElement
    Friend WithEvents btnCreatePackImage As DevExpress.XtraBars.Navigation.AccordionControlElement
    Friend WithEvents btnCreatePackOthers As DevExpress.XtraBars.Navigation.AccordionControlElement
    Friend WithEvents btnManageIconPacks As DevExpress.XtraBars.Navigation.AccordionControlElement
    Friend WithEvents btnManageBacks As DevExpress.XtraBars.Navigation.AccordionControlElement
    Friend WithEvents gbTools As DevExpress.XtraBars.Navigation.AccordionControlElement
    Friend WithEvents btnSellSettings As DevExpress.XtraBars.Navigation.AccordionControlElement
    Friend WithEvents AccordionControlElement18 As DevExpress.XtraBars.Navigation.AccordionControlElement
    Friend WithEvents AccordionControlElement17 As DevExpress.XtraBars.Navigation.AccordionControlElement
    Friend WithEvents gbHelp As DevExpress.XtraBars.Navigation.AccordionControlElement
    Friend WithEvents btnHelp As DevExpress.XtraBars.Navigation.AccordionControlElement
    Friend WithEvents btnActivate As DevExpress.XtraBars.Navigation.AccordionControlElement
    Friend WithEvents btnLicenseDetails As DevExpress.XtraBars.Navigation.AccordionControlElement
    Friend WithEvents btnDeactivate As DevExpress.XtraBars.Navigation.AccordionControlElement
    Friend WithEvents btnFolderIcon As DevExpress.XtraBars.Navigation.AccordionControlElement
    Friend WithEvents btnTelvaLin As DevExpress.XtraBars.Navigation.AccordionControlElement
    Friend WithEvents btnAbout As DevExpress.XtraBars.Navigation.AccordionControlElement
    Friend WithEvents ofdOpenPack As OpenFileDialog
    Friend WithEvents sfdExportPack As SaveFileDialog
    Friend WithEvents msgDuplicate As TelvaLin.Message.Message
    Friend WithEvents msgInstalled As TelvaLin.Message.Message
    Friend WithEvents pnlObjects As DevExpress.XtraEditors.PanelControl
    Friend WithEvents LayoutControlItem2 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents FormAssistant1 As DevExpress.XtraBars.FormAssistant
    Friend WithEvents btnAnyColor As DevExpress.XtraBars.Navigation.AccordionControlElement
    Friend WithEvents btnMeregeIcons As DevExpress.XtraBars.Navigation.AccordionControlElement
    Friend WithEvents msgIconFactory As TelvaLin.Message.Message
    Friend WithEvents lblTitle As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LayoutControlItem3 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents ucSelectedPath As ucPath
    Friend WithEvents LayoutControlItem4 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents EmptySpaceItem1 As DevExpress.XtraLayout.EmptySpaceItem
    Friend WithEvents msgDeactivate As TelvaLin.Message.Message
    Friend WithEvents msgPath As TelvaLin.Message.Message
    Friend WithEvents gbExplorer As DevExpress.XtraBars.Navigation.AccordionControlElement
    Friend WithEvents AccordionContentContainer1 As DevExpress.XtraBars.Navigation.AccordionContentContainer
    Friend WithEvents expExplorer As ExpTreeLib.ExpTree
    Friend WithEvents skn As DevExpress.LookAndFeel.DefaultLookAndFeel
    Friend WithEvents ExpTree1 As ExpTreeLib.ExpTree
    Friend WithEvents LayoutControlItem5 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlGroup2 As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents btnTexture As DevExpress.XtraBars.Navigation.AccordionControlElement
    Friend WithEvents AccordionControlElement2 As DevExpress.XtraBars.Navigation.AccordionControlElement
    Friend WithEvents AccordionControlElement1 As DevExpress.XtraBars.Navigation.AccordionControlElement
    Friend WithEvents LayoutControlItem1 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents btnProject As DevExpress.XtraBars.Navigation.AccordionControlElement
End Class
End Namespace
