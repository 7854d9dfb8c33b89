Namespace TelmeTo
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ucManageBackgrounds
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
        Me.LayoutControl1 = New DevExpress.XtraLayout.LayoutControl()
        Me.btnInstall = New DevExpress.XtraEditors.SimpleButton()
        Me.pbPreview = New DevExpress.XtraEditors.PictureEdit()
        Me.btnDeletePack = New DevExpress.XtraEditors.SimpleButton()
        Me.dgv00 = New DevExpress.XtraGrid.GridControl()
        Me.dgv01 = New DevExpress.XtraGrid.Views.WinExplorer.WinExplorerView()
        Me.clmImage = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.clmTitle = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.LayoutControlGroup1 = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.LayoutControlItem1 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem2 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.EmptySpaceItem1 = New DevExpress.XtraLayout.EmptySpaceItem()
        Me.LayoutControlItem3 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem4 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.ofdBackGround = New System.Windows.Forms.OpenFileDialog()
        Me.msgDelete = New TelvaLin.Message.Message()
        CType(Me.LayoutControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.LayoutControl1.SuspendLayout()
        CType(Me.pbPreview.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgv00, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgv01, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlGroup1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.EmptySpaceItem1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'LayoutControl1
        '
        Me.LayoutControl1.AllowCustomization = False
        Me.LayoutControl1.Controls.Add(Me.btnInstall)
        Me.LayoutControl1.Controls.Add(Me.pbPreview)
        Me.LayoutControl1.Controls.Add(Me.btnDeletePack)
        Me.LayoutControl1.Controls.Add(Me.dgv00)
        Me.LayoutControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LayoutControl1.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControl1.Name = "LayoutControl1"
        Me.LayoutControl1.Root = Me.LayoutControlGroup1
        Me.LayoutControl1.Size = New System.Drawing.Size(770, 508)
        Me.LayoutControl1.TabIndex = 0
        Me.LayoutControl1.Text = "LayoutControl1"
        '
        'btnInstall
        '
        Me.btnInstall.Image = Global.My.Resources.Resources.plus_2_math_16px
        Me.btnInstall.Location = New System.Drawing.Point(582, 479)
        Me.btnInstall.MinimumSize = New System.Drawing.Size(90, 25)
        Me.btnInstall.Name = "btnInstall"
        Me.btnInstall.Size = New System.Drawing.Size(90, 25)
        Me.btnInstall.StyleController = Me.LayoutControl1
        Me.btnInstall.TabIndex = 11
        Me.btnInstall.Text = "Add"
        '
        'pbPreview
        '
        Me.pbPreview.Location = New System.Drawing.Point(258, 20)
        Me.pbPreview.Name = "pbPreview"
        Me.pbPreview.Properties.ShowCameraMenuItem = DevExpress.XtraEditors.Controls.CameraMenuItemVisibility.Auto
        Me.pbPreview.Properties.ShowMenu = False
        Me.pbPreview.Size = New System.Drawing.Size(508, 455)
        Me.pbPreview.StyleController = Me.LayoutControl1
        Me.pbPreview.TabIndex = 6
        '
        'btnDeletePack
        '
        Me.btnDeletePack.Image = Global.My.Resources.Resources.delete_view_16px
        Me.btnDeletePack.Location = New System.Drawing.Point(676, 479)
        Me.btnDeletePack.MinimumSize = New System.Drawing.Size(90, 25)
        Me.btnDeletePack.Name = "btnDeletePack"
        Me.btnDeletePack.Size = New System.Drawing.Size(90, 25)
        Me.btnDeletePack.StyleController = Me.LayoutControl1
        Me.btnDeletePack.TabIndex = 10
        Me.btnDeletePack.Text = "Delete"
        '
        'dgv00
        '
        Me.dgv00.Location = New System.Drawing.Point(4, 20)
        Me.dgv00.MainView = Me.dgv01
        Me.dgv00.Name = "dgv00"
        Me.dgv00.Size = New System.Drawing.Size(250, 455)
        Me.dgv00.TabIndex = 5
        Me.dgv00.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.dgv01})
        '
        'dgv01
        '
        Me.dgv01.Appearance.ItemHovered.Font = New System.Drawing.Font("Tahoma", 9.25!)
        Me.dgv01.Appearance.ItemHovered.Options.UseFont = True
        Me.dgv01.Appearance.ItemNormal.Font = New System.Drawing.Font("Tahoma", 9.25!)
        Me.dgv01.Appearance.ItemNormal.Options.UseFont = True
        Me.dgv01.Appearance.ItemPressed.Font = New System.Drawing.Font("Tahoma", 9.25!)
        Me.dgv01.Appearance.ItemPressed.Options.UseFont = True
        Me.dgv01.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.clmImage, Me.clmTitle})
        Me.dgv01.ColumnSet.ExtraLargeImageColumn = Me.clmImage
        Me.dgv01.ColumnSet.LargeImageColumn = Me.clmImage
        Me.dgv01.ColumnSet.MediumImageColumn = Me.clmImage
        Me.dgv01.ColumnSet.SmallImageColumn = Me.clmImage
        Me.dgv01.ColumnSet.TextColumn = Me.clmTitle
        Me.dgv01.GridControl = Me.dgv00
        Me.dgv01.Name = "dgv01"
        Me.dgv01.OptionsView.Style = DevExpress.XtraGrid.Views.WinExplorer.WinExplorerViewStyle.Content
        Me.dgv01.OptionsViewStyles.Content.ItemWidth = 246
        '
        'clmImage
        '
        Me.clmImage.Caption = "Image"
        Me.clmImage.FieldName = "clmImage"
        Me.clmImage.Name = "clmImage"
        Me.clmImage.OptionsColumn.AllowEdit = False
        Me.clmImage.Visible = True
        Me.clmImage.VisibleIndex = 0
        '
        'clmTitle
        '
        Me.clmTitle.Caption = "Title"
        Me.clmTitle.FieldName = "clmName"
        Me.clmTitle.Name = "clmTitle"
        Me.clmTitle.OptionsColumn.AllowEdit = False
        Me.clmTitle.Visible = True
        Me.clmTitle.VisibleIndex = 0
        '
        'LayoutControlGroup1
        '
        Me.LayoutControlGroup1.EnableIndentsWithoutBorders = DevExpress.Utils.DefaultBoolean.[True]
        Me.LayoutControlGroup1.GroupBordersVisible = False
        Me.LayoutControlGroup1.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem1, Me.LayoutControlItem2, Me.EmptySpaceItem1, Me.LayoutControlItem3, Me.LayoutControlItem4})
        Me.LayoutControlGroup1.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlGroup1.Name = "LayoutControlGroup1"
        Me.LayoutControlGroup1.Padding = New DevExpress.XtraLayout.Utils.Padding(2, 2, 2, 2)
        Me.LayoutControlGroup1.Size = New System.Drawing.Size(770, 508)
        '
        'LayoutControlItem1
        '
        Me.LayoutControlItem1.Control = Me.dgv00
        Me.LayoutControlItem1.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem1.MaxSize = New System.Drawing.Size(254, 0)
        Me.LayoutControlItem1.MinSize = New System.Drawing.Size(254, 40)
        Me.LayoutControlItem1.Name = "LayoutControlItem1"
        Me.LayoutControlItem1.Size = New System.Drawing.Size(254, 475)
        Me.LayoutControlItem1.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        Me.LayoutControlItem1.Text = "List:"
        Me.LayoutControlItem1.TextLocation = DevExpress.Utils.Locations.Top
        Me.LayoutControlItem1.TextSize = New System.Drawing.Size(75, 13)
        '
        'LayoutControlItem2
        '
        Me.LayoutControlItem2.Control = Me.pbPreview
        Me.LayoutControlItem2.Location = New System.Drawing.Point(254, 0)
        Me.LayoutControlItem2.Name = "LayoutControlItem2"
        Me.LayoutControlItem2.Size = New System.Drawing.Size(512, 475)
        Me.LayoutControlItem2.Text = "Image Preview:"
        Me.LayoutControlItem2.TextLocation = DevExpress.Utils.Locations.Top
        Me.LayoutControlItem2.TextSize = New System.Drawing.Size(75, 13)
        '
        'EmptySpaceItem1
        '
        Me.EmptySpaceItem1.AllowHotTrack = False
        Me.EmptySpaceItem1.Location = New System.Drawing.Point(0, 475)
        Me.EmptySpaceItem1.Name = "EmptySpaceItem1"
        Me.EmptySpaceItem1.Size = New System.Drawing.Size(578, 29)
        Me.EmptySpaceItem1.TextSize = New System.Drawing.Size(0, 0)
        '
        'LayoutControlItem3
        '
        Me.LayoutControlItem3.Control = Me.btnDeletePack
        Me.LayoutControlItem3.Location = New System.Drawing.Point(672, 475)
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
        Me.LayoutControlItem4.Control = Me.btnInstall
        Me.LayoutControlItem4.Location = New System.Drawing.Point(578, 475)
        Me.LayoutControlItem4.MaxSize = New System.Drawing.Size(94, 29)
        Me.LayoutControlItem4.MinSize = New System.Drawing.Size(94, 29)
        Me.LayoutControlItem4.Name = "LayoutControlItem4"
        Me.LayoutControlItem4.Size = New System.Drawing.Size(94, 29)
        Me.LayoutControlItem4.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        Me.LayoutControlItem4.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem4.TextVisible = False
        '
        'ofdBackGround
        '
        Me.ofdBackGround.Filter = "TelvaLin Background Template (*.mbtpat)|*.mbtpat"
        '
        'msgDelete
        '
        Me.msgDelete.Buttons = System.Windows.Forms.MessageBoxButtons.YesNo
        Me.msgDelete.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.msgDelete.FormLocation = New System.Drawing.Point(0, 0)
        Me.msgDelete.ParentForm = Nothing
        Me.msgDelete.Text = "Do you want to delete the selected background?"
        Me.msgDelete.Title = "Delete"
        Me.msgDelete.WinLocation = System.Windows.Forms.FormStartPosition.CenterScreen
        '
        'ucManageBackgrounds
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.LayoutControl1)
        Me.Name = "ucManageBackgrounds"
        Me.Size = New System.Drawing.Size(770, 508)
        CType(Me.LayoutControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.LayoutControl1.ResumeLayout(False)
        CType(Me.pbPreview.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgv00, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgv01, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.EmptySpaceItem1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents LayoutControl1 As DevExpress.XtraLayout.LayoutControl
    Friend WithEvents LayoutControlGroup1 As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents pbPreview As DevExpress.XtraEditors.PictureEdit
    Friend WithEvents dgv00 As DevExpress.XtraGrid.GridControl
    Friend WithEvents dgv01 As DevExpress.XtraGrid.Views.WinExplorer.WinExplorerView
    Friend WithEvents clmImage As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents clmTitle As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents LayoutControlItem1 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem2 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents EmptySpaceItem1 As DevExpress.XtraLayout.EmptySpaceItem
    Friend WithEvents btnInstall As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnDeletePack As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents LayoutControlItem3 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem4 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents ofdBackGround As System.Windows.Forms.OpenFileDialog
    Friend WithEvents msgDelete As TelvaLin.Message.Message
End Class
End Namespace
