Namespace TelmeTo
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ucShellSettings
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
        Me.btnSave = New DevExpress.XtraEditors.SimpleButton()
        Me.btnIcons = New DevExpress.XtraEditors.SimpleButton()
        Me.dgv00 = New DevExpress.XtraGrid.GridControl()
        Me.dgv01 = New DevExpress.XtraGrid.Views.WinExplorer.WinExplorerView()
        Me.clmImage = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.clmTitle = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.clmSel = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.LayoutControlGroup1 = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.LayoutControlItem1 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.EmptySpaceItem1 = New DevExpress.XtraLayout.EmptySpaceItem()
        Me.LayoutControlItem2 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem3 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.msgLimit = New TelvaLin.Message.Message()
        Me.msgNoIcons = New TelvaLin.Message.Message()
        CType(Me.LayoutControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.LayoutControl1.SuspendLayout()
        CType(Me.dgv00, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgv01, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlGroup1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.EmptySpaceItem1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'LayoutControl1
        '
        Me.LayoutControl1.AllowCustomization = False
        Me.LayoutControl1.Controls.Add(Me.btnSave)
        Me.LayoutControl1.Controls.Add(Me.btnIcons)
        Me.LayoutControl1.Controls.Add(Me.dgv00)
        Me.LayoutControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LayoutControl1.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControl1.Name = "LayoutControl1"
        Me.LayoutControl1.Root = Me.LayoutControlGroup1
        Me.LayoutControl1.Size = New System.Drawing.Size(492, 288)
        Me.LayoutControl1.TabIndex = 0
        Me.LayoutControl1.Text = "LayoutControl1"
        '
        'btnSave
        '
        Me.btnSave.Image = Global.My.Resources.Resources.save_16px
        Me.btnSave.Location = New System.Drawing.Point(398, 259)
        Me.btnSave.MinimumSize = New System.Drawing.Size(90, 25)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(90, 25)
        Me.btnSave.StyleController = Me.LayoutControl1
        Me.btnSave.TabIndex = 7
        Me.btnSave.Text = "Save"
        '
        'btnIcons
        '
        Me.btnIcons.Image = Global.My.Resources.Resources.edit_16px
        Me.btnIcons.Location = New System.Drawing.Point(304, 259)
        Me.btnIcons.MinimumSize = New System.Drawing.Size(90, 25)
        Me.btnIcons.Name = "btnIcons"
        Me.btnIcons.Size = New System.Drawing.Size(90, 25)
        Me.btnIcons.StyleController = Me.LayoutControl1
        Me.btnIcons.TabIndex = 6
        Me.btnIcons.Text = "Icons..."
        '
        'dgv00
        '
        Me.dgv00.Location = New System.Drawing.Point(4, 20)
        Me.dgv00.MainView = Me.dgv01
        Me.dgv00.Name = "dgv00"
        Me.dgv00.Size = New System.Drawing.Size(484, 235)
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
        Me.dgv01.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.clmImage, Me.clmTitle, Me.clmSel})
        Me.dgv01.ColumnSet.CheckBoxColumn = Me.clmSel
        Me.dgv01.ColumnSet.ExtraLargeImageColumn = Me.clmImage
        Me.dgv01.ColumnSet.LargeImageColumn = Me.clmImage
        Me.dgv01.ColumnSet.MediumImageColumn = Me.clmImage
        Me.dgv01.ColumnSet.SmallImageColumn = Me.clmImage
        Me.dgv01.ColumnSet.TextColumn = Me.clmTitle
        Me.dgv01.GridControl = Me.dgv00
        Me.dgv01.Name = "dgv01"
        Me.dgv01.OptionsView.ShowCheckBoxes = True
        Me.dgv01.OptionsView.Style = DevExpress.XtraGrid.Views.WinExplorer.WinExplorerViewStyle.Tiles
        '
        'clmImage
        '
        Me.clmImage.Caption = "Logo"
        Me.clmImage.FieldName = "clmLogo"
        Me.clmImage.Name = "clmImage"
        Me.clmImage.OptionsColumn.AllowEdit = False
        Me.clmImage.Visible = True
        Me.clmImage.VisibleIndex = 0
        '
        'clmTitle
        '
        Me.clmTitle.Caption = "Pack"
        Me.clmTitle.FieldName = "clmPackName"
        Me.clmTitle.Name = "clmTitle"
        Me.clmTitle.OptionsColumn.AllowEdit = False
        Me.clmTitle.Visible = True
        Me.clmTitle.VisibleIndex = 0
        '
        'clmSel
        '
        Me.clmSel.Caption = "In Menu"
        Me.clmSel.FieldName = "clmSel"
        Me.clmSel.Name = "clmSel"
        Me.clmSel.Visible = True
        Me.clmSel.VisibleIndex = 0
        '
        'LayoutControlGroup1
        '
        Me.LayoutControlGroup1.EnableIndentsWithoutBorders = DevExpress.Utils.DefaultBoolean.[True]
        Me.LayoutControlGroup1.GroupBordersVisible = False
        Me.LayoutControlGroup1.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem1, Me.EmptySpaceItem1, Me.LayoutControlItem2, Me.LayoutControlItem3})
        Me.LayoutControlGroup1.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlGroup1.Name = "LayoutControlGroup1"
        Me.LayoutControlGroup1.Padding = New DevExpress.XtraLayout.Utils.Padding(2, 2, 2, 2)
        Me.LayoutControlGroup1.Size = New System.Drawing.Size(492, 288)
        '
        'LayoutControlItem1
        '
        Me.LayoutControlItem1.Control = Me.dgv00
        Me.LayoutControlItem1.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem1.Name = "LayoutControlItem1"
        Me.LayoutControlItem1.Size = New System.Drawing.Size(488, 255)
        Me.LayoutControlItem1.Text = "Icon packs of the context menu (tick up to 5):"
        Me.LayoutControlItem1.TextLocation = DevExpress.Utils.Locations.Top
        Me.LayoutControlItem1.TextSize = New System.Drawing.Size(230, 13)
        '
        'EmptySpaceItem1
        '
        Me.EmptySpaceItem1.AllowHotTrack = False
        Me.EmptySpaceItem1.Location = New System.Drawing.Point(0, 255)
        Me.EmptySpaceItem1.Name = "EmptySpaceItem1"
        Me.EmptySpaceItem1.Size = New System.Drawing.Size(300, 29)
        Me.EmptySpaceItem1.TextSize = New System.Drawing.Size(0, 0)
        '
        'LayoutControlItem2
        '
        Me.LayoutControlItem2.Control = Me.btnIcons
        Me.LayoutControlItem2.Location = New System.Drawing.Point(300, 255)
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
        Me.LayoutControlItem3.Control = Me.btnSave
        Me.LayoutControlItem3.Location = New System.Drawing.Point(394, 255)
        Me.LayoutControlItem3.MaxSize = New System.Drawing.Size(94, 29)
        Me.LayoutControlItem3.MinSize = New System.Drawing.Size(94, 29)
        Me.LayoutControlItem3.Name = "LayoutControlItem3"
        Me.LayoutControlItem3.Size = New System.Drawing.Size(94, 29)
        Me.LayoutControlItem3.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        Me.LayoutControlItem3.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem3.TextVisible = False
        '
        'msgLimit
        '
        Me.msgLimit.Buttons = System.Windows.Forms.MessageBoxButtons.OK
        Me.msgLimit.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.msgLimit.FormLocation = New System.Drawing.Point(0, 0)
        Me.msgLimit.ParentForm = Nothing
        Me.msgLimit.Text = "The context menu offers at most 5 icon packs. Untick one of them first."
        Me.msgLimit.Title = "Context Menu"
        Me.msgLimit.WinLocation = System.Windows.Forms.FormStartPosition.CenterScreen
        '
        'msgNoIcons
        '
        Me.msgNoIcons.Buttons = System.Windows.Forms.MessageBoxButtons.OK
        Me.msgNoIcons.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.msgNoIcons.FormLocation = New System.Drawing.Point(0, 0)
        Me.msgNoIcons.ParentForm = Nothing
        Me.msgNoIcons.Text = "The selected icon pack has no icons."
        Me.msgNoIcons.Title = "Context Menu"
        Me.msgNoIcons.WinLocation = System.Windows.Forms.FormStartPosition.CenterScreen
        '
        'ucShellSettings
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.LayoutControl1)
        Me.Name = "ucShellSettings"
        Me.Size = New System.Drawing.Size(492, 288)
        CType(Me.LayoutControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.LayoutControl1.ResumeLayout(False)
        CType(Me.dgv00, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgv01, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.EmptySpaceItem1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents LayoutControl1 As DevExpress.XtraLayout.LayoutControl
    Friend WithEvents LayoutControlGroup1 As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents dgv00 As DevExpress.XtraGrid.GridControl
    Friend WithEvents dgv01 As DevExpress.XtraGrid.Views.WinExplorer.WinExplorerView
    Friend WithEvents clmImage As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents clmTitle As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents clmSel As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents LayoutControlItem1 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents EmptySpaceItem1 As DevExpress.XtraLayout.EmptySpaceItem
    Friend WithEvents btnIcons As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnSave As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents LayoutControlItem2 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem3 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents msgLimit As TelvaLin.Message.Message
    Friend WithEvents msgNoIcons As TelvaLin.Message.Message
End Class
End Namespace
