Namespace TelmeTo
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ucManage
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ucManage))
        Me.LayoutControl1 = New DevExpress.XtraLayout.LayoutControl()
        Me.UcColorSettings1 = New TelmeTo.ucColorSettings()
        Me.btnApply = New DevExpress.XtraEditors.SimpleButton()
        Me.lblLink = New System.Windows.Forms.LinkLabel()
        Me.btnEdit = New DevExpress.XtraEditors.SimpleButton()
        Me.btnInstall = New DevExpress.XtraEditors.SimpleButton()
        Me.btnDeleteIcon = New DevExpress.XtraEditors.SimpleButton()
        Me.btnDeletePack = New DevExpress.XtraEditors.SimpleButton()
        Me.btnExportPack = New DevExpress.XtraEditors.SimpleButton()
        Me.btnAddIcon = New DevExpress.XtraEditors.SimpleButton()
        Me.gc01 = New DevExpress.XtraGrid.GridControl()
        Me.dsData = New System.Data.DataSet()
        Me.tblIcon = New System.Data.DataTable()
        Me.DataColumn1 = New System.Data.DataColumn()
        Me.DataColumn2 = New System.Data.DataColumn()
        Me.DataColumn3 = New System.Data.DataColumn()
        Me.DataColumn4 = New System.Data.DataColumn()
        Me.DataColumn5 = New System.Data.DataColumn()
        Me.dgv01 = New DevExpress.XtraGrid.Views.WinExplorer.WinExplorerView()
        Me.colclmSVG = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colclmImage = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colclmText = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colID = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colclmIcon = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.gc00 = New DevExpress.XtraGrid.GridControl()
        Me.dgv00 = New DevExpress.XtraGrid.Views.WinExplorer.WinExplorerView()
        Me.clmImage = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.clmPackName = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.LayoutControlGroup1 = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.LayoutControlItem1 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem2 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.EmptySpaceItem1 = New DevExpress.XtraLayout.EmptySpaceItem()
        Me.LayoutControlItem3 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem4 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem5 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem6 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem7 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem8 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem9 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlGroup2 = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.LayoutControlItem10 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem12 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.EmptySpaceItem2 = New DevExpress.XtraLayout.EmptySpaceItem()
        Me.msgDeletePack = New TelvaLin.Message.Message()
        Me.msgDeleteIcon = New TelvaLin.Message.Message()
        Me.msgDuplicate = New TelvaLin.Message.Message()
        Me.msgInstall = New TelvaLin.Message.Message()
        Me.msgExport = New TelvaLin.Message.Message()
        Me.msgError = New TelvaLin.Message.Message()
        Me.ofdOpenPack = New System.Windows.Forms.OpenFileDialog()
        Me.sfdExportPack = New System.Windows.Forms.SaveFileDialog()
        Me.msgSystemPack = New TelvaLin.Message.Message()
        Me.ofdSelectIconSource = New System.Windows.Forms.OpenFileDialog()
        Me.msgPremium = New TelvaLin.Message.Message()
        Me.SplashScreenManager1 = New DevExpress.XtraSplashScreen.SplashScreenManager(Me, GetType(TelmeTo.WaitForm1), True, True, GetType(System.Windows.Forms.UserControl))
        Me.msgNetworkPack = New TelvaLin.Message.Message()
        Me.msgUnRegistered = New TelvaLin.Message.Message()
        CType(Me.LayoutControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.LayoutControl1.SuspendLayout()
        CType(Me.gc01, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dsData, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tblIcon, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgv01, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gc00, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgv00, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlGroup1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.EmptySpaceItem1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlGroup2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem12, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.EmptySpaceItem2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'LayoutControl1
        '
        Me.LayoutControl1.AllowCustomization = False
        Me.LayoutControl1.Controls.Add(Me.UcColorSettings1)
        Me.LayoutControl1.Controls.Add(Me.btnApply)
        Me.LayoutControl1.Controls.Add(Me.lblLink)
        Me.LayoutControl1.Controls.Add(Me.btnEdit)
        Me.LayoutControl1.Controls.Add(Me.btnInstall)
        Me.LayoutControl1.Controls.Add(Me.btnDeleteIcon)
        Me.LayoutControl1.Controls.Add(Me.btnDeletePack)
        Me.LayoutControl1.Controls.Add(Me.btnExportPack)
        Me.LayoutControl1.Controls.Add(Me.btnAddIcon)
        Me.LayoutControl1.Controls.Add(Me.gc01)
        Me.LayoutControl1.Controls.Add(Me.gc00)
        Me.LayoutControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LayoutControl1.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControl1.Name = "LayoutControl1"
        Me.LayoutControl1.Root = Me.LayoutControlGroup1
        Me.LayoutControl1.Size = New System.Drawing.Size(842, 450)
        Me.LayoutControl1.TabIndex = 0
        Me.LayoutControl1.Text = "LayoutControl1"
        '
        'UcColorSettings1
        '
        Me.UcColorSettings1.Location = New System.Drawing.Point(7, 314)
        Me.UcColorSettings1.Name = "UcColorSettings1"
        Me.UcColorSettings1.SelectedColor = System.Drawing.Color.FromArgb(CType(CType(246, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(111, Byte), Integer))
        Me.UcColorSettings1.Size = New System.Drawing.Size(240, 74)
        Me.UcColorSettings1.TabIndex = 15
        '
        'btnApply
        '
        Me.btnApply.Location = New System.Drawing.Point(157, 392)
        Me.btnApply.Name = "btnApply"
        Me.btnApply.Size = New System.Drawing.Size(90, 22)
        Me.btnApply.StyleController = Me.LayoutControl1
        Me.btnApply.TabIndex = 14
        Me.btnApply.Text = "Apply Color"
        '
        'lblLink
        '
        Me.lblLink.Font = New System.Drawing.Font("Tahoma", 9.75!)
        Me.lblLink.Location = New System.Drawing.Point(2, 423)
        Me.lblLink.Name = "lblLink"
        Me.lblLink.Size = New System.Drawing.Size(234, 25)
        Me.lblLink.TabIndex = 10
        Me.lblLink.TabStop = True
        Me.lblLink.Text = "Click here to downoad new icon packs."
        Me.lblLink.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnEdit
        '
        Me.btnEdit.Image = My.Resources.Resources.edit_16px
        Me.btnEdit.Location = New System.Drawing.Point(374, 423)
        Me.btnEdit.MinimumSize = New System.Drawing.Size(90, 25)
        Me.btnEdit.Name = "btnEdit"
        Me.btnEdit.Size = New System.Drawing.Size(90, 25)
        Me.btnEdit.StyleController = Me.LayoutControl1
        Me.btnEdit.TabIndex = 10
        Me.btnEdit.Text = "Edit Pack"
        '
        'btnInstall
        '
        Me.btnInstall.Image = My.Resources.Resources.plus_2_math_16px
        Me.btnInstall.Location = New System.Drawing.Point(280, 423)
        Me.btnInstall.MinimumSize = New System.Drawing.Size(90, 25)
        Me.btnInstall.Name = "btnInstall"
        Me.btnInstall.Size = New System.Drawing.Size(90, 25)
        Me.btnInstall.StyleController = Me.LayoutControl1
        Me.btnInstall.TabIndex = 9
        Me.btnInstall.Text = "Add Pack"
        '
        'btnDeleteIcon
        '
        Me.btnDeleteIcon.Image = CType(resources.GetObject("btnDeleteIcon.Image"), System.Drawing.Image)
        Me.btnDeleteIcon.Location = New System.Drawing.Point(656, 423)
        Me.btnDeleteIcon.MinimumSize = New System.Drawing.Size(90, 25)
        Me.btnDeleteIcon.Name = "btnDeleteIcon"
        Me.btnDeleteIcon.Size = New System.Drawing.Size(90, 25)
        Me.btnDeleteIcon.StyleController = Me.LayoutControl1
        Me.btnDeleteIcon.TabIndex = 7
        Me.btnDeleteIcon.Text = "Delete Icon"
        '
        'btnDeletePack
        '
        Me.btnDeletePack.Image = My.Resources.Resources.delete_view_16px
        Me.btnDeletePack.Location = New System.Drawing.Point(468, 423)
        Me.btnDeletePack.MinimumSize = New System.Drawing.Size(90, 25)
        Me.btnDeletePack.Name = "btnDeletePack"
        Me.btnDeletePack.Size = New System.Drawing.Size(90, 25)
        Me.btnDeletePack.StyleController = Me.LayoutControl1
        Me.btnDeletePack.TabIndex = 8
        Me.btnDeletePack.Text = "Delete Pack"
        '
        'btnExportPack
        '
        Me.btnExportPack.Image = My.Resources.Resources.save_16px
        Me.btnExportPack.Location = New System.Drawing.Point(750, 423)
        Me.btnExportPack.MinimumSize = New System.Drawing.Size(90, 25)
        Me.btnExportPack.Name = "btnExportPack"
        Me.btnExportPack.Size = New System.Drawing.Size(90, 25)
        Me.btnExportPack.StyleController = Me.LayoutControl1
        Me.btnExportPack.TabIndex = 6
        Me.btnExportPack.Text = "Export Pack"
        '
        'btnAddIcon
        '
        Me.btnAddIcon.Image = My.Resources.Resources.plus_16px
        Me.btnAddIcon.Location = New System.Drawing.Point(562, 423)
        Me.btnAddIcon.MinimumSize = New System.Drawing.Size(90, 25)
        Me.btnAddIcon.Name = "btnAddIcon"
        Me.btnAddIcon.Size = New System.Drawing.Size(90, 25)
        Me.btnAddIcon.StyleController = Me.LayoutControl1
        Me.btnAddIcon.TabIndex = 7
        Me.btnAddIcon.Text = "Add Icon"
        '
        'gc01
        '
        Me.gc01.DataMember = "tblIcon"
        Me.gc01.DataSource = Me.dsData
        Me.gc01.Location = New System.Drawing.Point(256, 18)
        Me.gc01.MainView = Me.dgv01
        Me.gc01.Name = "gc01"
        Me.gc01.Size = New System.Drawing.Size(584, 401)
        Me.gc01.TabIndex = 5
        Me.gc01.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.dgv01})
        '
        'dsData
        '
        Me.dsData.DataSetName = "dsData"
        Me.dsData.Tables.AddRange(New System.Data.DataTable() {Me.tblIcon})
        '
        'tblIcon
        '
        Me.tblIcon.Columns.AddRange(New System.Data.DataColumn() {Me.DataColumn1, Me.DataColumn2, Me.DataColumn3, Me.DataColumn4, Me.DataColumn5})
        Me.tblIcon.TableName = "tblIcon"
        '
        'DataColumn1
        '
        Me.DataColumn1.ColumnName = "clmSVG"
        '
        'DataColumn2
        '
        Me.DataColumn2.ColumnName = "clmImage"
        Me.DataColumn2.DataType = GetType(Object)
        '
        'DataColumn3
        '
        Me.DataColumn3.ColumnName = "clmText"
        '
        'DataColumn4
        '
        Me.DataColumn4.ColumnName = "ID"
        Me.DataColumn4.DataType = GetType(Long)
        '
        'DataColumn5
        '
        Me.DataColumn5.ColumnName = "clmIcon"
        Me.DataColumn5.DataType = GetType(Byte())
        '
        'dgv01
        '
        Me.dgv01.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.colclmSVG, Me.colclmImage, Me.colclmText, Me.colID, Me.colclmIcon})
        Me.dgv01.ColumnSet.ExtraLargeImageColumn = Me.colclmImage
        Me.dgv01.ColumnSet.LargeImageColumn = Me.colclmImage
        Me.dgv01.ColumnSet.MediumImageColumn = Me.colclmImage
        Me.dgv01.ColumnSet.SmallImageColumn = Me.colclmImage
        Me.dgv01.ColumnSet.TextColumn = Me.colclmText
        Me.dgv01.GridControl = Me.gc01
        Me.dgv01.Name = "dgv01"
        Me.dgv01.OptionsView.Style = DevExpress.XtraGrid.Views.WinExplorer.WinExplorerViewStyle.Medium
        '
        'colclmSVG
        '
        Me.colclmSVG.FieldName = "clmSVG"
        Me.colclmSVG.Name = "colclmSVG"
        Me.colclmSVG.OptionsColumn.AllowEdit = False
        Me.colclmSVG.Visible = True
        Me.colclmSVG.VisibleIndex = 0
        '
        'colclmImage
        '
        Me.colclmImage.FieldName = "clmImage"
        Me.colclmImage.Name = "colclmImage"
        Me.colclmImage.OptionsColumn.AllowEdit = False
        Me.colclmImage.Visible = True
        Me.colclmImage.VisibleIndex = 1
        '
        'colclmText
        '
        Me.colclmText.FieldName = "clmText"
        Me.colclmText.Name = "colclmText"
        Me.colclmText.OptionsColumn.AllowEdit = False
        Me.colclmText.Visible = True
        Me.colclmText.VisibleIndex = 2
        '
        'colID
        '
        Me.colID.FieldName = "ID"
        Me.colID.Name = "colID"
        Me.colID.OptionsColumn.AllowEdit = False
        Me.colID.Visible = True
        Me.colID.VisibleIndex = 3
        '
        'colclmIcon
        '
        Me.colclmIcon.FieldName = "clmIcon"
        Me.colclmIcon.Name = "colclmIcon"
        Me.colclmIcon.OptionsColumn.AllowEdit = False
        Me.colclmIcon.Visible = True
        Me.colclmIcon.VisibleIndex = 4
        '
        'gc00
        '
        Me.gc00.Location = New System.Drawing.Point(2, 18)
        Me.gc00.MainView = Me.dgv00
        Me.gc00.MinimumSize = New System.Drawing.Size(250, 0)
        Me.gc00.Name = "gc00"
        Me.gc00.Size = New System.Drawing.Size(250, 267)
        Me.gc00.TabIndex = 4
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
        Me.dgv00.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.clmImage, Me.clmPackName})
        Me.dgv00.ColumnSet.ExtraLargeImageColumn = Me.clmImage
        Me.dgv00.ColumnSet.LargeImageColumn = Me.clmImage
        Me.dgv00.ColumnSet.MediumImageColumn = Me.clmImage
        Me.dgv00.ColumnSet.SmallImageColumn = Me.clmImage
        Me.dgv00.ColumnSet.TextColumn = Me.clmPackName
        Me.dgv00.GridControl = Me.gc00
        Me.dgv00.Name = "dgv00"
        Me.dgv00.OptionsView.Style = DevExpress.XtraGrid.Views.WinExplorer.WinExplorerViewStyle.Content
        Me.dgv00.OptionsViewStyles.Content.ItemWidth = 248
        '
        'clmImage
        '
        Me.clmImage.Caption = "Image"
        Me.clmImage.FieldName = "clmLogo"
        Me.clmImage.Name = "clmImage"
        Me.clmImage.OptionsColumn.AllowEdit = False
        Me.clmImage.Visible = True
        Me.clmImage.VisibleIndex = 0
        '
        'clmPackName
        '
        Me.clmPackName.Caption = "Pack Name"
        Me.clmPackName.FieldName = "clmPackName"
        Me.clmPackName.Name = "clmPackName"
        Me.clmPackName.OptionsColumn.AllowEdit = False
        Me.clmPackName.Visible = True
        Me.clmPackName.VisibleIndex = 0
        '
        'LayoutControlGroup1
        '
        Me.LayoutControlGroup1.EnableIndentsWithoutBorders = DevExpress.Utils.DefaultBoolean.[True]
        Me.LayoutControlGroup1.GroupBordersVisible = False
        Me.LayoutControlGroup1.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem1, Me.LayoutControlItem2, Me.EmptySpaceItem1, Me.LayoutControlItem3, Me.LayoutControlItem4, Me.LayoutControlItem5, Me.LayoutControlItem6, Me.LayoutControlItem7, Me.LayoutControlItem8, Me.LayoutControlItem9, Me.LayoutControlGroup2})
        Me.LayoutControlGroup1.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlGroup1.Name = "LayoutControlGroup1"
        Me.LayoutControlGroup1.Padding = New DevExpress.XtraLayout.Utils.Padding(0, 0, 0, 0)
        Me.LayoutControlGroup1.Size = New System.Drawing.Size(842, 450)
        Me.LayoutControlGroup1.TextVisible = False
        '
        'LayoutControlItem1
        '
        Me.LayoutControlItem1.Control = Me.gc00
        Me.LayoutControlItem1.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem1.MaxSize = New System.Drawing.Size(254, 0)
        Me.LayoutControlItem1.MinSize = New System.Drawing.Size(254, 40)
        Me.LayoutControlItem1.Name = "LayoutControlItem1"
        Me.LayoutControlItem1.Size = New System.Drawing.Size(254, 287)
        Me.LayoutControlItem1.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        Me.LayoutControlItem1.Text = "Pack:"
        Me.LayoutControlItem1.TextLocation = DevExpress.Utils.Locations.Top
        Me.LayoutControlItem1.TextSize = New System.Drawing.Size(30, 13)
        '
        'LayoutControlItem2
        '
        Me.LayoutControlItem2.Control = Me.gc01
        Me.LayoutControlItem2.Location = New System.Drawing.Point(254, 0)
        Me.LayoutControlItem2.Name = "LayoutControlItem2"
        Me.LayoutControlItem2.Size = New System.Drawing.Size(588, 421)
        Me.LayoutControlItem2.Text = "Icons:"
        Me.LayoutControlItem2.TextLocation = DevExpress.Utils.Locations.Top
        Me.LayoutControlItem2.TextSize = New System.Drawing.Size(30, 13)
        '
        'EmptySpaceItem1
        '
        Me.EmptySpaceItem1.AllowHotTrack = False
        Me.EmptySpaceItem1.Location = New System.Drawing.Point(238, 421)
        Me.EmptySpaceItem1.Name = "EmptySpaceItem1"
        Me.EmptySpaceItem1.Size = New System.Drawing.Size(40, 29)
        Me.EmptySpaceItem1.TextSize = New System.Drawing.Size(0, 0)
        '
        'LayoutControlItem3
        '
        Me.LayoutControlItem3.Control = Me.btnExportPack
        Me.LayoutControlItem3.Location = New System.Drawing.Point(748, 421)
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
        Me.LayoutControlItem4.Control = Me.btnDeleteIcon
        Me.LayoutControlItem4.Location = New System.Drawing.Point(654, 421)
        Me.LayoutControlItem4.MaxSize = New System.Drawing.Size(94, 29)
        Me.LayoutControlItem4.MinSize = New System.Drawing.Size(94, 29)
        Me.LayoutControlItem4.Name = "LayoutControlItem4"
        Me.LayoutControlItem4.Size = New System.Drawing.Size(94, 29)
        Me.LayoutControlItem4.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        Me.LayoutControlItem4.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem4.TextVisible = False
        '
        'LayoutControlItem5
        '
        Me.LayoutControlItem5.Control = Me.btnAddIcon
        Me.LayoutControlItem5.Location = New System.Drawing.Point(560, 421)
        Me.LayoutControlItem5.MaxSize = New System.Drawing.Size(94, 29)
        Me.LayoutControlItem5.MinSize = New System.Drawing.Size(94, 29)
        Me.LayoutControlItem5.Name = "LayoutControlItem5"
        Me.LayoutControlItem5.Size = New System.Drawing.Size(94, 29)
        Me.LayoutControlItem5.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        Me.LayoutControlItem5.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem5.TextVisible = False
        '
        'LayoutControlItem6
        '
        Me.LayoutControlItem6.Control = Me.btnDeletePack
        Me.LayoutControlItem6.Location = New System.Drawing.Point(466, 421)
        Me.LayoutControlItem6.MaxSize = New System.Drawing.Size(94, 29)
        Me.LayoutControlItem6.MinSize = New System.Drawing.Size(94, 29)
        Me.LayoutControlItem6.Name = "LayoutControlItem6"
        Me.LayoutControlItem6.Size = New System.Drawing.Size(94, 29)
        Me.LayoutControlItem6.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        Me.LayoutControlItem6.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem6.TextVisible = False
        '
        'LayoutControlItem7
        '
        Me.LayoutControlItem7.Control = Me.btnInstall
        Me.LayoutControlItem7.Location = New System.Drawing.Point(278, 421)
        Me.LayoutControlItem7.MaxSize = New System.Drawing.Size(94, 29)
        Me.LayoutControlItem7.MinSize = New System.Drawing.Size(94, 29)
        Me.LayoutControlItem7.Name = "LayoutControlItem7"
        Me.LayoutControlItem7.Size = New System.Drawing.Size(94, 29)
        Me.LayoutControlItem7.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        Me.LayoutControlItem7.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem7.TextVisible = False
        '
        'LayoutControlItem8
        '
        Me.LayoutControlItem8.Control = Me.btnEdit
        Me.LayoutControlItem8.Location = New System.Drawing.Point(372, 421)
        Me.LayoutControlItem8.MaxSize = New System.Drawing.Size(94, 29)
        Me.LayoutControlItem8.MinSize = New System.Drawing.Size(94, 29)
        Me.LayoutControlItem8.Name = "LayoutControlItem8"
        Me.LayoutControlItem8.Size = New System.Drawing.Size(94, 29)
        Me.LayoutControlItem8.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        Me.LayoutControlItem8.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem8.TextVisible = False
        '
        'LayoutControlItem9
        '
        Me.LayoutControlItem9.Control = Me.lblLink
        Me.LayoutControlItem9.Location = New System.Drawing.Point(0, 421)
        Me.LayoutControlItem9.MaxSize = New System.Drawing.Size(238, 29)
        Me.LayoutControlItem9.MinSize = New System.Drawing.Size(238, 29)
        Me.LayoutControlItem9.Name = "LayoutControlItem9"
        Me.LayoutControlItem9.Size = New System.Drawing.Size(238, 29)
        Me.LayoutControlItem9.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        Me.LayoutControlItem9.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem9.TextVisible = False
        '
        'LayoutControlGroup2
        '
        Me.LayoutControlGroup2.AppearanceGroup.FontStyleDelta = System.Drawing.FontStyle.Bold
        Me.LayoutControlGroup2.AppearanceGroup.Options.UseFont = True
        Me.LayoutControlGroup2.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem10, Me.LayoutControlItem12, Me.EmptySpaceItem2})
        Me.LayoutControlGroup2.Location = New System.Drawing.Point(0, 287)
        Me.LayoutControlGroup2.Name = "LayoutControlGroup2"
        Me.LayoutControlGroup2.Padding = New DevExpress.XtraLayout.Utils.Padding(2, 2, 2, 2)
        Me.LayoutControlGroup2.Size = New System.Drawing.Size(254, 134)
        Me.LayoutControlGroup2.Text = "Premium Icon Pack Color Settings"
        '
        'LayoutControlItem10
        '
        Me.LayoutControlItem10.Control = Me.UcColorSettings1
        Me.LayoutControlItem10.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem10.MaxSize = New System.Drawing.Size(0, 78)
        Me.LayoutControlItem10.MinSize = New System.Drawing.Size(239, 78)
        Me.LayoutControlItem10.Name = "LayoutControlItem10"
        Me.LayoutControlItem10.Size = New System.Drawing.Size(244, 78)
        Me.LayoutControlItem10.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        Me.LayoutControlItem10.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem10.TextVisible = False
        '
        'LayoutControlItem12
        '
        Me.LayoutControlItem12.Control = Me.btnApply
        Me.LayoutControlItem12.Location = New System.Drawing.Point(150, 78)
        Me.LayoutControlItem12.MaxSize = New System.Drawing.Size(94, 26)
        Me.LayoutControlItem12.MinSize = New System.Drawing.Size(94, 26)
        Me.LayoutControlItem12.Name = "LayoutControlItem12"
        Me.LayoutControlItem12.Size = New System.Drawing.Size(94, 26)
        Me.LayoutControlItem12.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        Me.LayoutControlItem12.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem12.TextVisible = False
        '
        'EmptySpaceItem2
        '
        Me.EmptySpaceItem2.AllowHotTrack = False
        Me.EmptySpaceItem2.Location = New System.Drawing.Point(0, 78)
        Me.EmptySpaceItem2.Name = "EmptySpaceItem2"
        Me.EmptySpaceItem2.Size = New System.Drawing.Size(150, 26)
        Me.EmptySpaceItem2.TextSize = New System.Drawing.Size(0, 0)
        '
        'msgDeletePack
        '
        Me.msgDeletePack.Buttons = System.Windows.Forms.MessageBoxButtons.YesNo
        Me.msgDeletePack.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.msgDeletePack.FormLocation = New System.Drawing.Point(0, 0)
        Me.msgDeletePack.ParentForm = Nothing
        Me.msgDeletePack.Text = "Do you want to delete the selected icon pack?"
        Me.msgDeletePack.Title = "Delete Pack"
        Me.msgDeletePack.WinLocation = System.Windows.Forms.FormStartPosition.CenterScreen
        '
        'msgDeleteIcon
        '
        Me.msgDeleteIcon.Buttons = System.Windows.Forms.MessageBoxButtons.YesNo
        Me.msgDeleteIcon.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.msgDeleteIcon.FormLocation = New System.Drawing.Point(0, 0)
        Me.msgDeleteIcon.ParentForm = Nothing
        Me.msgDeleteIcon.Text = "Do you want to delete the selected Icon?"
        Me.msgDeleteIcon.Title = "Delete Icon"
        Me.msgDeleteIcon.WinLocation = System.Windows.Forms.FormStartPosition.CenterScreen
        '
        'msgDuplicate
        '
        Me.msgDuplicate.Buttons = System.Windows.Forms.MessageBoxButtons.YesNo
        Me.msgDuplicate.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.msgDuplicate.FormLocation = New System.Drawing.Point(0, 0)
        Me.msgDuplicate.ParentForm = Nothing
        Me.msgDuplicate.Text = "The selected pack is already installed, do you want to replace it with the existin" & _
            "g pack?"
        Me.msgDuplicate.Title = "Duplicate Pack"
        Me.msgDuplicate.WinLocation = System.Windows.Forms.FormStartPosition.CenterScreen
        '
        'msgInstall
        '
        Me.msgInstall.Buttons = System.Windows.Forms.MessageBoxButtons.OK
        Me.msgInstall.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.msgInstall.FormLocation = New System.Drawing.Point(0, 0)
        Me.msgInstall.ParentForm = Nothing
        Me.msgInstall.Text = "The selected pack successfully installed."
        Me.msgInstall.Title = "Install"
        Me.msgInstall.WinLocation = System.Windows.Forms.FormStartPosition.CenterScreen
        '
        'msgExport
        '
        Me.msgExport.Buttons = System.Windows.Forms.MessageBoxButtons.OK
        Me.msgExport.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.msgExport.FormLocation = New System.Drawing.Point(0, 0)
        Me.msgExport.ParentForm = Nothing
        Me.msgExport.Text = "The selected pack successfully exported."
        Me.msgExport.Title = "Export"
        Me.msgExport.WinLocation = System.Windows.Forms.FormStartPosition.CenterScreen
        '
        'msgError
        '
        Me.msgError.Buttons = System.Windows.Forms.MessageBoxButtons.OK
        Me.msgError.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.msgError.FormLocation = New System.Drawing.Point(0, 0)
        Me.msgError.ParentForm = Nothing
        Me.msgError.Text = "This is a premium pack and it can not be modified."
        Me.msgError.Title = "Delete Error"
        Me.msgError.WinLocation = System.Windows.Forms.FormStartPosition.CenterScreen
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
        'msgSystemPack
        '
        Me.msgSystemPack.Buttons = System.Windows.Forms.MessageBoxButtons.OK
        Me.msgSystemPack.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.msgSystemPack.FormLocation = New System.Drawing.Point(0, 0)
        Me.msgSystemPack.ParentForm = Nothing
        Me.msgSystemPack.Text = "This is a reserved pack and cannot be deleted or modified."
        Me.msgSystemPack.Title = "Delete Error"
        Me.msgSystemPack.WinLocation = System.Windows.Forms.FormStartPosition.CenterScreen
        '
        'ofdSelectIconSource
        '
        Me.ofdSelectIconSource.Filter = "All Supported Image Formats (*.png;*.jpg;*.bmp;*.svg)|*.png;*.jpg;*.bmp;*.svg"
        Me.ofdSelectIconSource.Title = "Open Icon Pack"
        '
        'msgPremium
        '
        Me.msgPremium.Buttons = System.Windows.Forms.MessageBoxButtons.OK
        Me.msgPremium.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.msgPremium.FormLocation = New System.Drawing.Point(0, 0)
        Me.msgPremium.ParentForm = Nothing
        Me.msgPremium.Text = "This is a premium pack and cannot be modified."
        Me.msgPremium.Title = "Delete Error"
        Me.msgPremium.WinLocation = System.Windows.Forms.FormStartPosition.CenterScreen
        '
        'SplashScreenManager1
        '
        Me.SplashScreenManager1.ClosingDelay = 500
        '
        'msgNetworkPack
        '
        Me.msgNetworkPack.Buttons = System.Windows.Forms.MessageBoxButtons.OK
        Me.msgNetworkPack.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.msgNetworkPack.FormLocation = New System.Drawing.Point(0, 0)
        Me.msgNetworkPack.ParentForm = Nothing
        Me.msgNetworkPack.Text = "The icon packs cannot be installed from the network. Please copy the file on your" & _
            " computer and try again."
        Me.msgNetworkPack.Title = "Install"
        Me.msgNetworkPack.WinLocation = System.Windows.Forms.FormStartPosition.CenterScreen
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
        'ucManage
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.LayoutControl1)
        Me.Name = "ucManage"
        Me.Size = New System.Drawing.Size(842, 450)
        CType(Me.LayoutControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.LayoutControl1.ResumeLayout(False)
        CType(Me.gc01, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dsData, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tblIcon, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgv01, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gc00, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgv00, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.EmptySpaceItem1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem12, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.EmptySpaceItem2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents LayoutControl1 As DevExpress.XtraLayout.LayoutControl
    Friend WithEvents LayoutControlGroup1 As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents gc01 As DevExpress.XtraGrid.GridControl
    Friend WithEvents dgv01 As DevExpress.XtraGrid.Views.WinExplorer.WinExplorerView
    Friend WithEvents gc00 As DevExpress.XtraGrid.GridControl
    Friend WithEvents dgv00 As DevExpress.XtraGrid.Views.WinExplorer.WinExplorerView
    Friend WithEvents LayoutControlItem1 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem2 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents btnInstall As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnDeleteIcon As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnDeletePack As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnExportPack As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnAddIcon As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents EmptySpaceItem1 As DevExpress.XtraLayout.EmptySpaceItem
    Friend WithEvents LayoutControlItem3 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem4 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem5 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem6 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem7 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents msgDeletePack As TelvaLin.Message.Message
    Friend WithEvents msgDeleteIcon As TelvaLin.Message.Message
    Friend WithEvents msgDuplicate As TelvaLin.Message.Message
    Friend WithEvents msgInstall As TelvaLin.Message.Message
    Friend WithEvents msgExport As TelvaLin.Message.Message
    Friend WithEvents msgError As TelvaLin.Message.Message
    Friend WithEvents ofdOpenPack As System.Windows.Forms.OpenFileDialog
    Friend WithEvents sfdExportPack As System.Windows.Forms.SaveFileDialog
    Friend WithEvents msgSystemPack As TelvaLin.Message.Message
    Friend WithEvents dsData As System.Data.DataSet
    Friend WithEvents tblIcon As System.Data.DataTable
    Friend WithEvents DataColumn1 As System.Data.DataColumn
    Friend WithEvents DataColumn2 As System.Data.DataColumn
    Friend WithEvents DataColumn3 As System.Data.DataColumn
    Friend WithEvents DataColumn4 As System.Data.DataColumn
    Friend WithEvents ofdSelectIconSource As System.Windows.Forms.OpenFileDialog
    Friend WithEvents DataColumn5 As System.Data.DataColumn
    Friend WithEvents clmImage As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents clmPackName As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colclmSVG As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colclmImage As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colclmText As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colID As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colclmIcon As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents btnEdit As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents LayoutControlItem8 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents msgPremium As TelvaLin.Message.Message
    Friend WithEvents SplashScreenManager1 As DevExpress.XtraSplashScreen.SplashScreenManager
    Friend WithEvents msgNetworkPack As TelvaLin.Message.Message
    Friend WithEvents lblLink As LinkLabel
    Friend WithEvents LayoutControlItem9 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents btnApply As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents LayoutControlItem12 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents msgUnRegistered As TelvaLin.Message.Message
    Friend WithEvents UcColorSettings1 As TelmeTo.ucColorSettings
    Friend WithEvents LayoutControlGroup2 As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents LayoutControlItem10 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents EmptySpaceItem2 As DevExpress.XtraLayout.EmptySpaceItem
End Class
End Namespace
