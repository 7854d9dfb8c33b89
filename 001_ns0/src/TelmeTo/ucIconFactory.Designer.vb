Namespace TelmeTo
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ucIconFactory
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
        Me.cpcColor = New TelmeTo.ucColorSettings()
        Me.gc00 = New DevExpress.XtraGrid.GridControl()
        Me.dgv00 = New DevExpress.XtraGrid.Views.WinExplorer.WinExplorerView()
        Me.clmLogo = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.clmName = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.Canvas1 = New TelvaLin.Paint.Paint()
        Me.btnAddShape = New DevExpress.XtraEditors.SimpleButton()
        Me.btnAddImage = New DevExpress.XtraEditors.SimpleButton()
        Me.btnAddText = New DevExpress.XtraEditors.SimpleButton()
        Me.btnSaveProject = New DevExpress.XtraEditors.SimpleButton()
        Me.btnLoadProject = New DevExpress.XtraEditors.SimpleButton()
        Me.btnSwitchTo = New DevExpress.XtraEditors.SimpleButton()
        Me.btnApply = New DevExpress.XtraEditors.SimpleButton()
        Me.btnClose = New DevExpress.XtraEditors.SimpleButton()
        Me.LayoutControlGroup1 = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.LayoutControlItem1 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem2 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem3 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem4 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem5 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem6 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem7 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem8 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem9 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem10 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem11 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.EmptySpaceItem1 = New DevExpress.XtraLayout.EmptySpaceItem()
        Me.EmptySpaceItem2 = New DevExpress.XtraLayout.EmptySpaceItem()
        Me.ofdImage = New System.Windows.Forms.OpenFileDialog()
        CType(Me.LayoutControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gc00, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgv00, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlGroup1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.EmptySpaceItem1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.EmptySpaceItem2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.LayoutControl1.SuspendLayout()
        Me.SuspendLayout()
        '
        'LayoutControl1
        '
        Me.LayoutControl1.AllowCustomization = False
        Me.LayoutControl1.Controls.Add(Me.cpcColor)
        Me.LayoutControl1.Controls.Add(Me.gc00)
        Me.LayoutControl1.Controls.Add(Me.Canvas1)
        Me.LayoutControl1.Controls.Add(Me.btnAddShape)
        Me.LayoutControl1.Controls.Add(Me.btnAddImage)
        Me.LayoutControl1.Controls.Add(Me.btnAddText)
        Me.LayoutControl1.Controls.Add(Me.btnSaveProject)
        Me.LayoutControl1.Controls.Add(Me.btnLoadProject)
        Me.LayoutControl1.Controls.Add(Me.btnSwitchTo)
        Me.LayoutControl1.Controls.Add(Me.btnApply)
        Me.LayoutControl1.Controls.Add(Me.btnClose)
        Me.LayoutControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LayoutControl1.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControl1.Name = "LayoutControl1"
        Me.LayoutControl1.Root = Me.LayoutControlGroup1
        Me.LayoutControl1.Size = New System.Drawing.Size(940, 591)
        Me.LayoutControl1.TabIndex = 0
        Me.LayoutControl1.Text = "LayoutControl1"
        '
        'cpcColor
        '
        Me.cpcColor.Location = New System.Drawing.Point(9, 28)
        Me.cpcColor.Name = "cpcColor"
        Me.cpcColor.Size = New System.Drawing.Size(250, 74)
        Me.cpcColor.TabIndex = 1
        '
        'gc00
        '
        Me.gc00.Location = New System.Drawing.Point(9, 126)
        Me.gc00.MainView = Me.dgv00
        Me.gc00.MinimumSize = New System.Drawing.Size(250, 0)
        Me.gc00.Name = "gc00"
        Me.gc00.Size = New System.Drawing.Size(250, 423)
        Me.gc00.TabIndex = 2
        Me.gc00.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.dgv00})
        '
        'dgv00
        '
        Me.dgv00.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.clmLogo, Me.clmName})
        Me.dgv00.ColumnSet.ExtraLargeImageColumn = Me.clmLogo
        Me.dgv00.ColumnSet.LargeImageColumn = Me.clmLogo
        Me.dgv00.ColumnSet.MediumImageColumn = Me.clmLogo
        Me.dgv00.ColumnSet.SmallImageColumn = Me.clmLogo
        Me.dgv00.ColumnSet.TextColumn = Me.clmName
        Me.dgv00.GridControl = Me.gc00
        Me.dgv00.Name = "dgv00"
        Me.dgv00.OptionsView.Style = DevExpress.XtraGrid.Views.WinExplorer.WinExplorerViewStyle.Medium
        Me.dgv00.OptionsViewStyles.Content.ItemWidth = 228
        '
        'clmLogo
        '
        Me.clmLogo.Caption = "Logo"
        Me.clmLogo.FieldName = "clmLogo"
        Me.clmLogo.Name = "clmLogo"
        Me.clmLogo.Visible = True
        Me.clmLogo.VisibleIndex = 0
        '
        'clmName
        '
        Me.clmName.Caption = "Name"
        Me.clmName.FieldName = "clmPackName"
        Me.clmName.Name = "clmName"
        Me.clmName.Visible = True
        Me.clmName.VisibleIndex = 1
        '
        'Canvas1
        '
        Me.Canvas1.Location = New System.Drawing.Point(268, 9)
        Me.Canvas1.Name = "Canvas1"
        Me.Canvas1.Size = New System.Drawing.Size(440, 573)
        Me.Canvas1.TabIndex = 3
        '
        'btnAddShape
        '
        Me.btnAddShape.Image = Global.My.Resources.Resources.plus_16px
        Me.btnAddShape.Location = New System.Drawing.Point(717, 28)
        Me.btnAddShape.Name = "btnAddShape"
        Me.btnAddShape.Size = New System.Drawing.Size(214, 25)
        Me.btnAddShape.StyleController = Me.LayoutControl1
        Me.btnAddShape.TabIndex = 4
        Me.btnAddShape.Text = "Add Shape From Library"
        '
        'btnAddImage
        '
        Me.btnAddImage.Image = Global.My.Resources.Resources.pictures_folder_16px
        Me.btnAddImage.Location = New System.Drawing.Point(717, 57)
        Me.btnAddImage.Name = "btnAddImage"
        Me.btnAddImage.Size = New System.Drawing.Size(214, 25)
        Me.btnAddImage.StyleController = Me.LayoutControl1
        Me.btnAddImage.TabIndex = 5
        Me.btnAddImage.Text = "Add Image"
        '
        'btnAddText
        '
        Me.btnAddText.Image = Global.My.Resources.Resources.edit_16px
        Me.btnAddText.Location = New System.Drawing.Point(717, 86)
        Me.btnAddText.Name = "btnAddText"
        Me.btnAddText.Size = New System.Drawing.Size(214, 25)
        Me.btnAddText.StyleController = Me.LayoutControl1
        Me.btnAddText.TabIndex = 6
        Me.btnAddText.Text = "Add Text"
        '
        'btnSaveProject
        '
        Me.btnSaveProject.Image = Global.My.Resources.Resources.save_16px
        Me.btnSaveProject.Location = New System.Drawing.Point(717, 133)
        Me.btnSaveProject.Name = "btnSaveProject"
        Me.btnSaveProject.Size = New System.Drawing.Size(214, 25)
        Me.btnSaveProject.StyleController = Me.LayoutControl1
        Me.btnSaveProject.TabIndex = 7
        Me.btnSaveProject.Text = "Save Project"
        '
        'btnLoadProject
        '
        Me.btnLoadProject.Image = Global.My.Resources.Resources.folder_open
        Me.btnLoadProject.Location = New System.Drawing.Point(717, 162)
        Me.btnLoadProject.Name = "btnLoadProject"
        Me.btnLoadProject.Size = New System.Drawing.Size(214, 25)
        Me.btnLoadProject.StyleController = Me.LayoutControl1
        Me.btnLoadProject.TabIndex = 8
        Me.btnLoadProject.Text = "Load Project"
        '
        'btnSwitchTo
        '
        Me.btnSwitchTo.Image = Global.My.Resources.Resources.toolbox_16px
        Me.btnSwitchTo.Location = New System.Drawing.Point(9, 557)
        Me.btnSwitchTo.Name = "btnSwitchTo"
        Me.btnSwitchTo.Size = New System.Drawing.Size(120, 25)
        Me.btnSwitchTo.StyleController = Me.LayoutControl1
        Me.btnSwitchTo.TabIndex = 9
        Me.btnSwitchTo.Text = "Switch to..."
        '
        'btnApply
        '
        Me.btnApply.Image = Global.My.Resources.Resources.ok_16px
        Me.btnApply.Location = New System.Drawing.Point(745, 557)
        Me.btnApply.Name = "btnApply"
        Me.btnApply.Size = New System.Drawing.Size(90, 25)
        Me.btnApply.StyleController = Me.LayoutControl1
        Me.btnApply.TabIndex = 10
        Me.btnApply.Text = "Apply"
        '
        'btnClose
        '
        Me.btnClose.Image = Global.My.Resources.Resources.close_window_16px
        Me.btnClose.Location = New System.Drawing.Point(841, 557)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(90, 25)
        Me.btnClose.StyleController = Me.LayoutControl1
        Me.btnClose.TabIndex = 11
        Me.btnClose.Text = "Close"
        '
        'LayoutControlGroup1
        '
        Me.LayoutControlGroup1.EnableIndentsWithoutBorders = DevExpress.Utils.DefaultBoolean.[True]
        Me.LayoutControlGroup1.GroupBordersVisible = False
        Me.LayoutControlGroup1.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem1, Me.LayoutControlItem2, Me.LayoutControlItem3, Me.LayoutControlItem4, Me.LayoutControlItem5, Me.LayoutControlItem6, Me.LayoutControlItem7, Me.LayoutControlItem8, Me.LayoutControlItem9, Me.LayoutControlItem10, Me.LayoutControlItem11, Me.EmptySpaceItem1, Me.EmptySpaceItem2})
        Me.LayoutControlGroup1.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlGroup1.Name = "LayoutControlGroup1"
        Me.LayoutControlGroup1.Size = New System.Drawing.Size(940, 591)
        Me.LayoutControlGroup1.TextVisible = False
        '
        'LayoutControlItem1
        '
        Me.LayoutControlItem1.Control = Me.cpcColor
        Me.LayoutControlItem1.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem1.Name = "LayoutControlItem1"
        Me.LayoutControlItem1.Size = New System.Drawing.Size(254, 97)
        Me.LayoutControlItem1.Text = "Color:"
        Me.LayoutControlItem1.TextLocation = DevExpress.Utils.Locations.Top
        Me.LayoutControlItem1.TextSize = New System.Drawing.Size(52, 13)
        '
        'LayoutControlItem2
        '
        Me.LayoutControlItem2.Control = Me.gc00
        Me.LayoutControlItem2.Location = New System.Drawing.Point(0, 97)
        Me.LayoutControlItem2.Name = "LayoutControlItem2"
        Me.LayoutControlItem2.Size = New System.Drawing.Size(254, 446)
        Me.LayoutControlItem2.Text = "Template:"
        Me.LayoutControlItem2.TextLocation = DevExpress.Utils.Locations.Top
        Me.LayoutControlItem2.TextSize = New System.Drawing.Size(52, 13)
        '
        'LayoutControlItem3
        '
        Me.LayoutControlItem3.Control = Me.Canvas1
        Me.LayoutControlItem3.Location = New System.Drawing.Point(259, 0)
        Me.LayoutControlItem3.Name = "LayoutControlItem3"
        Me.LayoutControlItem3.Size = New System.Drawing.Size(444, 577)
        Me.LayoutControlItem3.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem3.TextVisible = False
        '
        'LayoutControlItem4
        '
        Me.LayoutControlItem4.Control = Me.btnAddShape
        Me.LayoutControlItem4.Location = New System.Drawing.Point(712, 23)
        Me.LayoutControlItem4.Name = "LayoutControlItem4"
        Me.LayoutControlItem4.Size = New System.Drawing.Size(218, 29)
        Me.LayoutControlItem4.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem4.TextVisible = False
        '
        'LayoutControlItem5
        '
        Me.LayoutControlItem5.Control = Me.btnAddImage
        Me.LayoutControlItem5.Location = New System.Drawing.Point(712, 52)
        Me.LayoutControlItem5.Name = "LayoutControlItem5"
        Me.LayoutControlItem5.Size = New System.Drawing.Size(218, 29)
        Me.LayoutControlItem5.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem5.TextVisible = False
        '
        'LayoutControlItem6
        '
        Me.LayoutControlItem6.Control = Me.btnAddText
        Me.LayoutControlItem6.Location = New System.Drawing.Point(712, 81)
        Me.LayoutControlItem6.Name = "LayoutControlItem6"
        Me.LayoutControlItem6.Size = New System.Drawing.Size(218, 29)
        Me.LayoutControlItem6.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem6.TextVisible = False
        '
        'LayoutControlItem7
        '
        Me.LayoutControlItem7.Control = Me.btnSaveProject
        Me.LayoutControlItem7.Location = New System.Drawing.Point(712, 128)
        Me.LayoutControlItem7.Name = "LayoutControlItem7"
        Me.LayoutControlItem7.Size = New System.Drawing.Size(218, 29)
        Me.LayoutControlItem7.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem7.TextVisible = False
        '
        'LayoutControlItem8
        '
        Me.LayoutControlItem8.Control = Me.btnLoadProject
        Me.LayoutControlItem8.Location = New System.Drawing.Point(712, 157)
        Me.LayoutControlItem8.Name = "LayoutControlItem8"
        Me.LayoutControlItem8.Size = New System.Drawing.Size(218, 29)
        Me.LayoutControlItem8.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem8.TextVisible = False
        '
        'LayoutControlItem9
        '
        Me.LayoutControlItem9.Control = Me.btnSwitchTo
        Me.LayoutControlItem9.Location = New System.Drawing.Point(4, 552)
        Me.LayoutControlItem9.Name = "LayoutControlItem9"
        Me.LayoutControlItem9.Size = New System.Drawing.Size(124, 29)
        Me.LayoutControlItem9.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem9.TextVisible = False
        '
        'LayoutControlItem10
        '
        Me.LayoutControlItem10.Control = Me.btnApply
        Me.LayoutControlItem10.Location = New System.Drawing.Point(740, 552)
        Me.LayoutControlItem10.Name = "LayoutControlItem10"
        Me.LayoutControlItem10.Size = New System.Drawing.Size(94, 29)
        Me.LayoutControlItem10.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem10.TextVisible = False
        '
        'LayoutControlItem11
        '
        Me.LayoutControlItem11.Control = Me.btnClose
        Me.LayoutControlItem11.Location = New System.Drawing.Point(836, 552)
        Me.LayoutControlItem11.Name = "LayoutControlItem11"
        Me.LayoutControlItem11.Size = New System.Drawing.Size(94, 29)
        Me.LayoutControlItem11.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem11.TextVisible = False
        '
        'EmptySpaceItem1
        '
        Me.EmptySpaceItem1.AllowHotTrack = False
        Me.EmptySpaceItem1.Location = New System.Drawing.Point(129, 548)
        Me.EmptySpaceItem1.Name = "EmptySpaceItem1"
        Me.EmptySpaceItem1.Size = New System.Drawing.Size(611, 29)
        Me.EmptySpaceItem1.TextSize = New System.Drawing.Size(0, 0)
        '
        'EmptySpaceItem2
        '
        Me.EmptySpaceItem2.AllowHotTrack = False
        Me.EmptySpaceItem2.Location = New System.Drawing.Point(703, 186)
        Me.EmptySpaceItem2.Name = "EmptySpaceItem2"
        Me.EmptySpaceItem2.Size = New System.Drawing.Size(233, 362)
        Me.EmptySpaceItem2.TextSize = New System.Drawing.Size(0, 0)
        '
        'ofdImage
        '
        Me.ofdImage.Filter = "Image Files|*.png;*.bmp;*.jpg;*.jpeg;*.gif"
        Me.ofdImage.Title = "Add Image"
        '
        'ucIconFactory
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.LayoutControl1)
        Me.Name = "ucIconFactory"
        Me.Size = New System.Drawing.Size(940, 591)
        CType(Me.LayoutControl1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gc00, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgv00, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.EmptySpaceItem1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.EmptySpaceItem2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.LayoutControl1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents LayoutControl1 As DevExpress.XtraLayout.LayoutControl
    Friend WithEvents cpcColor As TelmeTo.ucColorSettings
    Friend WithEvents gc00 As DevExpress.XtraGrid.GridControl
    Friend WithEvents dgv00 As DevExpress.XtraGrid.Views.WinExplorer.WinExplorerView
    Friend WithEvents clmLogo As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents clmName As DevExpress.XtraGrid.Columns.GridColumn
    Public WithEvents Canvas1 As TelvaLin.Paint.Paint
    Friend WithEvents btnAddShape As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnAddImage As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnAddText As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnSaveProject As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnLoadProject As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnSwitchTo As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnApply As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnClose As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents LayoutControlGroup1 As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents LayoutControlItem1 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem2 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem3 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem4 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem5 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem6 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem7 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem8 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem9 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem10 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem11 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents EmptySpaceItem1 As DevExpress.XtraLayout.EmptySpaceItem
    Friend WithEvents EmptySpaceItem2 As DevExpress.XtraLayout.EmptySpaceItem
    Friend WithEvents ofdImage As System.Windows.Forms.OpenFileDialog
End Class
End Namespace
