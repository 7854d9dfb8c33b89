Namespace TelvaLin
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ucCreateIconPackFromOtherSources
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ucCreateIconPackFromOtherSources))
        Dim SerializableAppearanceObject1 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Me.LayoutControl1 = New DevExpress.XtraLayout.LayoutControl()
        Me.btnSelectAll = New DevExpress.XtraEditors.SimpleButton()
        Me.txtPackName = New DevExpress.XtraEditors.TextEdit()
        Me.btnInvertSelection = New DevExpress.XtraEditors.SimpleButton()
        Me.btnReloadList = New DevExpress.XtraEditors.SimpleButton()
        Me.btnClearSelection = New DevExpress.XtraEditors.SimpleButton()
        Me.btnClearList = New DevExpress.XtraEditors.SimpleButton()
        Me.btnCreatePack = New DevExpress.XtraEditors.SimpleButton()
        Me.txtFilePath = New DevExpress.XtraEditors.ButtonEdit()
        Me.dgv00 = New DevExpress.XtraGrid.GridControl()
        Me.dsTables = New System.Data.DataSet()
        Me.tblFolders = New System.Data.DataTable()
        Me.DataColumn1 = New System.Data.DataColumn()
        Me.DataColumn2 = New System.Data.DataColumn()
        Me.DataColumn3 = New System.Data.DataColumn()
        Me.DataColumn4 = New System.Data.DataColumn()
        Me.DataColumn5 = New System.Data.DataColumn()
        Me.dgv01 = New DevExpress.XtraGrid.Views.WinExplorer.WinExplorerView()
        Me.colclmImage = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colclmName = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colclmIcon = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colclmState = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.LayoutControlGroup1 = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.LayoutControlItem1 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem2 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem3 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.EmptySpaceItem1 = New DevExpress.XtraLayout.EmptySpaceItem()
        Me.LayoutControlItem4 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem5 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem6 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem7 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem8 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem9 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.msgNoIcon = New TelvaLin.Message.Message()
        Me.msgDuplicate = New TelvaLin.Message.Message()
        Me.msgNewPackCreated = New TelvaLin.Message.Message()
        Me.msgConfirmDeleteIcons = New TelvaLin.Message.Message()
        Me.ofdOpenFile = New System.Windows.Forms.OpenFileDialog()
        Me.msgNoName = New TelvaLin.Message.Message()
        CType(Me.LayoutControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.LayoutControl1.SuspendLayout()
        CType(Me.txtPackName.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtFilePath.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgv00, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dsTables, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tblFolders, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgv01, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlGroup1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.EmptySpaceItem1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem9, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'LayoutControl1
        '
        Me.LayoutControl1.AllowCustomization = False
        Me.LayoutControl1.Controls.Add(Me.btnSelectAll)
        Me.LayoutControl1.Controls.Add(Me.txtPackName)
        Me.LayoutControl1.Controls.Add(Me.btnInvertSelection)
        Me.LayoutControl1.Controls.Add(Me.btnReloadList)
        Me.LayoutControl1.Controls.Add(Me.btnClearSelection)
        Me.LayoutControl1.Controls.Add(Me.btnClearList)
        Me.LayoutControl1.Controls.Add(Me.btnCreatePack)
        Me.LayoutControl1.Controls.Add(Me.txtFilePath)
        Me.LayoutControl1.Controls.Add(Me.dgv00)
        Me.LayoutControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LayoutControl1.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControl1.Name = "LayoutControl1"
        Me.LayoutControl1.Root = Me.LayoutControlGroup1
        Me.LayoutControl1.Size = New System.Drawing.Size(813, 476)
        Me.LayoutControl1.TabIndex = 23
        Me.LayoutControl1.Text = "LayoutControl1"
        '
        'btnSelectAll
        '
        Me.btnSelectAll.Image = CType(resources.GetObject("btnSelectAll.Image"), System.Drawing.Image)
        Me.btnSelectAll.Location = New System.Drawing.Point(129, 447)
        Me.btnSelectAll.MinimumSize = New System.Drawing.Size(110, 25)
        Me.btnSelectAll.Name = "btnSelectAll"
        Me.btnSelectAll.Size = New System.Drawing.Size(110, 25)
        Me.btnSelectAll.StyleController = Me.LayoutControl1
        Me.btnSelectAll.TabIndex = 20
        Me.btnSelectAll.Text = "Select All"
        '
        'txtPackName
        '
        Me.txtPackName.Location = New System.Drawing.Point(63, 423)
        Me.txtPackName.Name = "txtPackName"
        Me.txtPackName.Properties.Mask.EditMask = Nothing
        Me.txtPackName.Properties.NullValuePrompt = Nothing
        Me.txtPackName.Size = New System.Drawing.Size(746, 20)
        Me.txtPackName.StyleController = Me.LayoutControl1
        Me.txtPackName.TabIndex = 21
        '
        'btnInvertSelection
        '
        Me.btnInvertSelection.Image = CType(resources.GetObject("btnInvertSelection.Image"), System.Drawing.Image)
        Me.btnInvertSelection.Location = New System.Drawing.Point(243, 447)
        Me.btnInvertSelection.MinimumSize = New System.Drawing.Size(110, 25)
        Me.btnInvertSelection.Name = "btnInvertSelection"
        Me.btnInvertSelection.Size = New System.Drawing.Size(110, 25)
        Me.btnInvertSelection.StyleController = Me.LayoutControl1
        Me.btnInvertSelection.TabIndex = 19
        Me.btnInvertSelection.Text = "Invert Selection"
        '
        'btnReloadList
        '
        Me.btnReloadList.Image = CType(resources.GetObject("btnReloadList.Image"), System.Drawing.Image)
        Me.btnReloadList.Location = New System.Drawing.Point(585, 447)
        Me.btnReloadList.MinimumSize = New System.Drawing.Size(110, 25)
        Me.btnReloadList.Name = "btnReloadList"
        Me.btnReloadList.Size = New System.Drawing.Size(110, 25)
        Me.btnReloadList.StyleController = Me.LayoutControl1
        Me.btnReloadList.TabIndex = 16
        Me.btnReloadList.Text = "Reload List"
        '
        'btnClearSelection
        '
        Me.btnClearSelection.Image = CType(resources.GetObject("btnClearSelection.Image"), System.Drawing.Image)
        Me.btnClearSelection.Location = New System.Drawing.Point(357, 447)
        Me.btnClearSelection.MinimumSize = New System.Drawing.Size(110, 25)
        Me.btnClearSelection.Name = "btnClearSelection"
        Me.btnClearSelection.Size = New System.Drawing.Size(110, 25)
        Me.btnClearSelection.StyleController = Me.LayoutControl1
        Me.btnClearSelection.TabIndex = 18
        Me.btnClearSelection.Text = "Clear Selection"
        '
        'btnClearList
        '
        Me.btnClearList.Image = CType(resources.GetObject("btnClearList.Image"), System.Drawing.Image)
        Me.btnClearList.Location = New System.Drawing.Point(471, 447)
        Me.btnClearList.MinimumSize = New System.Drawing.Size(110, 25)
        Me.btnClearList.Name = "btnClearList"
        Me.btnClearList.Size = New System.Drawing.Size(110, 25)
        Me.btnClearList.StyleController = Me.LayoutControl1
        Me.btnClearList.TabIndex = 17
        Me.btnClearList.Text = "Clear List"
        '
        'btnCreatePack
        '
        Me.btnCreatePack.Image = CType(resources.GetObject("btnCreatePack.Image"), System.Drawing.Image)
        Me.btnCreatePack.Location = New System.Drawing.Point(699, 447)
        Me.btnCreatePack.MinimumSize = New System.Drawing.Size(110, 25)
        Me.btnCreatePack.Name = "btnCreatePack"
        Me.btnCreatePack.Size = New System.Drawing.Size(110, 25)
        Me.btnCreatePack.StyleController = Me.LayoutControl1
        Me.btnCreatePack.TabIndex = 15
        Me.btnCreatePack.Text = "Create Pack"
        '
        'txtFilePath
        '
        Me.txtFilePath.Location = New System.Drawing.Point(63, 4)
        Me.txtFilePath.Name = "txtFilePath"
        Me.txtFilePath.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "Browse", -1, True, True, False, DevExpress.XtraEditors.ImageLocation.MiddleCenter, CType(resources.GetObject("txtFilePath.Properties.Buttons"), System.Drawing.Image), New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject1, Nothing, Nothing, Nothing, True)})
        Me.txtFilePath.Properties.Mask.EditMask = Nothing
        Me.txtFilePath.Properties.NullValuePrompt = Nothing
        Me.txtFilePath.Properties.ReadOnly = True
        Me.txtFilePath.Size = New System.Drawing.Size(746, 22)
        Me.txtFilePath.StyleController = Me.LayoutControl1
        Me.txtFilePath.TabIndex = 13
        '
        'dgv00
        '
        Me.dgv00.DataMember = "tblFolders"
        Me.dgv00.DataSource = Me.dsTables
        Me.dgv00.Location = New System.Drawing.Point(4, 30)
        Me.dgv00.MainView = Me.dgv01
        Me.dgv00.Name = "dgv00"
        Me.dgv00.Size = New System.Drawing.Size(805, 389)
        Me.dgv00.TabIndex = 14
        Me.dgv00.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.dgv01})
        '
        'dsTables
        '
        Me.dsTables.DataSetName = "NewDataSet"
        Me.dsTables.Tables.AddRange(New System.Data.DataTable() {Me.tblFolders})
        '
        'tblFolders
        '
        Me.tblFolders.Columns.AddRange(New System.Data.DataColumn() {Me.DataColumn1, Me.DataColumn2, Me.DataColumn3, Me.DataColumn4, Me.DataColumn5})
        Me.tblFolders.TableName = "tblFolders"
        '
        'DataColumn1
        '
        Me.DataColumn1.ColumnName = "clmImage"
        Me.DataColumn1.DataType = GetType(Byte())
        '
        'DataColumn2
        '
        Me.DataColumn2.ColumnName = "clmName"
        '
        'DataColumn3
        '
        Me.DataColumn3.ColumnName = "clmIcon"
        Me.DataColumn3.DataType = GetType(Byte())
        '
        'DataColumn4
        '
        Me.DataColumn4.ColumnName = "clmState"
        Me.DataColumn4.DataType = GetType(Boolean)
        '
        'DataColumn5
        '
        Me.DataColumn5.ColumnName = "clmShell"
        Me.DataColumn5.DataType = GetType(Byte())
        '
        'dgv01
        '
        Me.dgv01.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.colclmImage, Me.colclmName, Me.colclmIcon, Me.colclmState})
        Me.dgv01.ColumnSet.CheckBoxColumn = Me.colclmState
        Me.dgv01.ColumnSet.ExtraLargeImageColumn = Me.colclmImage
        Me.dgv01.ColumnSet.LargeImageColumn = Me.colclmImage
        Me.dgv01.ColumnSet.MediumImageColumn = Me.colclmImage
        Me.dgv01.ColumnSet.SmallImageColumn = Me.colclmImage
        Me.dgv01.ColumnSet.TextColumn = Me.colclmName
        Me.dgv01.GridControl = Me.dgv00
        Me.dgv01.Name = "dgv01"
        Me.dgv01.OptionsView.ShowCheckBoxes = True
        Me.dgv01.OptionsView.Style = DevExpress.XtraGrid.Views.WinExplorer.WinExplorerViewStyle.Medium
        '
        'colclmImage
        '
        Me.colclmImage.FieldName = "clmImage"
        Me.colclmImage.Name = "colclmImage"
        Me.colclmImage.Visible = True
        Me.colclmImage.VisibleIndex = 0
        '
        'colclmName
        '
        Me.colclmName.FieldName = "clmName"
        Me.colclmName.Name = "colclmName"
        Me.colclmName.Visible = True
        Me.colclmName.VisibleIndex = 0
        '
        'colclmIcon
        '
        Me.colclmIcon.FieldName = "clmIcon"
        Me.colclmIcon.Name = "colclmIcon"
        Me.colclmIcon.Visible = True
        Me.colclmIcon.VisibleIndex = 1
        '
        'colclmState
        '
        Me.colclmState.FieldName = "clmState"
        Me.colclmState.Name = "colclmState"
        Me.colclmState.Visible = True
        Me.colclmState.VisibleIndex = 1
        '
        'LayoutControlGroup1
        '
        Me.LayoutControlGroup1.EnableIndentsWithoutBorders = DevExpress.Utils.DefaultBoolean.[True]
        Me.LayoutControlGroup1.GroupBordersVisible = False
        Me.LayoutControlGroup1.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem1, Me.LayoutControlItem2, Me.LayoutControlItem3, Me.EmptySpaceItem1, Me.LayoutControlItem4, Me.LayoutControlItem5, Me.LayoutControlItem6, Me.LayoutControlItem7, Me.LayoutControlItem8, Me.LayoutControlItem9})
        Me.LayoutControlGroup1.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlGroup1.Name = "LayoutControlGroup1"
        Me.LayoutControlGroup1.Padding = New DevExpress.XtraLayout.Utils.Padding(2, 2, 2, 2)
        Me.LayoutControlGroup1.Size = New System.Drawing.Size(813, 476)
        Me.LayoutControlGroup1.TextVisible = False
        '
        'LayoutControlItem1
        '
        Me.LayoutControlItem1.Control = Me.txtFilePath
        Me.LayoutControlItem1.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem1.Name = "LayoutControlItem1"
        Me.LayoutControlItem1.Size = New System.Drawing.Size(809, 26)
        Me.LayoutControlItem1.Text = "Browse:"
        Me.LayoutControlItem1.TextSize = New System.Drawing.Size(56, 13)
        '
        'LayoutControlItem2
        '
        Me.LayoutControlItem2.Control = Me.dgv00
        Me.LayoutControlItem2.Location = New System.Drawing.Point(0, 26)
        Me.LayoutControlItem2.Name = "LayoutControlItem2"
        Me.LayoutControlItem2.Size = New System.Drawing.Size(809, 393)
        Me.LayoutControlItem2.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem2.TextVisible = False
        '
        'LayoutControlItem3
        '
        Me.LayoutControlItem3.Control = Me.txtPackName
        Me.LayoutControlItem3.Location = New System.Drawing.Point(0, 419)
        Me.LayoutControlItem3.Name = "LayoutControlItem3"
        Me.LayoutControlItem3.Size = New System.Drawing.Size(809, 24)
        Me.LayoutControlItem3.Text = "Pack Name:"
        Me.LayoutControlItem3.TextSize = New System.Drawing.Size(56, 13)
        '
        'EmptySpaceItem1
        '
        Me.EmptySpaceItem1.AllowHotTrack = False
        Me.EmptySpaceItem1.Location = New System.Drawing.Point(0, 443)
        Me.EmptySpaceItem1.Name = "EmptySpaceItem1"
        Me.EmptySpaceItem1.Size = New System.Drawing.Size(125, 29)
        Me.EmptySpaceItem1.TextSize = New System.Drawing.Size(0, 0)
        '
        'LayoutControlItem4
        '
        Me.LayoutControlItem4.Control = Me.btnCreatePack
        Me.LayoutControlItem4.Location = New System.Drawing.Point(695, 443)
        Me.LayoutControlItem4.MaxSize = New System.Drawing.Size(114, 29)
        Me.LayoutControlItem4.MinSize = New System.Drawing.Size(114, 29)
        Me.LayoutControlItem4.Name = "LayoutControlItem4"
        Me.LayoutControlItem4.Size = New System.Drawing.Size(114, 29)
        Me.LayoutControlItem4.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        Me.LayoutControlItem4.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem4.TextVisible = False
        '
        'LayoutControlItem5
        '
        Me.LayoutControlItem5.Control = Me.btnReloadList
        Me.LayoutControlItem5.Location = New System.Drawing.Point(581, 443)
        Me.LayoutControlItem5.MaxSize = New System.Drawing.Size(114, 29)
        Me.LayoutControlItem5.MinSize = New System.Drawing.Size(114, 29)
        Me.LayoutControlItem5.Name = "LayoutControlItem5"
        Me.LayoutControlItem5.Size = New System.Drawing.Size(114, 29)
        Me.LayoutControlItem5.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        Me.LayoutControlItem5.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem5.TextVisible = False
        '
        'LayoutControlItem6
        '
        Me.LayoutControlItem6.Control = Me.btnClearList
        Me.LayoutControlItem6.Location = New System.Drawing.Point(467, 443)
        Me.LayoutControlItem6.MaxSize = New System.Drawing.Size(114, 29)
        Me.LayoutControlItem6.MinSize = New System.Drawing.Size(114, 29)
        Me.LayoutControlItem6.Name = "LayoutControlItem6"
        Me.LayoutControlItem6.Size = New System.Drawing.Size(114, 29)
        Me.LayoutControlItem6.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        Me.LayoutControlItem6.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem6.TextVisible = False
        '
        'LayoutControlItem7
        '
        Me.LayoutControlItem7.Control = Me.btnClearSelection
        Me.LayoutControlItem7.Location = New System.Drawing.Point(353, 443)
        Me.LayoutControlItem7.MaxSize = New System.Drawing.Size(114, 29)
        Me.LayoutControlItem7.MinSize = New System.Drawing.Size(114, 29)
        Me.LayoutControlItem7.Name = "LayoutControlItem7"
        Me.LayoutControlItem7.Size = New System.Drawing.Size(114, 29)
        Me.LayoutControlItem7.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        Me.LayoutControlItem7.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem7.TextVisible = False
        '
        'LayoutControlItem8
        '
        Me.LayoutControlItem8.Control = Me.btnInvertSelection
        Me.LayoutControlItem8.Location = New System.Drawing.Point(239, 443)
        Me.LayoutControlItem8.MaxSize = New System.Drawing.Size(114, 29)
        Me.LayoutControlItem8.MinSize = New System.Drawing.Size(114, 29)
        Me.LayoutControlItem8.Name = "LayoutControlItem8"
        Me.LayoutControlItem8.Size = New System.Drawing.Size(114, 29)
        Me.LayoutControlItem8.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        Me.LayoutControlItem8.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem8.TextVisible = False
        '
        'LayoutControlItem9
        '
        Me.LayoutControlItem9.Control = Me.btnSelectAll
        Me.LayoutControlItem9.Location = New System.Drawing.Point(125, 443)
        Me.LayoutControlItem9.MaxSize = New System.Drawing.Size(114, 29)
        Me.LayoutControlItem9.MinSize = New System.Drawing.Size(114, 29)
        Me.LayoutControlItem9.Name = "LayoutControlItem9"
        Me.LayoutControlItem9.Size = New System.Drawing.Size(114, 29)
        Me.LayoutControlItem9.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        Me.LayoutControlItem9.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem9.TextVisible = False
        '
        'msgNoIcon
        '
        Me.msgNoIcon.Buttons = System.Windows.Forms.MessageBoxButtons.OK
        Me.msgNoIcon.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.msgNoIcon.FormLocation = New System.Drawing.Point(0, 0)
        Me.msgNoIcon.ParentForm = Nothing
        Me.msgNoIcon.Text = "There is no icon to create a new pack. First load some images or icons and then t" & _
    "ry again."""
        Me.msgNoIcon.Title = "No Icon Found"
        Me.msgNoIcon.WinLocation = System.Windows.Forms.FormStartPosition.CenterScreen
        '
        'msgDuplicate
        '
        Me.msgDuplicate.Buttons = System.Windows.Forms.MessageBoxButtons.OK
        Me.msgDuplicate.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.msgDuplicate.FormLocation = New System.Drawing.Point(0, 0)
        Me.msgDuplicate.ParentForm = Nothing
        Me.msgDuplicate.Text = "Entered Name is already exists. please enter a new name and try again."
        Me.msgDuplicate.Title = "Duplicate Name"
        Me.msgDuplicate.WinLocation = System.Windows.Forms.FormStartPosition.CenterScreen
        '
        'msgNewPackCreated
        '
        Me.msgNewPackCreated.Buttons = System.Windows.Forms.MessageBoxButtons.OK
        Me.msgNewPackCreated.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.msgNewPackCreated.FormLocation = New System.Drawing.Point(0, 0)
        Me.msgNewPackCreated.ParentForm = Nothing
        Me.msgNewPackCreated.Text = "New Pack Successfully Created."
        Me.msgNewPackCreated.Title = "Operation Done"
        Me.msgNewPackCreated.WinLocation = System.Windows.Forms.FormStartPosition.CenterScreen
        '
        'msgConfirmDeleteIcons
        '
        Me.msgConfirmDeleteIcons.Buttons = System.Windows.Forms.MessageBoxButtons.YesNo
        Me.msgConfirmDeleteIcons.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.msgConfirmDeleteIcons.FormLocation = New System.Drawing.Point(0, 0)
        Me.msgConfirmDeleteIcons.ParentForm = Nothing
        Me.msgConfirmDeleteIcons.Text = "Do you want to clear the icon list?"
        Me.msgConfirmDeleteIcons.Title = "Confirm Delete Icons"
        Me.msgConfirmDeleteIcons.WinLocation = System.Windows.Forms.FormStartPosition.CenterScreen
        '
        'ofdOpenFile
        '
        Me.ofdOpenFile.Filter = "All Images (*.jpg;*.png;*.gif;*.bmp)|*.jpg;*.png;*.gif;*.bmp|Icon File (*.ico;*.i" & _
    "cl)|*.ico;*.icl|Resources File (*.exe;*.dll;*.ocx)|*.exe;*.dll;*.ocx"
        Me.ofdOpenFile.Multiselect = True
        Me.ofdOpenFile.ShowReadOnly = True
        '
        'msgNoName
        '
        Me.msgNoName.Buttons = System.Windows.Forms.MessageBoxButtons.OK
        Me.msgNoName.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.msgNoName.FormLocation = New System.Drawing.Point(0, 0)
        Me.msgNoName.ParentForm = Nothing
        Me.msgNoName.Text = "To create a new pack, please anter a name and then try again."
        Me.msgNoName.Title = "No Name"
        Me.msgNoName.WinLocation = System.Windows.Forms.FormStartPosition.CenterScreen
        '
        'ucCreateIconPackFromOtherSources
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.LayoutControl1)
        Me.Name = "ucCreateIconPackFromOtherSources"
        Me.Size = New System.Drawing.Size(813, 476)
        CType(Me.LayoutControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.LayoutControl1.ResumeLayout(False)
        CType(Me.txtPackName.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtFilePath.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgv00, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dsTables, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tblFolders, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgv01, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.EmptySpaceItem1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem9, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents LayoutControl1 As DevExpress.XtraLayout.LayoutControl
    Friend WithEvents btnSelectAll As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents txtPackName As DevExpress.XtraEditors.TextEdit
    Friend WithEvents btnInvertSelection As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnReloadList As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnClearSelection As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnClearList As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnCreatePack As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents txtFilePath As DevExpress.XtraEditors.ButtonEdit
    Friend WithEvents dgv00 As DevExpress.XtraGrid.GridControl
    Friend WithEvents dgv01 As DevExpress.XtraGrid.Views.WinExplorer.WinExplorerView
    Friend WithEvents colclmImage As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colclmName As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colclmIcon As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colclmState As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents LayoutControlGroup1 As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents LayoutControlItem1 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem2 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem3 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents EmptySpaceItem1 As DevExpress.XtraLayout.EmptySpaceItem
    Friend WithEvents LayoutControlItem4 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem5 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem6 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem7 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem8 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem9 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents msgNoIcon As TelvaLin.Message.Message
    Friend WithEvents msgDuplicate As TelvaLin.Message.Message
    Friend WithEvents dsTables As System.Data.DataSet
    Friend WithEvents tblFolders As System.Data.DataTable
    Friend WithEvents DataColumn1 As System.Data.DataColumn
    Friend WithEvents DataColumn2 As System.Data.DataColumn
    Friend WithEvents DataColumn3 As System.Data.DataColumn
    Friend WithEvents DataColumn4 As System.Data.DataColumn
    Friend WithEvents DataColumn5 As System.Data.DataColumn
    Public WithEvents msgNewPackCreated As TelvaLin.Message.Message
    Public WithEvents msgConfirmDeleteIcons As TelvaLin.Message.Message
    Friend WithEvents ofdOpenFile As System.Windows.Forms.OpenFileDialog
    Friend WithEvents msgNoName As TelvaLin.Message.Message

End Class
End Namespace
