Namespace FolderIconMaker
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmRandomChange
    Inherits DevExpress.XtraEditors.XtraForm

    'Form overrides dispose to clean up the component list.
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmRandomChange))
        Me.LayoutControl1 = New DevExpress.XtraLayout.LayoutControl()
        Me.txtSearch = New DevExpress.XtraEditors.SearchControl()
        Me.gc00 = New DevExpress.XtraGrid.GridControl()
        Me.dgv00 = New DevExpress.XtraGrid.Views.WinExplorer.WinExplorerView()
        Me.clmPack = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.clmImage = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.clmSVG = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.ProgressBarControl1 = New DevExpress.XtraEditors.ProgressBarControl()
        Me.btnOK = New DevExpress.XtraEditors.SimpleButton()
        Me.btnCancel = New DevExpress.XtraEditors.SimpleButton()
        Me.LayoutControlGroup1 = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.LayoutControlItem1 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem2 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem3 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem4 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem5 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.btnSwitchTo = New DevExpress.XtraEditors.SimpleButton()
        Me.LayoutControlItem6 = New DevExpress.XtraLayout.LayoutControlItem()
        CType(Me.LayoutControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.LayoutControl1.SuspendLayout()
        CType(Me.txtSearch.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gc00, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgv00, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ProgressBarControl1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlGroup1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem6, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'LayoutControl1
        '
        Me.LayoutControl1.AllowCustomization = False
        Me.LayoutControl1.Controls.Add(Me.btnSwitchTo)
        Me.LayoutControl1.Controls.Add(Me.txtSearch)
        Me.LayoutControl1.Controls.Add(Me.ProgressBarControl1)
        Me.LayoutControl1.Controls.Add(Me.btnOK)
        Me.LayoutControl1.Controls.Add(Me.btnCancel)
        Me.LayoutControl1.Controls.Add(Me.gc00)
        Me.LayoutControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LayoutControl1.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControl1.Name = "LayoutControl1"
        Me.LayoutControl1.Root = Me.LayoutControlGroup1
        Me.LayoutControl1.Size = New System.Drawing.Size(482, 310)
        Me.LayoutControl1.TabIndex = 0
        Me.LayoutControl1.Text = "LayoutControl1"
        '
        'txtSearch
        '
        Me.txtSearch.Client = Me.gc00
        Me.txtSearch.Location = New System.Drawing.Point(47, 5)
        Me.txtSearch.Name = "txtSearch"
        Me.txtSearch.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Repository.ClearButton(-1, DevExpress.XtraEditors.ImageLocation.MiddleCenter, CType(resources.GetObject("txtSearch.Properties.Buttons"), System.Drawing.Image), True, True), New DevExpress.XtraEditors.Repository.SearchButton(-1, DevExpress.XtraEditors.ImageLocation.MiddleCenter, CType(resources.GetObject("txtSearch.Properties.Buttons1"), System.Drawing.Image), True, True)})
        Me.txtSearch.Properties.Client = Me.gc00
        Me.txtSearch.Size = New System.Drawing.Size(430, 22)
        Me.txtSearch.StyleController = Me.LayoutControl1
        Me.txtSearch.TabIndex = 10
        '
        'gc00
        '
        Me.gc00.Location = New System.Drawing.Point(5, 47)
        Me.gc00.MainView = Me.dgv00
        Me.gc00.Name = "gc00"
        Me.gc00.Size = New System.Drawing.Size(472, 229)
        Me.gc00.TabIndex = 6
        Me.gc00.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.dgv00})
        '
        'dgv00
        '
        Me.dgv00.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.clmPack, Me.clmImage, Me.clmSVG})
        Me.dgv00.ColumnSet.ExtraLargeImageColumn = Me.clmImage
        Me.dgv00.ColumnSet.LargeImageColumn = Me.clmImage
        Me.dgv00.ColumnSet.MediumImageColumn = Me.clmImage
        Me.dgv00.ColumnSet.SmallImageColumn = Me.clmImage
        Me.dgv00.ColumnSet.TextColumn = Me.clmPack
        Me.dgv00.GridControl = Me.gc00
        Me.dgv00.Name = "dgv00"
        Me.dgv00.OptionsView.Style = DevExpress.XtraGrid.Views.WinExplorer.WinExplorerViewStyle.Medium
        Me.dgv00.OptionsViewStyles.Content.ItemWidth = 389
        '
        'clmPack
        '
        Me.clmPack.Caption = "Icon Pack"
        Me.clmPack.FieldName = "clmPackName"
        Me.clmPack.Name = "clmPack"
        Me.clmPack.Visible = True
        Me.clmPack.VisibleIndex = 0
        '
        'clmImage
        '
        Me.clmImage.Caption = "Image"
        Me.clmImage.FieldName = "clmLogo"
        Me.clmImage.Name = "clmImage"
        Me.clmImage.Visible = True
        Me.clmImage.VisibleIndex = 0
        '
        'clmSVG
        '
        Me.clmSVG.Caption = "SVG"
        Me.clmSVG.FieldName = "clmSVG"
        Me.clmSVG.Name = "clmSVG"
        Me.clmSVG.Visible = True
        Me.clmSVG.VisibleIndex = 0
        '
        'ProgressBarControl1
        '
        Me.ProgressBarControl1.Location = New System.Drawing.Point(99, 280)
        Me.ProgressBarControl1.Name = "ProgressBarControl1"
        Me.ProgressBarControl1.Size = New System.Drawing.Size(190, 25)
        Me.ProgressBarControl1.StyleController = Me.LayoutControl1
        Me.ProgressBarControl1.TabIndex = 9
        '
        'btnOK
        '
        Me.btnOK.Image = Global.My.Resources.Resources.ok_16px
        Me.btnOK.Location = New System.Drawing.Point(293, 280)
        Me.btnOK.MinimumSize = New System.Drawing.Size(90, 25)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(90, 25)
        Me.btnOK.StyleController = Me.LayoutControl1
        Me.btnOK.TabIndex = 8
        Me.btnOK.Text = "OK"
        '
        'btnCancel
        '
        Me.btnCancel.Image = Global.My.Resources.Resources.close_window_16px
        Me.btnCancel.Location = New System.Drawing.Point(387, 280)
        Me.btnCancel.MinimumSize = New System.Drawing.Size(90, 25)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(90, 25)
        Me.btnCancel.StyleController = Me.LayoutControl1
        Me.btnCancel.TabIndex = 7
        Me.btnCancel.Text = "Cancel"
        '
        'LayoutControlGroup1
        '
        Me.LayoutControlGroup1.EnableIndentsWithoutBorders = DevExpress.Utils.DefaultBoolean.[True]
        Me.LayoutControlGroup1.GroupBordersVisible = False
        Me.LayoutControlGroup1.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem1, Me.LayoutControlItem2, Me.LayoutControlItem3, Me.LayoutControlItem4, Me.LayoutControlItem5, Me.LayoutControlItem6})
        Me.LayoutControlGroup1.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlGroup1.Name = "LayoutControlGroup1"
        Me.LayoutControlGroup1.Padding = New DevExpress.XtraLayout.Utils.Padding(3, 3, 3, 3)
        Me.LayoutControlGroup1.Size = New System.Drawing.Size(482, 310)
        Me.LayoutControlGroup1.TextVisible = False
        '
        'LayoutControlItem1
        '
        Me.LayoutControlItem1.Control = Me.gc00
        Me.LayoutControlItem1.Location = New System.Drawing.Point(0, 26)
        Me.LayoutControlItem1.Name = "LayoutControlItem1"
        Me.LayoutControlItem1.Size = New System.Drawing.Size(476, 249)
        Me.LayoutControlItem1.Text = "Please select the icon pack:"
        Me.LayoutControlItem1.TextLocation = DevExpress.Utils.Locations.Top
        Me.LayoutControlItem1.TextSize = New System.Drawing.Size(132, 13)
        '
        'LayoutControlItem2
        '
        Me.LayoutControlItem2.Control = Me.btnCancel
        Me.LayoutControlItem2.Location = New System.Drawing.Point(382, 275)
        Me.LayoutControlItem2.MaxSize = New System.Drawing.Size(94, 29)
        Me.LayoutControlItem2.MinSize = New System.Drawing.Size(94, 29)
        Me.LayoutControlItem2.Name = "LayoutControlItem2"
        Me.LayoutControlItem2.Size = New System.Drawing.Size(94, 29)
        Me.LayoutControlItem2.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        Me.LayoutControlItem2.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem2.TextVisible = False
        '
        'LayoutControlItem3
        '
        Me.LayoutControlItem3.Control = Me.btnOK
        Me.LayoutControlItem3.Location = New System.Drawing.Point(288, 275)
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
        Me.LayoutControlItem4.Control = Me.ProgressBarControl1
        Me.LayoutControlItem4.Location = New System.Drawing.Point(94, 275)
        Me.LayoutControlItem4.MinSize = New System.Drawing.Size(54, 18)
        Me.LayoutControlItem4.Name = "LayoutControlItem4"
        Me.LayoutControlItem4.Size = New System.Drawing.Size(194, 29)
        Me.LayoutControlItem4.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        Me.LayoutControlItem4.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem4.TextVisible = False
        '
        'LayoutControlItem5
        '
        Me.LayoutControlItem5.Control = Me.txtSearch
        Me.LayoutControlItem5.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem5.Name = "LayoutControlItem5"
        Me.LayoutControlItem5.Size = New System.Drawing.Size(476, 26)
        Me.LayoutControlItem5.Text = "Search:"
        Me.LayoutControlItem5.TextAlignMode = DevExpress.XtraLayout.TextAlignModeItem.AutoSize
        Me.LayoutControlItem5.TextSize = New System.Drawing.Size(37, 13)
        Me.LayoutControlItem5.TextToControlDistance = 5
        '
        'btnSwitchTo
        '
        Me.btnSwitchTo.Image = CType(resources.GetObject("btnSwitchTo.Image"), System.Drawing.Image)
        Me.btnSwitchTo.Location = New System.Drawing.Point(5, 280)
        Me.btnSwitchTo.MinimumSize = New System.Drawing.Size(90, 25)
        Me.btnSwitchTo.Name = "btnSwitchTo"
        Me.btnSwitchTo.Size = New System.Drawing.Size(90, 25)
        Me.btnSwitchTo.StyleController = Me.LayoutControl1
        Me.btnSwitchTo.TabIndex = 21
        Me.btnSwitchTo.Text = "Switch to..."
        '
        'LayoutControlItem6
        '
        Me.LayoutControlItem6.Control = Me.btnSwitchTo
        Me.LayoutControlItem6.Location = New System.Drawing.Point(0, 275)
        Me.LayoutControlItem6.MaxSize = New System.Drawing.Size(94, 29)
        Me.LayoutControlItem6.MinSize = New System.Drawing.Size(94, 29)
        Me.LayoutControlItem6.Name = "LayoutControlItem6"
        Me.LayoutControlItem6.Size = New System.Drawing.Size(94, 29)
        Me.LayoutControlItem6.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        Me.LayoutControlItem6.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem6.TextVisible = False
        '
        'frmRandomChange
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(482, 310)
        Me.Controls.Add(Me.LayoutControl1)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmRandomChange"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Random Color Change"
        CType(Me.LayoutControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.LayoutControl1.ResumeLayout(False)
        CType(Me.txtSearch.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gc00, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgv00, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ProgressBarControl1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem6, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents LayoutControl1 As DevExpress.XtraLayout.LayoutControl
    Friend WithEvents LayoutControlGroup1 As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents btnOK As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnCancel As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents gc00 As DevExpress.XtraGrid.GridControl
    Friend WithEvents dgv00 As DevExpress.XtraGrid.Views.WinExplorer.WinExplorerView
    Friend WithEvents clmPack As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents clmImage As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents clmSVG As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents LayoutControlItem1 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem2 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem3 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents ProgressBarControl1 As DevExpress.XtraEditors.ProgressBarControl
    Friend WithEvents LayoutControlItem4 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents txtSearch As DevExpress.XtraEditors.SearchControl
    Friend WithEvents LayoutControlItem5 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents btnSwitchTo As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents LayoutControlItem6 As DevExpress.XtraLayout.LayoutControlItem
End Class
End Namespace
