Namespace TelmeTo
Partial Public Class frmColorPalettes

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    'The controls are declared in frmColorPalettes.vb, the Dispose override there too.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim SerializableAppearanceObject1 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject2 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject3 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Me.LayoutControl1 = New DevExpress.XtraLayout.LayoutControl()
        Me.btnClose = New DevExpress.XtraEditors.SimpleButton()
        Me.btnApply = New DevExpress.XtraEditors.SimpleButton()
        Me.NavigationFrame1 = New DevExpress.XtraBars.Navigation.NavigationFrame()
        Me.NavigationPage1 = New DevExpress.XtraBars.Navigation.NavigationPage()
        Me.cpcColors = New TelvaLin.ColorPicker.ColorPickerCtrl()
        Me.NavigationPage2 = New DevExpress.XtraBars.Navigation.NavigationPage()
        Me.LayoutControl2 = New DevExpress.XtraLayout.LayoutControl()
        Me.btnRemoveIcon = New DevExpress.XtraEditors.SimpleButton()
        Me.btnAddColor = New DevExpress.XtraEditors.SimpleButton()
        Me.ecpColor = New TelvaLin.ColorPicker.EyedropColorPicker()
        Me.cpeColor = New DevExpress.XtraEditors.ColorPickEdit()
        Me.ctCustomTable = New TelvaLin.ColorPicker.ColorTable()
        Me.clbColors = New TelvaLin.ColorPicker.ColorListBox()
        Me.LayoutControlGroup4 = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.LayoutControlItem6 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem9 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem10 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem11 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.EmptySpaceItem2 = New DevExpress.XtraLayout.EmptySpaceItem()
        Me.LayoutControlItem12 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem13 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.cbPalettes = New DevExpress.XtraEditors.ImageComboBoxEdit()
        Me.ImageCollection1 = New DevExpress.Utils.ImageCollection(Me.components)
        Me.LayoutControlGroup1 = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.LayoutControlItem1 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem2 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.EmptySpaceItem1 = New DevExpress.XtraLayout.EmptySpaceItem()
        Me.EmptySpaceItem3 = New DevExpress.XtraLayout.EmptySpaceItem()
        Me.LayoutControlItem3 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem4 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.msgListFull = New TelvaLin.Message.Message()
        Me.msgDelete = New TelvaLin.Message.Message()
        Me.msgTelvaLinPack = New TelvaLin.Message.Message()
        Me.msgColorLimit = New TelvaLin.Message.Message()
        Me.msgEdit = New TelvaLin.Message.Message()
        CType(Me.LayoutControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.LayoutControl1.SuspendLayout()
        Me.NavigationFrame1.SuspendLayout()
        Me.NavigationPage1.SuspendLayout()
        Me.NavigationPage2.SuspendLayout()
        CType(Me.LayoutControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.LayoutControl2.SuspendLayout()
        CType(Me.LayoutControlGroup4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.EmptySpaceItem2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem12, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem13, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cbPalettes.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlGroup1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.EmptySpaceItem1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.EmptySpaceItem3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'LayoutControl1
        '
        Me.LayoutControl1.AllowCustomization = False
        Me.LayoutControl1.Controls.Add(Me.btnClose)
        Me.LayoutControl1.Controls.Add(Me.btnApply)
        Me.LayoutControl1.Controls.Add(Me.NavigationFrame1)
        Me.LayoutControl1.Controls.Add(Me.cbPalettes)
        Me.LayoutControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LayoutControl1.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControl1.Name = "LayoutControl1"
        Me.LayoutControl1.Root = Me.LayoutControlGroup1
        Me.LayoutControl1.Size = New System.Drawing.Size(600, 416)
        Me.LayoutControl1.TabIndex = 0
        Me.LayoutControl1.Text = "LayoutControl1"
        '
        'btnClose
        '
        Me.btnClose.Image = Global.My.Resources.Resources.cancel_16px
        Me.btnClose.Location = New System.Drawing.Point(506, 387)
        Me.btnClose.MinimumSize = New System.Drawing.Size(90, 25)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(90, 25)
        Me.btnClose.StyleController = Me.LayoutControl1
        Me.btnClose.TabIndex = 4
        Me.btnClose.Text = "Close"
        '
        'btnApply
        '
        Me.btnApply.Image = Global.My.Resources.Resources.ok_16px
        Me.btnApply.Location = New System.Drawing.Point(412, 387)
        Me.btnApply.MinimumSize = New System.Drawing.Size(90, 25)
        Me.btnApply.Name = "btnApply"
        Me.btnApply.Size = New System.Drawing.Size(90, 25)
        Me.btnApply.StyleController = Me.LayoutControl1
        Me.btnApply.TabIndex = 3
        Me.btnApply.Text = "Apply"
        '
        'NavigationFrame1
        '
        Me.NavigationFrame1.Controls.Add(Me.NavigationPage1)
        Me.NavigationFrame1.Controls.Add(Me.NavigationPage2)
        Me.NavigationFrame1.Location = New System.Drawing.Point(4, 28)
        Me.NavigationFrame1.Name = "NavigationFrame1"
        Me.NavigationFrame1.Size = New System.Drawing.Size(592, 355)
        Me.NavigationFrame1.TabIndex = 2
        '
        'NavigationPage1
        '
        Me.NavigationPage1.Controls.Add(Me.cpcColors)
        Me.NavigationPage1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.NavigationPage1.Name = "NavigationPage1"
        Me.NavigationPage1.Padding = New System.Windows.Forms.Padding(0, 0, 4, 0)
        Me.NavigationPage1.Size = New System.Drawing.Size(362, 355)
        '
        'cpcColors
        '
        Me.cpcColors.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cpcColors.Location = New System.Drawing.Point(0, 0)
        Me.cpcColors.Name = "cpcColors"
        Me.cpcColors.Size = New System.Drawing.Size(358, 355)
        Me.cpcColors.TabIndex = 0
        '
        'NavigationPage2
        '
        Me.NavigationPage2.Controls.Add(Me.LayoutControl2)
        Me.NavigationPage2.Dock = System.Windows.Forms.DockStyle.Right
        Me.NavigationPage2.Name = "NavigationPage2"
        Me.NavigationPage2.Size = New System.Drawing.Size(230, 355)
        '
        'LayoutControl2
        '
        Me.LayoutControl2.AllowCustomization = False
        Me.LayoutControl2.Controls.Add(Me.btnRemoveIcon)
        Me.LayoutControl2.Controls.Add(Me.btnAddColor)
        Me.LayoutControl2.Controls.Add(Me.ecpColor)
        Me.LayoutControl2.Controls.Add(Me.cpeColor)
        Me.LayoutControl2.Controls.Add(Me.ctCustomTable)
        Me.LayoutControl2.Controls.Add(Me.clbColors)
        Me.LayoutControl2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LayoutControl2.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControl2.Name = "LayoutControl2"
        Me.LayoutControl2.Root = Me.LayoutControlGroup4
        Me.LayoutControl2.Size = New System.Drawing.Size(230, 355)
        Me.LayoutControl2.TabIndex = 0
        Me.LayoutControl2.Text = "LayoutControl2"
        '
        'btnRemoveIcon
        '
        Me.btnRemoveIcon.Image = Global.My.Resources.Resources.delete_view_16px
        Me.btnRemoveIcon.Location = New System.Drawing.Point(117, 326)
        Me.btnRemoveIcon.MinimumSize = New System.Drawing.Size(90, 25)
        Me.btnRemoveIcon.Name = "btnRemoveIcon"
        Me.btnRemoveIcon.Size = New System.Drawing.Size(109, 25)
        Me.btnRemoveIcon.StyleController = Me.LayoutControl2
        Me.btnRemoveIcon.TabIndex = 5
        Me.btnRemoveIcon.Text = "Remove"
        '
        'btnAddColor
        '
        Me.btnAddColor.Image = Global.My.Resources.Resources.plus_16px
        Me.btnAddColor.Location = New System.Drawing.Point(4, 326)
        Me.btnAddColor.MinimumSize = New System.Drawing.Size(90, 25)
        Me.btnAddColor.Name = "btnAddColor"
        Me.btnAddColor.Size = New System.Drawing.Size(109, 25)
        Me.btnAddColor.StyleController = Me.LayoutControl2
        Me.btnAddColor.TabIndex = 4
        Me.btnAddColor.Text = "Add"
        '
        'ecpColor
        '
        Me.ecpColor.Location = New System.Drawing.Point(158, 296)
        Me.ecpColor.Name = "ecpColor"
        Me.ecpColor.Size = New System.Drawing.Size(24, 24)
        Me.ecpColor.TabIndex = 3
        '
        'cpeColor
        '
        Me.cpeColor.Color = System.Drawing.Color.FromArgb(CType(CType(246, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(111, Byte), Integer))
        Me.cpeColor.Location = New System.Drawing.Point(49, 296)
        Me.cpeColor.Name = "cpeColor"
        Me.cpeColor.Size = New System.Drawing.Size(101, 24)
        Me.cpeColor.StyleController = Me.LayoutControl2
        Me.cpeColor.TabIndex = 2
        '
        'ctCustomTable
        '
        Me.ctCustomTable.Location = New System.Drawing.Point(4, 210)
        Me.ctCustomTable.Name = "ctCustomTable"
        Me.ctCustomTable.Size = New System.Drawing.Size(222, 80)
        Me.ctCustomTable.TabIndex = 1
        '
        'clbColors
        '
        Me.clbColors.IntegralHeight = False
        Me.clbColors.Location = New System.Drawing.Point(4, 20)
        Me.clbColors.Name = "clbColors"
        Me.clbColors.Size = New System.Drawing.Size(222, 170)
        Me.clbColors.TabIndex = 0
        '
        'LayoutControlGroup4
        '
        Me.LayoutControlGroup4.EnableIndentsWithoutBorders = DevExpress.Utils.DefaultBoolean.[True]
        Me.LayoutControlGroup4.GroupBordersVisible = False
        Me.LayoutControlGroup4.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem6, Me.LayoutControlItem9, Me.LayoutControlItem10, Me.LayoutControlItem11, Me.EmptySpaceItem2, Me.LayoutControlItem12, Me.LayoutControlItem13})
        Me.LayoutControlGroup4.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlGroup4.Name = "LayoutControlGroup4"
        Me.LayoutControlGroup4.Padding = New DevExpress.XtraLayout.Utils.Padding(2, 2, 2, 2)
        Me.LayoutControlGroup4.Size = New System.Drawing.Size(230, 355)
        Me.LayoutControlGroup4.TextVisible = False
        '
        'LayoutControlItem6
        '
        Me.LayoutControlItem6.Control = Me.clbColors
        Me.LayoutControlItem6.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem6.Name = "LayoutControlItem6"
        Me.LayoutControlItem6.Size = New System.Drawing.Size(226, 190)
        Me.LayoutControlItem6.Text = "Colors of the palette:"
        Me.LayoutControlItem6.TextLocation = DevExpress.Utils.Locations.Top
        Me.LayoutControlItem6.TextSize = New System.Drawing.Size(110, 13)
        '
        'LayoutControlItem9
        '
        Me.LayoutControlItem9.Control = Me.ctCustomTable
        Me.LayoutControlItem9.Location = New System.Drawing.Point(0, 190)
        Me.LayoutControlItem9.MaxSize = New System.Drawing.Size(0, 100)
        Me.LayoutControlItem9.MinSize = New System.Drawing.Size(54, 100)
        Me.LayoutControlItem9.Name = "LayoutControlItem9"
        Me.LayoutControlItem9.Size = New System.Drawing.Size(226, 100)
        Me.LayoutControlItem9.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        Me.LayoutControlItem9.Text = "More colors:"
        Me.LayoutControlItem9.TextLocation = DevExpress.Utils.Locations.Top
        Me.LayoutControlItem9.TextSize = New System.Drawing.Size(110, 13)
        '
        'LayoutControlItem10
        '
        Me.LayoutControlItem10.Control = Me.cpeColor
        Me.LayoutControlItem10.Location = New System.Drawing.Point(0, 290)
        Me.LayoutControlItem10.MaxSize = New System.Drawing.Size(150, 30)
        Me.LayoutControlItem10.MinSize = New System.Drawing.Size(150, 30)
        Me.LayoutControlItem10.Name = "LayoutControlItem10"
        Me.LayoutControlItem10.Size = New System.Drawing.Size(150, 30)
        Me.LayoutControlItem10.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        Me.LayoutControlItem10.Text = "Color:"
        Me.LayoutControlItem10.TextSize = New System.Drawing.Size(40, 13)
        '
        'LayoutControlItem11
        '
        Me.LayoutControlItem11.Control = Me.ecpColor
        Me.LayoutControlItem11.Location = New System.Drawing.Point(150, 290)
        Me.LayoutControlItem11.MaxSize = New System.Drawing.Size(36, 30)
        Me.LayoutControlItem11.MinSize = New System.Drawing.Size(36, 30)
        Me.LayoutControlItem11.Name = "LayoutControlItem11"
        Me.LayoutControlItem11.Size = New System.Drawing.Size(36, 30)
        Me.LayoutControlItem11.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        Me.LayoutControlItem11.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem11.TextVisible = False
        '
        'EmptySpaceItem2
        '
        Me.EmptySpaceItem2.AllowHotTrack = False
        Me.EmptySpaceItem2.Location = New System.Drawing.Point(186, 290)
        Me.EmptySpaceItem2.Name = "EmptySpaceItem2"
        Me.EmptySpaceItem2.Size = New System.Drawing.Size(40, 30)
        Me.EmptySpaceItem2.TextSize = New System.Drawing.Size(0, 0)
        '
        'LayoutControlItem12
        '
        Me.LayoutControlItem12.Control = Me.btnAddColor
        Me.LayoutControlItem12.Location = New System.Drawing.Point(0, 320)
        Me.LayoutControlItem12.MaxSize = New System.Drawing.Size(0, 29)
        Me.LayoutControlItem12.MinSize = New System.Drawing.Size(94, 29)
        Me.LayoutControlItem12.Name = "LayoutControlItem12"
        Me.LayoutControlItem12.Size = New System.Drawing.Size(113, 31)
        Me.LayoutControlItem12.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        Me.LayoutControlItem12.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem12.TextVisible = False
        '
        'LayoutControlItem13
        '
        Me.LayoutControlItem13.Control = Me.btnRemoveIcon
        Me.LayoutControlItem13.Location = New System.Drawing.Point(113, 320)
        Me.LayoutControlItem13.MaxSize = New System.Drawing.Size(0, 29)
        Me.LayoutControlItem13.MinSize = New System.Drawing.Size(94, 29)
        Me.LayoutControlItem13.Name = "LayoutControlItem13"
        Me.LayoutControlItem13.Size = New System.Drawing.Size(113, 31)
        Me.LayoutControlItem13.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        Me.LayoutControlItem13.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem13.TextVisible = False
        '
        'cbPalettes
        '
        Me.cbPalettes.Location = New System.Drawing.Point(53, 4)
        Me.cbPalettes.Name = "cbPalettes"
        Me.cbPalettes.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo), New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "New", -1, True, True, False, DevExpress.XtraEditors.ImageLocation.MiddleCenter, Global.My.Resources.Resources.plus_16px, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject1, "New palette", Nothing, Nothing, True), New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "Delete", -1, True, True, False, DevExpress.XtraEditors.ImageLocation.MiddleCenter, Global.My.Resources.Resources.delete_view_16px, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject2, "Delete palette", Nothing, Nothing, True), New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "Edit", -1, True, True, False, DevExpress.XtraEditors.ImageLocation.MiddleCenter, Global.My.Resources.Resources.edit_16px, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject3, "Edit palette", Nothing, Nothing, True)})
        Me.cbPalettes.Properties.SmallImages = Me.ImageCollection1
        Me.cbPalettes.Size = New System.Drawing.Size(543, 22)
        Me.cbPalettes.StyleController = Me.LayoutControl1
        Me.cbPalettes.TabIndex = 1
        '
        'LayoutControlGroup1
        '
        Me.LayoutControlGroup1.EnableIndentsWithoutBorders = DevExpress.Utils.DefaultBoolean.[True]
        Me.LayoutControlGroup1.GroupBordersVisible = False
        Me.LayoutControlGroup1.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem1, Me.LayoutControlItem2, Me.EmptySpaceItem1, Me.EmptySpaceItem3, Me.LayoutControlItem3, Me.LayoutControlItem4})
        Me.LayoutControlGroup1.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlGroup1.Name = "LayoutControlGroup1"
        Me.LayoutControlGroup1.Padding = New DevExpress.XtraLayout.Utils.Padding(2, 2, 2, 2)
        Me.LayoutControlGroup1.Size = New System.Drawing.Size(600, 416)
        Me.LayoutControlGroup1.TextVisible = False
        '
        'LayoutControlItem1
        '
        Me.LayoutControlItem1.Control = Me.cbPalettes
        Me.LayoutControlItem1.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem1.Name = "LayoutControlItem1"
        Me.LayoutControlItem1.Size = New System.Drawing.Size(596, 24)
        Me.LayoutControlItem1.Text = "Palette:"
        Me.LayoutControlItem1.TextSize = New System.Drawing.Size(44, 13)
        '
        'LayoutControlItem2
        '
        Me.LayoutControlItem2.Control = Me.NavigationFrame1
        Me.LayoutControlItem2.Location = New System.Drawing.Point(0, 24)
        Me.LayoutControlItem2.Name = "LayoutControlItem2"
        Me.LayoutControlItem2.Size = New System.Drawing.Size(596, 359)
        Me.LayoutControlItem2.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem2.TextVisible = False
        '
        'EmptySpaceItem1
        '
        Me.EmptySpaceItem1.AllowHotTrack = False
        Me.EmptySpaceItem1.Location = New System.Drawing.Point(0, 383)
        Me.EmptySpaceItem1.Name = "EmptySpaceItem1"
        Me.EmptySpaceItem1.Size = New System.Drawing.Size(204, 29)
        Me.EmptySpaceItem1.TextSize = New System.Drawing.Size(0, 0)
        '
        'EmptySpaceItem3
        '
        Me.EmptySpaceItem3.AllowHotTrack = False
        Me.EmptySpaceItem3.Location = New System.Drawing.Point(204, 383)
        Me.EmptySpaceItem3.Name = "EmptySpaceItem3"
        Me.EmptySpaceItem3.Size = New System.Drawing.Size(204, 29)
        Me.EmptySpaceItem3.TextSize = New System.Drawing.Size(0, 0)
        '
        'LayoutControlItem3
        '
        Me.LayoutControlItem3.Control = Me.btnApply
        Me.LayoutControlItem3.Location = New System.Drawing.Point(408, 383)
        Me.LayoutControlItem3.MaxSize = New System.Drawing.Size(94, 29)
        Me.LayoutControlItem3.MinSize = New System.Drawing.Size(94, 29)
        Me.LayoutControlItem3.Name = "LayoutControlItem3"
        Me.LayoutControlItem3.Size = New System.Drawing.Size(94, 29)
        Me.LayoutControlItem3.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        Me.LayoutControlItem3.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem3.TextVisible = False
        '
        'LayoutControlItem4
        '
        Me.LayoutControlItem4.Control = Me.btnClose
        Me.LayoutControlItem4.Location = New System.Drawing.Point(502, 383)
        Me.LayoutControlItem4.MaxSize = New System.Drawing.Size(94, 29)
        Me.LayoutControlItem4.MinSize = New System.Drawing.Size(94, 29)
        Me.LayoutControlItem4.Name = "LayoutControlItem4"
        Me.LayoutControlItem4.Size = New System.Drawing.Size(94, 29)
        Me.LayoutControlItem4.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        Me.LayoutControlItem4.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem4.TextVisible = False
        '
        'msgListFull
        '
        Me.msgListFull.Buttons = System.Windows.Forms.MessageBoxButtons.OK
        Me.msgListFull.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.msgListFull.FormLocation = New System.Drawing.Point(0, 0)
        Me.msgListFull.ParentForm = Nothing
        Me.msgListFull.Text = "A palette holds at most 16 colors."
        Me.msgListFull.Title = "Palette Full"
        Me.msgListFull.WinLocation = System.Windows.Forms.FormStartPosition.CenterScreen
        '
        'msgDelete
        '
        Me.msgDelete.Buttons = System.Windows.Forms.MessageBoxButtons.YesNo
        Me.msgDelete.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.msgDelete.FormLocation = New System.Drawing.Point(0, 0)
        Me.msgDelete.ParentForm = Nothing
        Me.msgDelete.Text = "Do you want to delete it?"
        Me.msgDelete.Title = "Delete"
        Me.msgDelete.WinLocation = System.Windows.Forms.FormStartPosition.CenterScreen
        '
        'msgTelvaLinPack
        '
        Me.msgTelvaLinPack.Buttons = System.Windows.Forms.MessageBoxButtons.OK
        Me.msgTelvaLinPack.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.msgTelvaLinPack.FormLocation = New System.Drawing.Point(0, 0)
        Me.msgTelvaLinPack.ParentForm = Nothing
        Me.msgTelvaLinPack.Text = "The built-in palette cannot be deleted."
        Me.msgTelvaLinPack.Title = "Delete Palette"
        Me.msgTelvaLinPack.WinLocation = System.Windows.Forms.FormStartPosition.CenterScreen
        '
        'msgColorLimit
        '
        Me.msgColorLimit.Buttons = System.Windows.Forms.MessageBoxButtons.OK
        Me.msgColorLimit.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.msgColorLimit.FormLocation = New System.Drawing.Point(0, 0)
        Me.msgColorLimit.ParentForm = Nothing
        Me.msgColorLimit.Text = "A palette keeps at least one color."
        Me.msgColorLimit.Title = "Remove Color"
        Me.msgColorLimit.WinLocation = System.Windows.Forms.FormStartPosition.CenterScreen
        '
        'msgEdit
        '
        Me.msgEdit.Buttons = System.Windows.Forms.MessageBoxButtons.OK
        Me.msgEdit.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.msgEdit.FormLocation = New System.Drawing.Point(0, 0)
        Me.msgEdit.ParentForm = Nothing
        Me.msgEdit.Text = "The built-in palette cannot be edited."
        Me.msgEdit.Title = "Edit Palette"
        Me.msgEdit.WinLocation = System.Windows.Forms.FormStartPosition.CenterScreen
        '
        'frmColorPalettes
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(600, 416)
        Me.Controls.Add(Me.LayoutControl1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmColorPalettes"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Color Palettes"
        CType(Me.LayoutControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.LayoutControl1.ResumeLayout(False)
        Me.NavigationFrame1.ResumeLayout(False)
        Me.NavigationPage1.ResumeLayout(False)
        Me.NavigationPage2.ResumeLayout(False)
        CType(Me.LayoutControl2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.LayoutControl2.ResumeLayout(False)
        CType(Me.LayoutControlGroup4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.EmptySpaceItem2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem12, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem13, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cbPalettes.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.EmptySpaceItem1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.EmptySpaceItem3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
End Namespace
