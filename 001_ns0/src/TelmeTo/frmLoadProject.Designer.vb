Namespace TelmeTo
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmLoadProject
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmLoadProject))
        Me.LayoutControl1 = New DevExpress.XtraLayout.LayoutControl
        Me.SimpleButton1 = New DevExpress.XtraEditors.SimpleButton
        Me.btnDelete = New DevExpress.XtraEditors.SimpleButton
        Me.btnOK = New DevExpress.XtraEditors.SimpleButton
        Me.dgv00 = New DevExpress.XtraGrid.GridControl
        Me.dgv01 = New DevExpress.XtraGrid.Views.WinExplorer.WinExplorerView
        Me.clmTitle = New DevExpress.XtraGrid.Columns.GridColumn
        Me.clmPreview = New DevExpress.XtraGrid.Columns.GridColumn
        Me.btnClose = New DevExpress.XtraEditors.SimpleButton
        Me.LayoutControlGroup1 = New DevExpress.XtraLayout.LayoutControlGroup
        Me.EmptySpaceItem2 = New DevExpress.XtraLayout.EmptySpaceItem
        Me.LayoutControlItem4 = New DevExpress.XtraLayout.LayoutControlItem
        Me.LayoutControlItem5 = New DevExpress.XtraLayout.LayoutControlItem
        Me.LayoutControlItem6 = New DevExpress.XtraLayout.LayoutControlItem
        Me.LayoutControlItem1 = New DevExpress.XtraLayout.LayoutControlItem
        Me.LayoutControlItem2 = New DevExpress.XtraLayout.LayoutControlItem
        Me.msgSelectProject = New TelvaLin.Message.Message
        Me.msgDelete = New TelvaLin.Message.Message
        CType(Me.LayoutControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.LayoutControl1.SuspendLayout()
        CType(Me.dgv00, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgv01, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlGroup1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.EmptySpaceItem2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'LayoutControl1
        '
        Me.LayoutControl1.AllowCustomization = False
        Me.LayoutControl1.Controls.Add(Me.SimpleButton1)
        Me.LayoutControl1.Controls.Add(Me.btnDelete)
        Me.LayoutControl1.Controls.Add(Me.btnOK)
        Me.LayoutControl1.Controls.Add(Me.dgv00)
        Me.LayoutControl1.Controls.Add(Me.btnClose)
        Me.LayoutControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LayoutControl1.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControl1.Name = "LayoutControl1"
        Me.LayoutControl1.Root = Me.LayoutControlGroup1
        Me.LayoutControl1.Size = New System.Drawing.Size(547, 348)
        Me.LayoutControl1.TabIndex = 1
        Me.LayoutControl1.Text = "LayoutControl1"
        '
        'SimpleButton1
        '
        Me.SimpleButton1.Image = Global.My.Resources.Resources.ok_16px
        Me.SimpleButton1.Location = New System.Drawing.Point(12, 311)
        Me.SimpleButton1.MinimumSize = New System.Drawing.Size(90, 25)
        Me.SimpleButton1.Name = "SimpleButton1"
        Me.SimpleButton1.Size = New System.Drawing.Size(91, 25)
        Me.SimpleButton1.StyleController = Me.LayoutControl1
        Me.SimpleButton1.TabIndex = 15
        Me.SimpleButton1.Text = "Open"
        '
        'btnDelete
        '
        Me.btnDelete.Image = CType(resources.GetObject("btnDelete.Image"), System.Drawing.Image)
        Me.btnDelete.Location = New System.Drawing.Point(257, 311)
        Me.btnDelete.MinimumSize = New System.Drawing.Size(90, 25)
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.Size = New System.Drawing.Size(90, 25)
        Me.btnDelete.StyleController = Me.LayoutControl1
        Me.btnDelete.TabIndex = 14
        Me.btnDelete.Text = "Delete"
        '
        'btnOK
        '
        Me.btnOK.Image = Global.My.Resources.Resources.ok_16px
        Me.btnOK.Location = New System.Drawing.Point(351, 311)
        Me.btnOK.MinimumSize = New System.Drawing.Size(90, 25)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(90, 25)
        Me.btnOK.StyleController = Me.LayoutControl1
        Me.btnOK.TabIndex = 14
        Me.btnOK.Text = "Open"
        '
        'dgv00
        '
        Me.dgv00.Location = New System.Drawing.Point(12, 12)
        Me.dgv00.MainView = Me.dgv01
        Me.dgv00.Name = "dgv00"
        Me.dgv00.Size = New System.Drawing.Size(523, 295)
        Me.dgv00.TabIndex = 7
        Me.dgv00.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.dgv01})
        '
        'dgv01
        '
        Me.dgv01.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.clmTitle, Me.clmPreview})
        Me.dgv01.ColumnSet.ExtraLargeImageColumn = Me.clmPreview
        Me.dgv01.ColumnSet.LargeImageColumn = Me.clmPreview
        Me.dgv01.ColumnSet.MediumImageColumn = Me.clmPreview
        Me.dgv01.ColumnSet.SmallImageColumn = Me.clmPreview
        Me.dgv01.ColumnSet.TextColumn = Me.clmTitle
        Me.dgv01.GridControl = Me.dgv00
        Me.dgv01.Name = "dgv01"
        '
        'clmTitle
        '
        Me.clmTitle.Caption = "Title"
        Me.clmTitle.FieldName = "clmTitle"
        Me.clmTitle.Name = "clmTitle"
        Me.clmTitle.OptionsColumn.AllowEdit = False
        Me.clmTitle.Visible = True
        Me.clmTitle.VisibleIndex = 0
        '
        'clmPreview
        '
        Me.clmPreview.Caption = "Preview"
        Me.clmPreview.FieldName = "clmPreview"
        Me.clmPreview.Name = "clmPreview"
        Me.clmPreview.OptionsColumn.AllowEdit = False
        Me.clmPreview.Visible = True
        Me.clmPreview.VisibleIndex = 0
        '
        'btnClose
        '
        Me.btnClose.Image = Global.My.Resources.Resources.cancel_16px
        Me.btnClose.Location = New System.Drawing.Point(445, 311)
        Me.btnClose.MinimumSize = New System.Drawing.Size(90, 25)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(90, 25)
        Me.btnClose.StyleController = Me.LayoutControl1
        Me.btnClose.TabIndex = 13
        Me.btnClose.Text = "Cancel"
        '
        'LayoutControlGroup1
        '
        Me.LayoutControlGroup1.EnableIndentsWithoutBorders = DevExpress.Utils.DefaultBoolean.[True]
        Me.LayoutControlGroup1.GroupBordersVisible = False
        Me.LayoutControlGroup1.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.EmptySpaceItem2, Me.LayoutControlItem4, Me.LayoutControlItem5, Me.LayoutControlItem6, Me.LayoutControlItem1, Me.LayoutControlItem2})
        Me.LayoutControlGroup1.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlGroup1.Name = "LayoutControlGroup1"
        Me.LayoutControlGroup1.Size = New System.Drawing.Size(547, 348)
        Me.LayoutControlGroup1.TextVisible = False
        '
        'EmptySpaceItem2
        '
        Me.EmptySpaceItem2.AllowHotTrack = False
        Me.EmptySpaceItem2.Location = New System.Drawing.Point(95, 299)
        Me.EmptySpaceItem2.Name = "EmptySpaceItem2"
        Me.EmptySpaceItem2.Size = New System.Drawing.Size(150, 29)
        Me.EmptySpaceItem2.TextSize = New System.Drawing.Size(0, 0)
        '
        'LayoutControlItem4
        '
        Me.LayoutControlItem4.Control = Me.dgv00
        Me.LayoutControlItem4.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem4.Name = "LayoutControlItem4"
        Me.LayoutControlItem4.Size = New System.Drawing.Size(527, 299)
        Me.LayoutControlItem4.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem4.TextVisible = False
        '
        'LayoutControlItem5
        '
        Me.LayoutControlItem5.Control = Me.btnClose
        Me.LayoutControlItem5.Location = New System.Drawing.Point(433, 299)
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
        Me.LayoutControlItem6.Control = Me.btnOK
        Me.LayoutControlItem6.Location = New System.Drawing.Point(339, 299)
        Me.LayoutControlItem6.MaxSize = New System.Drawing.Size(94, 29)
        Me.LayoutControlItem6.MinSize = New System.Drawing.Size(94, 29)
        Me.LayoutControlItem6.Name = "LayoutControlItem6"
        Me.LayoutControlItem6.Size = New System.Drawing.Size(94, 29)
        Me.LayoutControlItem6.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        Me.LayoutControlItem6.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem6.TextVisible = False
        '
        'LayoutControlItem1
        '
        Me.LayoutControlItem1.Control = Me.btnDelete
        Me.LayoutControlItem1.Location = New System.Drawing.Point(245, 299)
        Me.LayoutControlItem1.MaxSize = New System.Drawing.Size(94, 29)
        Me.LayoutControlItem1.MinSize = New System.Drawing.Size(94, 29)
        Me.LayoutControlItem1.Name = "LayoutControlItem1"
        Me.LayoutControlItem1.Size = New System.Drawing.Size(94, 29)
        Me.LayoutControlItem1.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        Me.LayoutControlItem1.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem1.TextVisible = False
        '
        'LayoutControlItem2
        '
        Me.LayoutControlItem2.Control = Me.SimpleButton1
        Me.LayoutControlItem2.Location = New System.Drawing.Point(0, 299)
        Me.LayoutControlItem2.Name = "LayoutControlItem2"
        Me.LayoutControlItem2.Size = New System.Drawing.Size(95, 29)
        Me.LayoutControlItem2.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem2.TextVisible = False
        '
        'msgSelectProject
        '
        Me.msgSelectProject.Buttons = System.Windows.Forms.MessageBoxButtons.OK
        Me.msgSelectProject.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.msgSelectProject.FormLocation = New System.Drawing.Point(0, 0)
        Me.msgSelectProject.ParentForm = Nothing
        Me.msgSelectProject.Text = "Please select the project from the list to continue."
        Me.msgSelectProject.Title = "Update"
        Me.msgSelectProject.WinLocation = System.Windows.Forms.FormStartPosition.CenterScreen
        '
        'msgDelete
        '
        Me.msgDelete.Buttons = System.Windows.Forms.MessageBoxButtons.YesNo
        Me.msgDelete.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.msgDelete.FormLocation = New System.Drawing.Point(0, 0)
        Me.msgDelete.ParentForm = Nothing
        Me.msgDelete.Text = "Do you want to delete the selected project?"
        Me.msgDelete.Title = "Delete"
        Me.msgDelete.WinLocation = System.Windows.Forms.FormStartPosition.CenterScreen
        '
        'frmLoadProject
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(547, 348)
        Me.Controls.Add(Me.LayoutControl1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmLoadProject"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Load Project"
        CType(Me.LayoutControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.LayoutControl1.ResumeLayout(False)
        CType(Me.dgv00, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgv01, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.EmptySpaceItem2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents LayoutControl1 As DevExpress.XtraLayout.LayoutControl
    Friend WithEvents btnOK As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents dgv00 As DevExpress.XtraGrid.GridControl
    Friend WithEvents dgv01 As DevExpress.XtraGrid.Views.WinExplorer.WinExplorerView
    Friend WithEvents clmTitle As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents clmPreview As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents btnClose As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents LayoutControlGroup1 As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents EmptySpaceItem2 As DevExpress.XtraLayout.EmptySpaceItem
    Friend WithEvents LayoutControlItem4 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem5 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem6 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents msgSelectProject As TelvaLin.Message.Message
    Friend WithEvents btnDelete As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents LayoutControlItem1 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents msgDelete As TelvaLin.Message.Message
    Friend WithEvents SimpleButton1 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents LayoutControlItem2 As DevExpress.XtraLayout.LayoutControlItem
End Class
End Namespace
