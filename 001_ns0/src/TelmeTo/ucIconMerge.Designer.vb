Namespace TelmeTo
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ucIconMerge
    Inherits DevExpress.XtraEditors.XtraUserControl

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ucIconMerge))
        Dim SerializableAppearanceObject1 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject2 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject3 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Me.LayoutControl1 = New DevExpress.XtraLayout.LayoutControl()
        Me.SimpleButton2 = New DevExpress.XtraEditors.SimpleButton()
        Me.btnSwitchTo = New DevExpress.XtraEditors.SimpleButton()
        Me.cpcColor = New TelmeTo.ucColorSettings()
        Me.gc01 = New DevExpress.XtraGrid.GridControl()
        Me.dgv01 = New DevExpress.XtraGrid.Views.WinExplorer.WinExplorerView()
        Me.clmImage = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.clmTitle = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.lblWebsite = New System.Windows.Forms.LinkLabel()
        Me.CheckEdit1 = New DevExpress.XtraEditors.CheckEdit()
        Me.SimpleButton1 = New DevExpress.XtraEditors.SimpleButton()
        Me.SearchControl1 = New DevExpress.XtraEditors.SearchControl()
        Me.chkKeepRatio = New DevExpress.XtraEditors.CheckEdit()
        Me.pbIconMerge = New DevExpress.XtraEditors.PictureEdit()
        Me.txtImage = New DevExpress.XtraEditors.ButtonEdit()
        Me.LabelControl2 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl()
        Me.txtY = New DevExpress.XtraEditors.SpinEdit()
        Me.txtX = New DevExpress.XtraEditors.SpinEdit()
        Me.chkAspectRatio = New DevExpress.XtraEditors.CheckEdit()
        Me.tbWidth = New System.Windows.Forms.TrackBar()
        Me.tbHeight = New System.Windows.Forms.TrackBar()
        Me.cbIconPacks = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.btnApply = New DevExpress.XtraEditors.SimpleButton()
        Me.btnClose = New DevExpress.XtraEditors.SimpleButton()
        Me.gc00 = New DevExpress.XtraGrid.GridControl()
        Me.dgv00 = New DevExpress.XtraGrid.Views.WinExplorer.WinExplorerView()
        Me.clmLogo = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.clmName = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.Canvas1 = New TelvaLin.Paint.Canvas()
        Me.LayoutControlItem4 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem9 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlGroup1 = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.EmptySpaceItem1 = New DevExpress.XtraLayout.EmptySpaceItem()
        Me.LayoutControlItem5 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem6 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.item0 = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.LayoutControlItem2 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem21 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem23 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.tpMergeSource = New DevExpress.XtraLayout.TabbedControlGroup()
        Me.item1 = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.LayoutControlItem7 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem8 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem18 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlGroup2 = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.LayoutControlItem15 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem16 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem17 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem20 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem22 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.EmptySpaceItem2 = New DevExpress.XtraLayout.EmptySpaceItem()
        Me.item3 = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.LayoutControlItem1 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem13 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem10 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem19 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem11 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem12 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.EmptySpaceItem3 = New DevExpress.XtraLayout.EmptySpaceItem()
        Me.LayoutControlItem3 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem14 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.ofdImage = New System.Windows.Forms.OpenFileDialog()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.ColorPickerToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.msgUnRegistered = New TelvaLin.Message.Message()
        CType(Me.LayoutControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.LayoutControl1.SuspendLayout()
        CType(Me.gc01, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgv01, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CheckEdit1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SearchControl1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkKeepRatio.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbIconMerge.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtImage.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtY.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtX.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkAspectRatio.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbWidth, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbHeight, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cbIconPacks.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gc00, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgv00, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlGroup1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.EmptySpaceItem1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.item0, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem21, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem23, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tpMergeSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.item1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem18, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlGroup2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem15, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem16, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem17, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem20, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem22, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.EmptySpaceItem2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.item3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem13, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem19, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem12, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.EmptySpaceItem3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem14, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MenuStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'LayoutControl1
        '
        Me.LayoutControl1.AllowCustomization = False
        Me.LayoutControl1.Controls.Add(Me.SimpleButton2)
        Me.LayoutControl1.Controls.Add(Me.btnSwitchTo)
        Me.LayoutControl1.Controls.Add(Me.cpcColor)
        Me.LayoutControl1.Controls.Add(Me.gc01)
        Me.LayoutControl1.Controls.Add(Me.lblWebsite)
        Me.LayoutControl1.Controls.Add(Me.CheckEdit1)
        Me.LayoutControl1.Controls.Add(Me.SimpleButton1)
        Me.LayoutControl1.Controls.Add(Me.SearchControl1)
        Me.LayoutControl1.Controls.Add(Me.chkKeepRatio)
        Me.LayoutControl1.Controls.Add(Me.pbIconMerge)
        Me.LayoutControl1.Controls.Add(Me.txtImage)
        Me.LayoutControl1.Controls.Add(Me.LabelControl2)
        Me.LayoutControl1.Controls.Add(Me.LabelControl1)
        Me.LayoutControl1.Controls.Add(Me.txtY)
        Me.LayoutControl1.Controls.Add(Me.txtX)
        Me.LayoutControl1.Controls.Add(Me.chkAspectRatio)
        Me.LayoutControl1.Controls.Add(Me.tbWidth)
        Me.LayoutControl1.Controls.Add(Me.tbHeight)
        Me.LayoutControl1.Controls.Add(Me.cbIconPacks)
        Me.LayoutControl1.Controls.Add(Me.btnApply)
        Me.LayoutControl1.Controls.Add(Me.btnClose)
        Me.LayoutControl1.Controls.Add(Me.gc00)
        Me.LayoutControl1.Controls.Add(Me.Canvas1)
        Me.LayoutControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LayoutControl1.HiddenItems.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem4, Me.LayoutControlItem9})
        Me.LayoutControl1.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControl1.Name = "LayoutControl1"
        Me.LayoutControl1.OptionsCustomizationForm.DesignTimeCustomizationFormPositionAndSize = New System.Drawing.Rectangle(675, 350, 250, 350)
        Me.LayoutControl1.Root = Me.LayoutControlGroup1
        Me.LayoutControl1.Size = New System.Drawing.Size(798, 480)
        Me.LayoutControl1.TabIndex = 0
        Me.LayoutControl1.Text = "LayoutControl1"
        '
        'SimpleButton2
        '
        Me.SimpleButton2.Location = New System.Drawing.Point(330, 415)
        Me.SimpleButton2.Name = "SimpleButton2"
        Me.SimpleButton2.Size = New System.Drawing.Size(98, 22)
        Me.SimpleButton2.StyleController = Me.LayoutControl1
        Me.SimpleButton2.TabIndex = 32
        Me.SimpleButton2.Text = "Edit Shape"
        '
        'btnSwitchTo
        '
        Me.btnSwitchTo.Image = CType(resources.GetObject("btnSwitchTo.Image"), System.Drawing.Image)
        Me.btnSwitchTo.Location = New System.Drawing.Point(4, 446)
        Me.btnSwitchTo.MinimumSize = New System.Drawing.Size(90, 25)
        Me.btnSwitchTo.Name = "btnSwitchTo"
        Me.btnSwitchTo.Size = New System.Drawing.Size(90, 30)
        Me.btnSwitchTo.StyleController = Me.LayoutControl1
        Me.btnSwitchTo.TabIndex = 21
        Me.btnSwitchTo.Text = "Switch to..."
        '
        'cpcColor
        '
        Me.cpcColor.Location = New System.Drawing.Point(539, 152)
        Me.cpcColor.Name = "cpcColor"
        Me.cpcColor.SelectedColor = System.Drawing.Color.FromArgb(CType(CType(246, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(111, Byte), Integer))
        Me.cpcColor.Size = New System.Drawing.Size(250, 74)
        Me.cpcColor.TabIndex = 31
        '
        'gc01
        '
        Me.gc01.Location = New System.Drawing.Point(539, 314)
        Me.gc01.MainView = Me.dgv01
        Me.gc01.Name = "gc01"
        Me.gc01.Size = New System.Drawing.Size(250, 123)
        Me.gc01.TabIndex = 6
        Me.gc01.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.dgv01})
        '
        'dgv01
        '
        Me.dgv01.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.clmImage, Me.clmTitle})
        Me.dgv01.ColumnSet.ExtraLargeImageColumn = Me.clmImage
        Me.dgv01.ColumnSet.LargeImageColumn = Me.clmImage
        Me.dgv01.ColumnSet.MediumImageColumn = Me.clmImage
        Me.dgv01.ColumnSet.SmallImageColumn = Me.clmImage
        Me.dgv01.ColumnSet.TextColumn = Me.clmTitle
        Me.dgv01.GridControl = Me.gc01
        Me.dgv01.Name = "dgv01"
        '
        'clmImage
        '
        Me.clmImage.Caption = "Image"
        Me.clmImage.FieldName = "clmImage"
        Me.clmImage.Name = "clmImage"
        Me.clmImage.Visible = True
        Me.clmImage.VisibleIndex = 0
        '
        'clmTitle
        '
        Me.clmTitle.Caption = "Title"
        Me.clmTitle.FieldName = "clmTitle"
        Me.clmTitle.Name = "clmTitle"
        Me.clmTitle.Visible = True
        Me.clmTitle.VisibleIndex = 0
        '
        'lblWebsite
        '
        Me.lblWebsite.Location = New System.Drawing.Point(98, 463)
        Me.lblWebsite.MaximumSize = New System.Drawing.Size(294, 13)
        Me.lblWebsite.MinimumSize = New System.Drawing.Size(294, 13)
        Me.lblWebsite.Name = "lblWebsite"
        Me.lblWebsite.Size = New System.Drawing.Size(294, 13)
        Me.lblWebsite.TabIndex = 30
        Me.lblWebsite.TabStop = True
        Me.lblWebsite.Text = "For more icon packs and templates please click here."
        Me.lblWebsite.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'CheckEdit1
        '
        Me.CheckEdit1.Location = New System.Drawing.Point(539, 129)
        Me.CheckEdit1.Name = "CheckEdit1"
        Me.CheckEdit1.Properties.Caption = "Folder Top Layer Transparency"
        Me.CheckEdit1.Size = New System.Drawing.Size(250, 19)
        Me.CheckEdit1.StyleController = Me.LayoutControl1
        Me.CheckEdit1.TabIndex = 21
        '
        'SimpleButton1
        '
        Me.SimpleButton1.Image = Global.My.Resources.Resources.color_dropper_16px
        Me.SimpleButton1.Location = New System.Drawing.Point(516, 446)
        Me.SimpleButton1.MinimumSize = New System.Drawing.Size(90, 25)
        Me.SimpleButton1.Name = "SimpleButton1"
        Me.SimpleButton1.Size = New System.Drawing.Size(90, 30)
        Me.SimpleButton1.StyleController = Me.LayoutControl1
        Me.SimpleButton1.TabIndex = 9
        Me.SimpleButton1.Text = "Color Picker"
        Me.SimpleButton1.ToolTip = "Press Alt+F3 to go to color picker mode"
        Me.SimpleButton1.ToolTipTitle = "Color Picker"
        '
        'SearchControl1
        '
        Me.SearchControl1.Client = Me.gc01
        Me.SearchControl1.Location = New System.Drawing.Point(592, 290)
        Me.SearchControl1.Name = "SearchControl1"
        Me.SearchControl1.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Repository.ClearButton(), New DevExpress.XtraEditors.Repository.SearchButton()})
        Me.SearchControl1.Properties.Client = Me.gc01
        Me.SearchControl1.Size = New System.Drawing.Size(197, 20)
        Me.SearchControl1.StyleController = Me.LayoutControl1
        Me.SearchControl1.TabIndex = 20
        '
        'chkKeepRatio
        '
        Me.chkKeepRatio.EditValue = CType(True, Object)
        Me.chkKeepRatio.Location = New System.Drawing.Point(539, 292)
        Me.chkKeepRatio.Name = "chkKeepRatio"
        Me.chkKeepRatio.Properties.Caption = "Keep Aspect Ratio"
        Me.chkKeepRatio.Size = New System.Drawing.Size(250, 19)
        Me.chkKeepRatio.StyleController = Me.LayoutControl1
        Me.chkKeepRatio.TabIndex = 19
        '
        'pbIconMerge
        '
        Me.pbIconMerge.Location = New System.Drawing.Point(539, 331)
        Me.pbIconMerge.Name = "pbIconMerge"
        Me.pbIconMerge.Properties.ShowCameraMenuItem = DevExpress.XtraEditors.Controls.CameraMenuItemVisibility.[Auto]
        Me.pbIconMerge.Properties.ShowMenu = False
        Me.pbIconMerge.Properties.SizeMode = DevExpress.XtraEditors.Controls.PictureSizeMode.Zoom
        Me.pbIconMerge.Size = New System.Drawing.Size(250, 106)
        Me.pbIconMerge.StyleController = Me.LayoutControl1
        Me.pbIconMerge.TabIndex = 18
        '
        'txtImage
        '
        Me.txtImage.Location = New System.Drawing.Point(592, 266)
        Me.txtImage.Name = "txtImage"
        Me.txtImage.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "", -1, True, True, False, DevExpress.XtraEditors.ImageLocation.MiddleCenter, My.Resources.Resources.folder_open, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject1, "", Nothing, Nothing, True), New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "", -1, True, True, False, DevExpress.XtraEditors.ImageLocation.MiddleCenter, My.Resources.Resources.crop_16px, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject2, "", Nothing, Nothing, True), New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "", -1, True, True, False, DevExpress.XtraEditors.ImageLocation.MiddleCenter, My.Resources.Resources.refresh_16px, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject3, "", Nothing, Nothing, True)})
        Me.txtImage.Size = New System.Drawing.Size(197, 22)
        Me.txtImage.StyleController = Me.LayoutControl1
        Me.txtImage.TabIndex = 17
        '
        'LabelControl2
        '
        Me.LabelControl2.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.LabelControl2.Location = New System.Drawing.Point(98, 446)
        Me.LabelControl2.Name = "LabelControl2"
        Me.LabelControl2.Size = New System.Drawing.Size(294, 13)
        Me.LabelControl2.StyleController = Me.LayoutControl1
        Me.LabelControl2.TabIndex = 16
        Me.LabelControl2.Text = "Use Arrow Keys to Move the Image Overlay"
        '
        'LabelControl1
        '
        Me.LabelControl1.Appearance.Font = New System.Drawing.Font("Tahoma", 9.25!, System.Drawing.FontStyle.Bold)
        Me.LabelControl1.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.LabelControl1.LineVisible = True
        Me.LabelControl1.Location = New System.Drawing.Point(9, 397)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(504, 14)
        Me.LabelControl1.StyleController = Me.LayoutControl1
        Me.LabelControl1.TabIndex = 15
        Me.LabelControl1.Text = "Image Options"
        '
        'txtY
        '
        Me.txtY.EditValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.txtY.Location = New System.Drawing.Point(246, 415)
        Me.txtY.Name = "txtY"
        Me.txtY.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!)
        Me.txtY.Properties.Appearance.Options.UseFont = True
        Me.txtY.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.txtY.Properties.Mask.EditMask = "f0"
        Me.txtY.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.txtY.Size = New System.Drawing.Size(80, 22)
        Me.txtY.StyleController = Me.LayoutControl1
        Me.txtY.TabIndex = 14
        '
        'txtX
        '
        Me.txtX.EditValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.txtX.Location = New System.Drawing.Point(157, 415)
        Me.txtX.Name = "txtX"
        Me.txtX.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!)
        Me.txtX.Properties.Appearance.Options.UseFont = True
        Me.txtX.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.txtX.Properties.Mask.EditMask = "f0"
        Me.txtX.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.txtX.Size = New System.Drawing.Size(70, 22)
        Me.txtX.StyleController = Me.LayoutControl1
        Me.txtX.TabIndex = 13
        '
        'chkAspectRatio
        '
        Me.chkAspectRatio.EditValue = CType(True, Object)
        Me.chkAspectRatio.Location = New System.Drawing.Point(9, 415)
        Me.chkAspectRatio.Name = "chkAspectRatio"
        Me.chkAspectRatio.Properties.AutoHeight = False
        Me.chkAspectRatio.Properties.Caption = "Keep Aspect Ratio"
        Me.chkAspectRatio.Size = New System.Drawing.Size(129, 22)
        Me.chkAspectRatio.StyleController = Me.LayoutControl1
        Me.chkAspectRatio.TabIndex = 12
        '
        'tbWidth
        '
        Me.tbWidth.AutoSize = False
        Me.tbWidth.Location = New System.Drawing.Point(10, 442)
        Me.tbWidth.Maximum = 512
        Me.tbWidth.Minimum = 64
        Me.tbWidth.Name = "tbWidth"
        Me.tbWidth.Size = New System.Drawing.Size(248, 33)
        Me.tbWidth.TabIndex = 11
        Me.tbWidth.Value = 150
        '
        'tbHeight
        '
        Me.tbHeight.AutoSize = False
        Me.tbHeight.Location = New System.Drawing.Point(136, 442)
        Me.tbHeight.Maximum = 512
        Me.tbHeight.Minimum = 64
        Me.tbHeight.MinimumSize = New System.Drawing.Size(0, 25)
        Me.tbHeight.Name = "tbHeight"
        Me.tbHeight.Size = New System.Drawing.Size(122, 33)
        Me.tbHeight.TabIndex = 10
        Me.tbHeight.Value = 150
        '
        'cbIconPacks
        '
        Me.cbIconPacks.Location = New System.Drawing.Point(592, 266)
        Me.cbIconPacks.Name = "cbIconPacks"
        Me.cbIconPacks.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cbIconPacks.Properties.Sorted = True
        Me.cbIconPacks.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cbIconPacks.Size = New System.Drawing.Size(197, 20)
        Me.cbIconPacks.StyleController = Me.LayoutControl1
        Me.cbIconPacks.TabIndex = 9
        '
        'btnApply
        '
        Me.btnApply.Image = Global.My.Resources.Resources.ok_16px
        Me.btnApply.Location = New System.Drawing.Point(610, 446)
        Me.btnApply.MinimumSize = New System.Drawing.Size(90, 25)
        Me.btnApply.Name = "btnApply"
        Me.btnApply.Size = New System.Drawing.Size(90, 30)
        Me.btnApply.StyleController = Me.LayoutControl1
        Me.btnApply.TabIndex = 8
        Me.btnApply.Text = "Apply"
        '
        'btnClose
        '
        Me.btnClose.Image = Global.My.Resources.Resources.close_window_16px
        Me.btnClose.Location = New System.Drawing.Point(704, 446)
        Me.btnClose.MinimumSize = New System.Drawing.Size(90, 25)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(90, 30)
        Me.btnClose.StyleController = Me.LayoutControl1
        Me.btnClose.TabIndex = 7
        Me.btnClose.Text = "Close"
        '
        'gc00
        '
        Me.gc00.Location = New System.Drawing.Point(539, 28)
        Me.gc00.MainView = Me.dgv00
        Me.gc00.MinimumSize = New System.Drawing.Size(250, 0)
        Me.gc00.Name = "gc00"
        Me.gc00.Size = New System.Drawing.Size(250, 97)
        Me.gc00.TabIndex = 5
        Me.gc00.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.dgv00})
        '
        'dgv00
        '
        Me.dgv00.Appearance.ItemHovered.Font = New System.Drawing.Font("Tahoma", 9.25!)
        Me.dgv00.Appearance.ItemHovered.Options.UseFont = True
        Me.dgv00.Appearance.ItemNormal.Font = New System.Drawing.Font("Tahoma", 9.25!)
        Me.dgv00.Appearance.ItemNormal.Options.UseFont = True
        Me.dgv00.Appearance.ItemPressed.Font = New System.Drawing.Font("Tahoma", 9.25!)
        Me.dgv00.Appearance.ItemPressed.Options.UseFont = True
        Me.dgv00.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.clmLogo, Me.clmName})
        Me.dgv00.ColumnSet.ExtraLargeImageColumn = Me.clmLogo
        Me.dgv00.ColumnSet.LargeImageColumn = Me.clmLogo
        Me.dgv00.ColumnSet.MediumImageColumn = Me.clmLogo
        Me.dgv00.ColumnSet.SmallImageColumn = Me.clmLogo
        Me.dgv00.ColumnSet.TextColumn = Me.clmName
        Me.dgv00.GridControl = Me.gc00
        Me.dgv00.Name = "dgv00"
        Me.dgv00.OptionsView.Style = DevExpress.XtraGrid.Views.WinExplorer.WinExplorerViewStyle.Medium
        Me.dgv00.OptionsViewStyles.Content.ItemWidth = 248
        '
        'clmLogo
        '
        Me.clmLogo.Caption = "Logo"
        Me.clmLogo.FieldName = "clmLogo"
        Me.clmLogo.Name = "clmLogo"
        Me.clmLogo.OptionsColumn.AllowEdit = False
        Me.clmLogo.Visible = True
        Me.clmLogo.VisibleIndex = 0
        '
        'clmName
        '
        Me.clmName.Caption = "Name"
        Me.clmName.FieldName = "clmPackName"
        Me.clmName.Name = "clmName"
        Me.clmName.OptionsColumn.AllowEdit = False
        Me.clmName.Visible = True
        Me.clmName.VisibleIndex = 0
        '
        'Canvas1
        '
        Me.Canvas1.AllowAddElements = True
        Me.Canvas1.AllowClearSelection = True
        Me.Canvas1.AllowDelete = False
        Me.Canvas1.AllowOrder = True
        Me.Canvas1.AnnotatedImage = Nothing
        Me.Canvas1.BackColor = System.Drawing.Color.White
        Me.Canvas1.BaseColor = ""
        Me.Canvas1.CurrgAnnotater = Nothing
        Me.Canvas1.CustomBackColor = ""
        Me.Canvas1.CustomColor = False
        Me.Canvas1.Image = Nothing
        Me.Canvas1.Location = New System.Drawing.Point(9, 28)
        Me.Canvas1.Name = "Canvas1"
        Me.Canvas1.ProjectMode = TelvaLin.Paint.Enums.ProjectModes.IconMerge
        Me.Canvas1.Size = New System.Drawing.Size(504, 365)
        Me.Canvas1.TabIndex = 4
        Me.Canvas1.Template = ""
        Me.Canvas1.ZoomFactor = 1.0R
        '
        'LayoutControlItem4
        '
        Me.LayoutControlItem4.Control = Me.tbHeight
        Me.LayoutControlItem4.CustomizationFormText = "Height:"
        Me.LayoutControlItem4.Location = New System.Drawing.Point(126, 151)
        Me.LayoutControlItem4.MaxSize = New System.Drawing.Size(0, 53)
        Me.LayoutControlItem4.MinSize = New System.Drawing.Size(54, 53)
        Me.LayoutControlItem4.Name = "LayoutControlItem4"
        Me.LayoutControlItem4.Size = New System.Drawing.Size(126, 53)
        Me.LayoutControlItem4.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        Me.LayoutControlItem4.Text = "Height:"
        Me.LayoutControlItem4.TextLocation = DevExpress.Utils.Locations.Top
        Me.LayoutControlItem4.TextSize = New System.Drawing.Size(50, 13)
        '
        'LayoutControlItem9
        '
        Me.LayoutControlItem9.Control = Me.tbWidth
        Me.LayoutControlItem9.CustomizationFormText = "Width:"
        Me.LayoutControlItem9.Location = New System.Drawing.Point(0, 151)
        Me.LayoutControlItem9.MaxSize = New System.Drawing.Size(0, 53)
        Me.LayoutControlItem9.MinSize = New System.Drawing.Size(54, 53)
        Me.LayoutControlItem9.Name = "LayoutControlItem9"
        Me.LayoutControlItem9.Size = New System.Drawing.Size(252, 53)
        Me.LayoutControlItem9.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        Me.LayoutControlItem9.Text = "Width:"
        Me.LayoutControlItem9.TextLocation = DevExpress.Utils.Locations.Top
        Me.LayoutControlItem9.TextSize = New System.Drawing.Size(50, 13)
        '
        'LayoutControlGroup1
        '
        Me.LayoutControlGroup1.AppearanceGroup.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.LayoutControlGroup1.AppearanceGroup.Options.UseFont = True
        Me.LayoutControlGroup1.CustomizationFormText = "Root"
        Me.LayoutControlGroup1.EnableIndentsWithoutBorders = DevExpress.Utils.DefaultBoolean.[True]
        Me.LayoutControlGroup1.GroupBordersVisible = False
        Me.LayoutControlGroup1.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.EmptySpaceItem1, Me.LayoutControlItem5, Me.LayoutControlItem6, Me.item0, Me.tpMergeSource, Me.LayoutControlItem20, Me.LayoutControlItem22, Me.EmptySpaceItem2, Me.item3, Me.LayoutControlItem3, Me.LayoutControlItem14})
        Me.LayoutControlGroup1.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlGroup1.Name = "Root"
        Me.LayoutControlGroup1.Padding = New DevExpress.XtraLayout.Utils.Padding(2, 2, 2, 2)
        Me.LayoutControlGroup1.Size = New System.Drawing.Size(798, 480)
        Me.LayoutControlGroup1.TextVisible = False
        '
        'EmptySpaceItem1
        '
        Me.EmptySpaceItem1.AllowHotTrack = False
        Me.EmptySpaceItem1.CustomizationFormText = "EmptySpaceItem1"
        Me.EmptySpaceItem1.Location = New System.Drawing.Point(392, 442)
        Me.EmptySpaceItem1.Name = "EmptySpaceItem1"
        Me.EmptySpaceItem1.Size = New System.Drawing.Size(120, 34)
        Me.EmptySpaceItem1.TextSize = New System.Drawing.Size(0, 0)
        '
        'LayoutControlItem5
        '
        Me.LayoutControlItem5.Control = Me.btnClose
        Me.LayoutControlItem5.CustomizationFormText = "LayoutControlItem5"
        Me.LayoutControlItem5.Location = New System.Drawing.Point(700, 442)
        Me.LayoutControlItem5.MaxSize = New System.Drawing.Size(94, 34)
        Me.LayoutControlItem5.MinSize = New System.Drawing.Size(94, 34)
        Me.LayoutControlItem5.Name = "LayoutControlItem5"
        Me.LayoutControlItem5.Size = New System.Drawing.Size(94, 34)
        Me.LayoutControlItem5.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        Me.LayoutControlItem5.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem5.TextVisible = False
        '
        'LayoutControlItem6
        '
        Me.LayoutControlItem6.Control = Me.btnApply
        Me.LayoutControlItem6.CustomizationFormText = "LayoutControlItem6"
        Me.LayoutControlItem6.Location = New System.Drawing.Point(606, 442)
        Me.LayoutControlItem6.MaxSize = New System.Drawing.Size(94, 34)
        Me.LayoutControlItem6.MinSize = New System.Drawing.Size(94, 34)
        Me.LayoutControlItem6.Name = "LayoutControlItem6"
        Me.LayoutControlItem6.Size = New System.Drawing.Size(94, 34)
        Me.LayoutControlItem6.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        Me.LayoutControlItem6.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem6.TextVisible = False
        '
        'item0
        '
        Me.item0.CustomizationFormText = "Template"
        Me.item0.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem2, Me.LayoutControlItem21, Me.LayoutControlItem23})
        Me.item0.Location = New System.Drawing.Point(530, 0)
        Me.item0.Name = "item0"
        Me.item0.Padding = New DevExpress.XtraLayout.Utils.Padding(2, 2, 2, 2)
        Me.item0.Size = New System.Drawing.Size(264, 231)
        Me.item0.Text = "Template"
        '
        'LayoutControlItem2
        '
        Me.LayoutControlItem2.Control = Me.gc00
        Me.LayoutControlItem2.CustomizationFormText = "Template:"
        Me.LayoutControlItem2.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem2.MaxSize = New System.Drawing.Size(254, 0)
        Me.LayoutControlItem2.MinSize = New System.Drawing.Size(254, 24)
        Me.LayoutControlItem2.Name = "LayoutControlItem2"
        Me.LayoutControlItem2.Size = New System.Drawing.Size(254, 101)
        Me.LayoutControlItem2.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        Me.LayoutControlItem2.Text = "Template:"
        Me.LayoutControlItem2.TextLocation = DevExpress.Utils.Locations.Top
        Me.LayoutControlItem2.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem2.TextVisible = False
        '
        'LayoutControlItem21
        '
        Me.LayoutControlItem21.Control = Me.CheckEdit1
        Me.LayoutControlItem21.Location = New System.Drawing.Point(0, 101)
        Me.LayoutControlItem21.Name = "LayoutControlItem21"
        Me.LayoutControlItem21.Size = New System.Drawing.Size(254, 23)
        Me.LayoutControlItem21.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem21.TextVisible = False
        '
        'LayoutControlItem23
        '
        Me.LayoutControlItem23.Control = Me.cpcColor
        Me.LayoutControlItem23.Location = New System.Drawing.Point(0, 124)
        Me.LayoutControlItem23.MaxSize = New System.Drawing.Size(0, 78)
        Me.LayoutControlItem23.MinSize = New System.Drawing.Size(239, 78)
        Me.LayoutControlItem23.Name = "LayoutControlItem23"
        Me.LayoutControlItem23.Size = New System.Drawing.Size(254, 78)
        Me.LayoutControlItem23.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        Me.LayoutControlItem23.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem23.TextVisible = False
        '
        'tpMergeSource
        '
        Me.tpMergeSource.Location = New System.Drawing.Point(530, 231)
        Me.tpMergeSource.Name = "tpMergeSource"
        Me.tpMergeSource.Padding = New DevExpress.XtraLayout.Utils.Padding(2, 2, 2, 2)
        Me.tpMergeSource.SelectedTabPage = Me.item1
        Me.tpMergeSource.SelectedTabPageIndex = 0
        Me.tpMergeSource.Size = New System.Drawing.Size(264, 211)
        Me.tpMergeSource.TabPages.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.item1, Me.LayoutControlGroup2})
        '
        'item1
        '
        Me.item1.CaptionImage = Global.My.Resources.Resources.book_shelf_16px
        Me.item1.CustomizationFormText = "Icon Options"
        Me.item1.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem7, Me.LayoutControlItem8, Me.LayoutControlItem18})
        Me.item1.Location = New System.Drawing.Point(0, 0)
        Me.item1.Name = "item1"
        Me.item1.Padding = New DevExpress.XtraLayout.Utils.Padding(2, 2, 2, 2)
        Me.item1.Size = New System.Drawing.Size(254, 175)
        Me.item1.Text = "Icon Library"
        '
        'LayoutControlItem7
        '
        Me.LayoutControlItem7.Control = Me.cbIconPacks
        Me.LayoutControlItem7.CustomizationFormText = "Icon Pack:"
        Me.LayoutControlItem7.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem7.Name = "LayoutControlItem7"
        Me.LayoutControlItem7.Size = New System.Drawing.Size(254, 24)
        Me.LayoutControlItem7.Text = "Icon Pack:"
        Me.LayoutControlItem7.TextSize = New System.Drawing.Size(50, 13)
        '
        'LayoutControlItem8
        '
        Me.LayoutControlItem8.Control = Me.gc01
        Me.LayoutControlItem8.CustomizationFormText = "Icons:"
        Me.LayoutControlItem8.Location = New System.Drawing.Point(0, 48)
        Me.LayoutControlItem8.Name = "LayoutControlItem8"
        Me.LayoutControlItem8.Size = New System.Drawing.Size(254, 127)
        Me.LayoutControlItem8.Text = "Icons:"
        Me.LayoutControlItem8.TextLocation = DevExpress.Utils.Locations.Top
        Me.LayoutControlItem8.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem8.TextVisible = False
        '
        'LayoutControlItem18
        '
        Me.LayoutControlItem18.Control = Me.SearchControl1
        Me.LayoutControlItem18.Location = New System.Drawing.Point(0, 24)
        Me.LayoutControlItem18.Name = "LayoutControlItem18"
        Me.LayoutControlItem18.Size = New System.Drawing.Size(254, 24)
        Me.LayoutControlItem18.Text = "Search:"
        Me.LayoutControlItem18.TextSize = New System.Drawing.Size(50, 13)
        '
        'LayoutControlGroup2
        '
        Me.LayoutControlGroup2.CaptionImage = Global.My.Resources.Resources.folder_open
        Me.LayoutControlGroup2.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem15, Me.LayoutControlItem16, Me.LayoutControlItem17})
        Me.LayoutControlGroup2.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlGroup2.Name = "LayoutControlGroup2"
        Me.LayoutControlGroup2.Size = New System.Drawing.Size(254, 175)
        Me.LayoutControlGroup2.Text = "Browse Image"
        '
        'LayoutControlItem15
        '
        Me.LayoutControlItem15.Control = Me.txtImage
        Me.LayoutControlItem15.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem15.Name = "LayoutControlItem15"
        Me.LayoutControlItem15.Size = New System.Drawing.Size(254, 26)
        Me.LayoutControlItem15.Text = "Image:"
        Me.LayoutControlItem15.TextSize = New System.Drawing.Size(50, 13)
        '
        'LayoutControlItem16
        '
        Me.LayoutControlItem16.Control = Me.pbIconMerge
        Me.LayoutControlItem16.Location = New System.Drawing.Point(0, 49)
        Me.LayoutControlItem16.Name = "LayoutControlItem16"
        Me.LayoutControlItem16.Size = New System.Drawing.Size(254, 126)
        Me.LayoutControlItem16.Text = "Preview:"
        Me.LayoutControlItem16.TextLocation = DevExpress.Utils.Locations.Top
        Me.LayoutControlItem16.TextSize = New System.Drawing.Size(50, 13)
        '
        'LayoutControlItem17
        '
        Me.LayoutControlItem17.Control = Me.chkKeepRatio
        Me.LayoutControlItem17.Location = New System.Drawing.Point(0, 26)
        Me.LayoutControlItem17.Name = "LayoutControlItem17"
        Me.LayoutControlItem17.Size = New System.Drawing.Size(254, 23)
        Me.LayoutControlItem17.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem17.TextVisible = False
        '
        'LayoutControlItem20
        '
        Me.LayoutControlItem20.Control = Me.SimpleButton1
        Me.LayoutControlItem20.Location = New System.Drawing.Point(512, 442)
        Me.LayoutControlItem20.MaxSize = New System.Drawing.Size(94, 34)
        Me.LayoutControlItem20.MinSize = New System.Drawing.Size(94, 34)
        Me.LayoutControlItem20.Name = "LayoutControlItem20"
        Me.LayoutControlItem20.Size = New System.Drawing.Size(94, 34)
        Me.LayoutControlItem20.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        Me.LayoutControlItem20.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem20.TextVisible = False
        '
        'LayoutControlItem22
        '
        Me.LayoutControlItem22.Control = Me.lblWebsite
        Me.LayoutControlItem22.Location = New System.Drawing.Point(94, 459)
        Me.LayoutControlItem22.MaxSize = New System.Drawing.Size(298, 17)
        Me.LayoutControlItem22.MinSize = New System.Drawing.Size(298, 17)
        Me.LayoutControlItem22.Name = "LayoutControlItem22"
        Me.LayoutControlItem22.Size = New System.Drawing.Size(298, 17)
        Me.LayoutControlItem22.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        Me.LayoutControlItem22.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem22.TextVisible = False
        '
        'EmptySpaceItem2
        '
        Me.EmptySpaceItem2.AllowHotTrack = False
        Me.EmptySpaceItem2.Location = New System.Drawing.Point(518, 0)
        Me.EmptySpaceItem2.MaxSize = New System.Drawing.Size(12, 0)
        Me.EmptySpaceItem2.MinSize = New System.Drawing.Size(12, 10)
        Me.EmptySpaceItem2.Name = "EmptySpaceItem2"
        Me.EmptySpaceItem2.Size = New System.Drawing.Size(12, 442)
        Me.EmptySpaceItem2.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        Me.EmptySpaceItem2.TextSize = New System.Drawing.Size(0, 0)
        '
        'item3
        '
        Me.item3.CustomizationFormText = "Preview"
        Me.item3.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem1, Me.LayoutControlItem13, Me.LayoutControlItem10, Me.LayoutControlItem19, Me.LayoutControlItem11, Me.LayoutControlItem12, Me.EmptySpaceItem3})
        Me.item3.Location = New System.Drawing.Point(0, 0)
        Me.item3.Name = "item3"
        Me.item3.Padding = New DevExpress.XtraLayout.Utils.Padding(2, 2, 2, 2)
        Me.item3.Size = New System.Drawing.Size(518, 442)
        Me.item3.Text = "Preview"
        '
        'LayoutControlItem1
        '
        Me.LayoutControlItem1.Control = Me.Canvas1
        Me.LayoutControlItem1.CustomizationFormText = "LayoutControlItem1"
        Me.LayoutControlItem1.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem1.Name = "LayoutControlItem1"
        Me.LayoutControlItem1.Size = New System.Drawing.Size(508, 369)
        Me.LayoutControlItem1.TextLocation = DevExpress.Utils.Locations.Top
        Me.LayoutControlItem1.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem1.TextVisible = False
        '
        'LayoutControlItem13
        '
        Me.LayoutControlItem13.Control = Me.LabelControl1
        Me.LayoutControlItem13.CustomizationFormText = "LayoutControlItem13"
        Me.LayoutControlItem13.Location = New System.Drawing.Point(0, 369)
        Me.LayoutControlItem13.Name = "LayoutControlItem13"
        Me.LayoutControlItem13.Size = New System.Drawing.Size(508, 18)
        Me.LayoutControlItem13.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem13.TextVisible = False
        '
        'LayoutControlItem10
        '
        Me.LayoutControlItem10.Control = Me.chkAspectRatio
        Me.LayoutControlItem10.CustomizationFormText = "LayoutControlItem10"
        Me.LayoutControlItem10.Location = New System.Drawing.Point(0, 387)
        Me.LayoutControlItem10.MaxSize = New System.Drawing.Size(133, 26)
        Me.LayoutControlItem10.MinSize = New System.Drawing.Size(133, 26)
        Me.LayoutControlItem10.Name = "LayoutControlItem10"
        Me.LayoutControlItem10.Size = New System.Drawing.Size(133, 26)
        Me.LayoutControlItem10.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        Me.LayoutControlItem10.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem10.TextVisible = False
        '
        'LayoutControlItem19
        '
        Me.LayoutControlItem19.Control = Me.SimpleButton2
        Me.LayoutControlItem19.Location = New System.Drawing.Point(321, 387)
        Me.LayoutControlItem19.MaxSize = New System.Drawing.Size(102, 26)
        Me.LayoutControlItem19.MinSize = New System.Drawing.Size(102, 26)
        Me.LayoutControlItem19.Name = "LayoutControlItem19"
        Me.LayoutControlItem19.Size = New System.Drawing.Size(102, 26)
        Me.LayoutControlItem19.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        Me.LayoutControlItem19.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem19.TextVisible = False
        '
        'LayoutControlItem11
        '
        Me.LayoutControlItem11.Control = Me.txtX
        Me.LayoutControlItem11.CustomizationFormText = "X:"
        Me.LayoutControlItem11.Location = New System.Drawing.Point(133, 387)
        Me.LayoutControlItem11.MaxSize = New System.Drawing.Size(89, 26)
        Me.LayoutControlItem11.MinSize = New System.Drawing.Size(89, 26)
        Me.LayoutControlItem11.Name = "LayoutControlItem11"
        Me.LayoutControlItem11.Size = New System.Drawing.Size(89, 26)
        Me.LayoutControlItem11.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        Me.LayoutControlItem11.Text = "X:"
        Me.LayoutControlItem11.TextAlignMode = DevExpress.XtraLayout.TextAlignModeItem.CustomSize
        Me.LayoutControlItem11.TextSize = New System.Drawing.Size(10, 13)
        Me.LayoutControlItem11.TextToControlDistance = 5
        '
        'LayoutControlItem12
        '
        Me.LayoutControlItem12.Control = Me.txtY
        Me.LayoutControlItem12.CustomizationFormText = "Y:"
        Me.LayoutControlItem12.Location = New System.Drawing.Point(222, 387)
        Me.LayoutControlItem12.MaxSize = New System.Drawing.Size(99, 26)
        Me.LayoutControlItem12.MinSize = New System.Drawing.Size(99, 26)
        Me.LayoutControlItem12.Name = "LayoutControlItem12"
        Me.LayoutControlItem12.Size = New System.Drawing.Size(99, 26)
        Me.LayoutControlItem12.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        Me.LayoutControlItem12.Text = "Y:"
        Me.LayoutControlItem12.TextAlignMode = DevExpress.XtraLayout.TextAlignModeItem.CustomSize
        Me.LayoutControlItem12.TextSize = New System.Drawing.Size(10, 13)
        Me.LayoutControlItem12.TextToControlDistance = 5
        '
        'EmptySpaceItem3
        '
        Me.EmptySpaceItem3.AllowHotTrack = False
        Me.EmptySpaceItem3.Location = New System.Drawing.Point(423, 387)
        Me.EmptySpaceItem3.Name = "EmptySpaceItem3"
        Me.EmptySpaceItem3.Size = New System.Drawing.Size(85, 26)
        Me.EmptySpaceItem3.TextSize = New System.Drawing.Size(0, 0)
        '
        'LayoutControlItem3
        '
        Me.LayoutControlItem3.Control = Me.btnSwitchTo
        Me.LayoutControlItem3.Location = New System.Drawing.Point(0, 442)
        Me.LayoutControlItem3.MaxSize = New System.Drawing.Size(94, 34)
        Me.LayoutControlItem3.MinSize = New System.Drawing.Size(94, 34)
        Me.LayoutControlItem3.Name = "LayoutControlItem3"
        Me.LayoutControlItem3.Size = New System.Drawing.Size(94, 34)
        Me.LayoutControlItem3.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        Me.LayoutControlItem3.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem3.TextVisible = False
        '
        'LayoutControlItem14
        '
        Me.LayoutControlItem14.Control = Me.LabelControl2
        Me.LayoutControlItem14.Location = New System.Drawing.Point(94, 442)
        Me.LayoutControlItem14.MaxSize = New System.Drawing.Size(298, 17)
        Me.LayoutControlItem14.MinSize = New System.Drawing.Size(298, 17)
        Me.LayoutControlItem14.Name = "LayoutControlItem14"
        Me.LayoutControlItem14.Size = New System.Drawing.Size(298, 17)
        Me.LayoutControlItem14.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        Me.LayoutControlItem14.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem14.TextVisible = False
        '
        'ofdImage
        '
        Me.ofdImage.Filter = "Supported Image Format (*.bmp; *.jpg; *.png)|*.bmp; *.jpg; *.png"
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ColorPickerToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(765, 24)
        Me.MenuStrip1.TabIndex = 1
        Me.MenuStrip1.Text = "MenuStrip1"
        Me.MenuStrip1.Visible = False
        '
        'ColorPickerToolStripMenuItem
        '
        Me.ColorPickerToolStripMenuItem.Name = "ColorPickerToolStripMenuItem"
        Me.ColorPickerToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.F3), System.Windows.Forms.Keys)
        Me.ColorPickerToolStripMenuItem.Size = New System.Drawing.Size(83, 20)
        Me.ColorPickerToolStripMenuItem.Text = "Color Picker"
        '
        'msgUnRegistered
        '
        Me.msgUnRegistered.Buttons = System.Windows.Forms.MessageBoxButtons.OK
        Me.msgUnRegistered.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.msgUnRegistered.FormLocation = New System.Drawing.Point(0, 0)
        Me.msgUnRegistered.ParentForm = Nothing
        Me.msgUnRegistered.Text = "You are trying to use an unregistered copy of this icon pack. To obtain the right" & _
    " to use it, please visit TelvaLin Website."
        Me.msgUnRegistered.Title = "Unauthorized Activity Detected"
        Me.msgUnRegistered.WinLocation = System.Windows.Forms.FormStartPosition.CenterScreen
        '
        'ucIconMerge
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.LayoutControl1)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Name = "ucIconMerge"
        Me.Size = New System.Drawing.Size(798, 480)
        CType(Me.LayoutControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.LayoutControl1.ResumeLayout(False)
        CType(Me.gc01, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgv01, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CheckEdit1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SearchControl1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkKeepRatio.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbIconMerge.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtImage.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtY.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtX.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkAspectRatio.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbWidth, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbHeight, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cbIconPacks.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gc00, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgv00, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.EmptySpaceItem1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.item0, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem21, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem23, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tpMergeSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.item1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem18, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem15, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem16, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem17, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem20, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem22, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.EmptySpaceItem2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.item3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem13, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem19, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem12, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.EmptySpaceItem3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem14, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents LayoutControl1 As DevExpress.XtraLayout.LayoutControl
    Friend WithEvents Canvas1 As TelvaLin.Paint.Canvas
    Friend WithEvents LayoutControlGroup1 As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents gc00 As DevExpress.XtraGrid.GridControl
    Friend WithEvents dgv00 As DevExpress.XtraGrid.Views.WinExplorer.WinExplorerView
    Friend WithEvents clmLogo As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents clmName As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents btnApply As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnClose As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cbIconPacks As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents gc01 As DevExpress.XtraGrid.GridControl
    Friend WithEvents dgv01 As DevExpress.XtraGrid.Views.WinExplorer.WinExplorerView
    Friend WithEvents clmImage As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents clmTitle As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents tbWidth As System.Windows.Forms.TrackBar
    Friend WithEvents tbHeight As System.Windows.Forms.TrackBar
    Friend WithEvents chkAspectRatio As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtY As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents txtX As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents EmptySpaceItem1 As DevExpress.XtraLayout.EmptySpaceItem
    Friend WithEvents LayoutControlItem5 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem6 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents item0 As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents LayoutControlItem2 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents item3 As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents LayoutControlItem1 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LabelControl2 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LayoutControlItem14 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents tpMergeSource As DevExpress.XtraLayout.TabbedControlGroup
    Friend WithEvents item1 As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents LayoutControlItem7 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem8 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem10 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem4 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem13 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem11 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem12 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem9 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlGroup2 As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents pbIconMerge As DevExpress.XtraEditors.PictureEdit
    Friend WithEvents txtImage As DevExpress.XtraEditors.ButtonEdit
    Friend WithEvents LayoutControlItem15 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem16 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents ofdImage As System.Windows.Forms.OpenFileDialog
    Friend WithEvents chkKeepRatio As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents LayoutControlItem17 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents SearchControl1 As DevExpress.XtraEditors.SearchControl
    Friend WithEvents LayoutControlItem18 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents SimpleButton1 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents LayoutControlItem20 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents ColorPickerToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CheckEdit1 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents LayoutControlItem21 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lblWebsite As System.Windows.Forms.LinkLabel
    Friend WithEvents LayoutControlItem22 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents msgUnRegistered As TelvaLin.Message.Message
    Friend WithEvents cpcColor As TelmeTo.ucColorSettings
    Friend WithEvents LayoutControlItem23 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents EmptySpaceItem2 As DevExpress.XtraLayout.EmptySpaceItem
    Friend WithEvents btnSwitchTo As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents LayoutControlItem3 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents SimpleButton2 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents LayoutControlItem19 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents EmptySpaceItem3 As DevExpress.XtraLayout.EmptySpaceItem
End Class
End Namespace
