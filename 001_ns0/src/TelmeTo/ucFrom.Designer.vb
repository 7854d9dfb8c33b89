Namespace TelmeTo
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ucFrom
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
        Me.txtFile = New DevExpress.XtraEditors.ButtonEdit()
        Me.ofdFile = New System.Windows.Forms.OpenFileDialog()
        Me.btnSwitchTo = New DevExpress.XtraEditors.SimpleButton()
        Me.btnApply = New DevExpress.XtraEditors.SimpleButton()
        Me.btnClose = New DevExpress.XtraEditors.SimpleButton()
        Me.gc00 = New DevExpress.XtraGrid.GridControl()
        Me.dsTables = New System.Data.DataSet()
        Me.tblIcons = New System.Data.DataTable()
        Me.DataColumn1 = New System.Data.DataColumn()
        Me.DataColumn2 = New System.Data.DataColumn()
        Me.DataColumn3 = New System.Data.DataColumn()
        Me.dgv00 = New DevExpress.XtraGrid.Views.WinExplorer.WinExplorerView()
        Me.colclmImage = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colclmName = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.LayoutControlGroup1 = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.LayoutControlItem1 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem5 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.EmptySpaceItem1 = New DevExpress.XtraLayout.EmptySpaceItem()
        Me.LayoutControlItem2 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem3 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem4 = New DevExpress.XtraLayout.LayoutControlItem()
        CType(Me.LayoutControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.LayoutControl1.SuspendLayout()
        CType(Me.txtFile.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gc00, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dsTables, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tblIcons, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgv00, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlGroup1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.EmptySpaceItem1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'LayoutControl1
        '
        Me.LayoutControl1.AllowCustomization = False
        Me.LayoutControl1.Controls.Add(Me.txtFile)
        Me.LayoutControl1.Controls.Add(Me.btnSwitchTo)
        Me.LayoutControl1.Controls.Add(Me.btnApply)
        Me.LayoutControl1.Controls.Add(Me.btnClose)
        Me.LayoutControl1.Controls.Add(Me.gc00)
        Me.LayoutControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LayoutControl1.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControl1.Name = "LayoutControl1"
        Me.LayoutControl1.Root = Me.LayoutControlGroup1
        Me.LayoutControl1.Size = New System.Drawing.Size(790, 464)
        Me.LayoutControl1.TabIndex = 0
        Me.LayoutControl1.Text = "LayoutControl1"
        '
        'btnSwitchTo
        '
        Me.btnSwitchTo.Image = Global.My.Resources.Resources.query_inner_join_right_16px
        Me.btnSwitchTo.Location = New System.Drawing.Point(2, 437)
        Me.btnSwitchTo.MinimumSize = New System.Drawing.Size(90, 25)
        Me.btnSwitchTo.Name = "btnSwitchTo"
        Me.btnSwitchTo.Size = New System.Drawing.Size(90, 25)
        Me.btnSwitchTo.StyleController = Me.LayoutControl1
        Me.btnSwitchTo.TabIndex = 4
        Me.btnSwitchTo.Text = "Switch to..."
        '
        'btnApply
        '
        Me.btnApply.Image = Global.My.Resources.Resources.ok_16px
        Me.btnApply.Location = New System.Drawing.Point(584, 437)
        Me.btnApply.MinimumSize = New System.Drawing.Size(90, 25)
        Me.btnApply.Name = "btnApply"
        Me.btnApply.Size = New System.Drawing.Size(99, 25)
        Me.btnApply.StyleController = Me.LayoutControl1
        Me.btnApply.TabIndex = 2
        Me.btnApply.Text = "Apply"
        '
        'btnClose
        '
        Me.btnClose.Image = Global.My.Resources.Resources.close_window_16px
        Me.btnClose.Location = New System.Drawing.Point(687, 437)
        Me.btnClose.MinimumSize = New System.Drawing.Size(90, 25)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(101, 25)
        Me.btnClose.StyleController = Me.LayoutControl1
        Me.btnClose.TabIndex = 3
        Me.btnClose.Text = "Close"
        '
        'txtFile
        '
        Me.txtFile.Location = New System.Drawing.Point(70, 2)
        Me.txtFile.Name = "txtFile"
        Me.txtFile.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.txtFile.Size = New System.Drawing.Size(718, 22)
        Me.txtFile.StyleController = Me.LayoutControl1
        Me.txtFile.TabIndex = 0
        '
        'ofdFile
        '
        Me.ofdFile.Title = "Open"
        '
        'gc00
        '
        Me.gc00.DataMember = "tblIcons"
        Me.gc00.DataSource = Me.dsTables
        Me.gc00.Location = New System.Drawing.Point(2, 28)
        Me.gc00.MainView = Me.dgv00
        Me.gc00.Name = "gc00"
        Me.gc00.Size = New System.Drawing.Size(786, 405)
        Me.gc00.TabIndex = 1
        Me.gc00.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.dgv00})
        '
        'dsTables
        '
        Me.dsTables.DataSetName = "NewDataSet"
        Me.dsTables.Tables.AddRange(New System.Data.DataTable() {Me.tblIcons})
        '
        'tblIcons
        '
        Me.tblIcons.Columns.AddRange(New System.Data.DataColumn() {Me.DataColumn1, Me.DataColumn2, Me.DataColumn3})
        Me.tblIcons.TableName = "tblIcons"
        '
        'DataColumn1
        '
        Me.DataColumn1.ColumnName = "clmImage"
        Me.DataColumn1.DataType = GetType(Object)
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
        'dgv00
        '
        Me.dgv00.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.colclmImage, Me.colclmName})
        Me.dgv00.ColumnSet.ExtraLargeImageColumn = Me.colclmImage
        Me.dgv00.ColumnSet.LargeImageColumn = Me.colclmImage
        Me.dgv00.ColumnSet.MediumImageColumn = Me.colclmImage
        Me.dgv00.ColumnSet.SmallImageColumn = Me.colclmImage
        Me.dgv00.ColumnSet.TextColumn = Me.colclmName
        Me.dgv00.GridControl = Me.gc00
        Me.dgv00.Name = "dgv00"
        Me.dgv00.OptionsView.Style = DevExpress.XtraGrid.Views.WinExplorer.WinExplorerViewStyle.Large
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
        Me.colclmName.VisibleIndex = 1
        '
        'LayoutControlGroup1
        '
        Me.LayoutControlGroup1.EnableIndentsWithoutBorders = DevExpress.Utils.DefaultBoolean.[True]
        Me.LayoutControlGroup1.GroupBordersVisible = False
        Me.LayoutControlGroup1.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem1, Me.LayoutControlItem5, Me.EmptySpaceItem1, Me.LayoutControlItem2, Me.LayoutControlItem3, Me.LayoutControlItem4})
        Me.LayoutControlGroup1.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlGroup1.Name = "LayoutControlGroup1"
        Me.LayoutControlGroup1.Padding = New DevExpress.XtraLayout.Utils.Padding(0, 0, 0, 0)
        Me.LayoutControlGroup1.Size = New System.Drawing.Size(790, 464)
        Me.LayoutControlGroup1.TextVisible = False
        '
        'LayoutControlItem1
        '
        Me.LayoutControlItem1.Control = Me.txtFile
        Me.LayoutControlItem1.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem1.Name = "LayoutControlItem1"
        Me.LayoutControlItem1.Size = New System.Drawing.Size(790, 26)
        Me.LayoutControlItem1.Text = "Source File"
        Me.LayoutControlItem1.TextSize = New System.Drawing.Size(63, 13)
        '
        'LayoutControlItem5
        '
        Me.LayoutControlItem5.Control = Me.gc00
        Me.LayoutControlItem5.Location = New System.Drawing.Point(0, 26)
        Me.LayoutControlItem5.Name = "LayoutControlItem5"
        Me.LayoutControlItem5.Size = New System.Drawing.Size(790, 409)
        Me.LayoutControlItem5.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem5.TextVisible = False
        '
        'EmptySpaceItem1
        '
        Me.EmptySpaceItem1.AllowHotTrack = False
        Me.EmptySpaceItem1.Location = New System.Drawing.Point(94, 435)
        Me.EmptySpaceItem1.Name = "EmptySpaceItem1"
        Me.EmptySpaceItem1.Size = New System.Drawing.Size(488, 29)
        Me.EmptySpaceItem1.TextSize = New System.Drawing.Size(0, 0)
        '
        'LayoutControlItem2
        '
        Me.LayoutControlItem2.Control = Me.btnClose
        Me.LayoutControlItem2.Location = New System.Drawing.Point(685, 435)
        Me.LayoutControlItem2.MaxSize = New System.Drawing.Size(105, 29)
        Me.LayoutControlItem2.MinSize = New System.Drawing.Size(105, 29)
        Me.LayoutControlItem2.Name = "LayoutControlItem2"
        Me.LayoutControlItem2.Size = New System.Drawing.Size(105, 29)
        Me.LayoutControlItem2.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        Me.LayoutControlItem2.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem2.TextVisible = False
        '
        'LayoutControlItem3
        '
        Me.LayoutControlItem3.Control = Me.btnApply
        Me.LayoutControlItem3.Location = New System.Drawing.Point(582, 435)
        Me.LayoutControlItem3.MaxSize = New System.Drawing.Size(103, 29)
        Me.LayoutControlItem3.MinSize = New System.Drawing.Size(103, 29)
        Me.LayoutControlItem3.Name = "LayoutControlItem3"
        Me.LayoutControlItem3.Size = New System.Drawing.Size(103, 29)
        Me.LayoutControlItem3.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        Me.LayoutControlItem3.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem3.TextVisible = False
        '
        'LayoutControlItem4
        '
        Me.LayoutControlItem4.Control = Me.btnSwitchTo
        Me.LayoutControlItem4.Location = New System.Drawing.Point(0, 435)
        Me.LayoutControlItem4.MaxSize = New System.Drawing.Size(94, 29)
        Me.LayoutControlItem4.MinSize = New System.Drawing.Size(94, 29)
        Me.LayoutControlItem4.Name = "LayoutControlItem4"
        Me.LayoutControlItem4.Size = New System.Drawing.Size(94, 29)
        Me.LayoutControlItem4.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        Me.LayoutControlItem4.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem4.TextVisible = False
        '
        'ucFrom
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.LayoutControl1)
        Me.Name = "ucFrom"
        Me.Size = New System.Drawing.Size(790, 464)
        CType(Me.LayoutControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.LayoutControl1.ResumeLayout(False)
        CType(Me.txtFile.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gc00, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dsTables, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tblIcons, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgv00, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.EmptySpaceItem1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents LayoutControl1 As DevExpress.XtraLayout.LayoutControl
    Friend WithEvents txtFile As DevExpress.XtraEditors.ButtonEdit
    Friend WithEvents ofdFile As System.Windows.Forms.OpenFileDialog
    Friend WithEvents LayoutControlItem1 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlGroup1 As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents gc00 As DevExpress.XtraGrid.GridControl
    Friend WithEvents dsTables As DataSet
    Friend WithEvents tblIcons As DataTable
    Friend WithEvents DataColumn1 As DataColumn
    Friend WithEvents DataColumn2 As DataColumn
    Friend WithEvents DataColumn3 As DataColumn
    Friend WithEvents dgv00 As DevExpress.XtraGrid.Views.WinExplorer.WinExplorerView
    Friend WithEvents colclmImage As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colclmName As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents LayoutControlItem5 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents EmptySpaceItem1 As DevExpress.XtraLayout.EmptySpaceItem
    Friend WithEvents btnApply As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnClose As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents LayoutControlItem2 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem3 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents btnSwitchTo As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents LayoutControlItem4 As DevExpress.XtraLayout.LayoutControlItem
End Class
End Namespace
