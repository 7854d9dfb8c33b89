Namespace TelvaLinFolderIcon_Pro
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSaveProject
    Inherits DevExpress.XtraEditors.XtraForm

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    Private components As System.ComponentModel.IContainer

    Friend WithEvents LayoutControl1 As DevExpress.XtraLayout.LayoutControl
    Friend WithEvents LayoutControlGroup1 As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents dgv00 As DevExpress.XtraGrid.GridControl
    Friend WithEvents txtProjectName As DevExpress.XtraEditors.TextEdit
    Friend WithEvents rbUpdate As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents rbNew As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents LayoutControlItem1 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem2 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents EmptySpaceItem2 As DevExpress.XtraLayout.EmptySpaceItem
    Friend WithEvents LayoutControlItem3 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem4 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents btnApply As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents dgv01 As DevExpress.XtraGrid.Views.WinExplorer.WinExplorerView
    Friend WithEvents btnClose As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents LayoutControlItem5 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem6 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents clmTitle As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents clmPreview As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents msgProjectName As TelvaLin.Message.Message
    Friend WithEvents msgNoProject As TelvaLin.Message.Message
    Friend WithEvents msgSelectProject As TelvaLin.Message.Message
    Friend WithEvents msgUpdateProject As TelvaLin.Message.Message

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.LayoutControl1 = New DevExpress.XtraLayout.LayoutControl()
        Me.btnApply = New DevExpress.XtraEditors.SimpleButton()
        Me.dgv00 = New DevExpress.XtraGrid.GridControl()
        Me.dgv01 = New DevExpress.XtraGrid.Views.WinExplorer.WinExplorerView()
        Me.clmTitle = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.clmPreview = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.btnClose = New DevExpress.XtraEditors.SimpleButton()
        Me.txtProjectName = New DevExpress.XtraEditors.TextEdit()
        Me.rbUpdate = New DevExpress.XtraEditors.CheckEdit()
        Me.rbNew = New DevExpress.XtraEditors.CheckEdit()
        Me.LayoutControlGroup1 = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.LayoutControlItem1 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem2 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.EmptySpaceItem2 = New DevExpress.XtraLayout.EmptySpaceItem()
        Me.LayoutControlItem3 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem4 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem5 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem6 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.msgProjectName = New TelvaLin.Message.Message()
        Me.msgNoProject = New TelvaLin.Message.Message()
        Me.msgSelectProject = New TelvaLin.Message.Message()
        Me.msgUpdateProject = New TelvaLin.Message.Message()
        CType(Me.LayoutControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.LayoutControl1.SuspendLayout()
        CType(Me.dgv00, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgv01, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtProjectName.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.rbUpdate.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.rbNew.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlGroup1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.EmptySpaceItem2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem6, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'LayoutControl1
        '
        Me.LayoutControl1.AllowCustomization = False
        Me.LayoutControl1.Controls.Add(Me.btnApply)
        Me.LayoutControl1.Controls.Add(Me.dgv00)
        Me.LayoutControl1.Controls.Add(Me.btnClose)
        Me.LayoutControl1.Controls.Add(Me.txtProjectName)
        Me.LayoutControl1.Controls.Add(Me.rbUpdate)
        Me.LayoutControl1.Controls.Add(Me.rbNew)
        Me.LayoutControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LayoutControl1.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControl1.Name = "LayoutControl1"
        Me.LayoutControl1.Root = Me.LayoutControlGroup1
        Me.LayoutControl1.Size = New System.Drawing.Size(546, 371)
        Me.LayoutControl1.TabIndex = 0
        Me.LayoutControl1.Text = "LayoutControl1"
        '
        'btnApply
        '
        Me.btnApply.Image = Global.My.Resources.Resources.ok_16px
        Me.btnApply.Location = New System.Drawing.Point(350, 334)
        Me.btnApply.MinimumSize = New System.Drawing.Size(90, 25)
        Me.btnApply.Name = "btnApply"
        Me.btnApply.Size = New System.Drawing.Size(90, 25)
        Me.btnApply.StyleController = Me.LayoutControl1
        Me.btnApply.TabIndex = 14
        Me.btnApply.Text = "Save"
        '
        'dgv00
        '
        Me.dgv00.Location = New System.Drawing.Point(12, 84)
        Me.dgv00.MainView = Me.dgv01
        Me.dgv00.Name = "dgv00"
        Me.dgv00.Size = New System.Drawing.Size(522, 246)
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
        Me.btnClose.Location = New System.Drawing.Point(444, 334)
        Me.btnClose.MinimumSize = New System.Drawing.Size(90, 25)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(90, 25)
        Me.btnClose.StyleController = Me.LayoutControl1
        Me.btnClose.TabIndex = 13
        Me.btnClose.Text = "Cancel"
        '
        'txtProjectName
        '
        Me.txtProjectName.Location = New System.Drawing.Point(83, 36)
        Me.txtProjectName.Name = "txtProjectName"
        Me.txtProjectName.Size = New System.Drawing.Size(451, 20)
        Me.txtProjectName.StyleController = Me.LayoutControl1
        Me.txtProjectName.TabIndex = 6
        '
        'rbUpdate
        '
        Me.rbUpdate.Location = New System.Drawing.Point(12, 60)
        Me.rbUpdate.Name = "rbUpdate"
        Me.rbUpdate.Properties.Caption = "Update Existing Project"
        Me.rbUpdate.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.rbUpdate.Properties.RadioGroupIndex = 1
        Me.rbUpdate.Size = New System.Drawing.Size(522, 20)
        Me.rbUpdate.StyleController = Me.LayoutControl1
        Me.rbUpdate.TabIndex = 5
        Me.rbUpdate.TabStop = False
        '
        'rbNew
        '
        Me.rbNew.Location = New System.Drawing.Point(12, 12)
        Me.rbNew.Name = "rbNew"
        Me.rbNew.Properties.Caption = "Create New Project"
        Me.rbNew.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.rbNew.Properties.RadioGroupIndex = 1
        Me.rbNew.Size = New System.Drawing.Size(522, 20)
        Me.rbNew.StyleController = Me.LayoutControl1
        Me.rbNew.TabIndex = 4
        Me.rbNew.TabStop = False
        '
        'LayoutControlGroup1
        '
        Me.LayoutControlGroup1.EnableIndentsWithoutBorders = DevExpress.Utils.DefaultBoolean.[True]
        Me.LayoutControlGroup1.GroupBordersVisible = False
        Me.LayoutControlGroup1.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem1, Me.LayoutControlItem2, Me.EmptySpaceItem2, Me.LayoutControlItem3, Me.LayoutControlItem4, Me.LayoutControlItem5, Me.LayoutControlItem6})
        Me.LayoutControlGroup1.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlGroup1.Name = "LayoutControlGroup1"
        Me.LayoutControlGroup1.Size = New System.Drawing.Size(546, 371)
        Me.LayoutControlGroup1.TextVisible = False
        '
        'LayoutControlItem1
        '
        Me.LayoutControlItem1.Control = Me.rbNew
        Me.LayoutControlItem1.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem1.Name = "LayoutControlItem1"
        Me.LayoutControlItem1.Size = New System.Drawing.Size(526, 24)
        Me.LayoutControlItem1.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem1.TextVisible = False
        '
        'LayoutControlItem2
        '
        Me.LayoutControlItem2.Control = Me.rbUpdate
        Me.LayoutControlItem2.Location = New System.Drawing.Point(0, 48)
        Me.LayoutControlItem2.Name = "LayoutControlItem2"
        Me.LayoutControlItem2.Size = New System.Drawing.Size(526, 24)
        Me.LayoutControlItem2.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem2.TextVisible = False
        '
        'EmptySpaceItem2
        '
        Me.EmptySpaceItem2.AllowHotTrack = False
        Me.EmptySpaceItem2.Location = New System.Drawing.Point(0, 322)
        Me.EmptySpaceItem2.Name = "EmptySpaceItem2"
        Me.EmptySpaceItem2.Size = New System.Drawing.Size(338, 29)
        Me.EmptySpaceItem2.TextSize = New System.Drawing.Size(0, 0)
        '
        'LayoutControlItem3
        '
        Me.LayoutControlItem3.Control = Me.txtProjectName
        Me.LayoutControlItem3.Location = New System.Drawing.Point(0, 24)
        Me.LayoutControlItem3.Name = "LayoutControlItem3"
        Me.LayoutControlItem3.Size = New System.Drawing.Size(526, 24)
        Me.LayoutControlItem3.Text = "Project Name:"
        Me.LayoutControlItem3.TextSize = New System.Drawing.Size(68, 13)
        '
        'LayoutControlItem4
        '
        Me.LayoutControlItem4.Control = Me.dgv00
        Me.LayoutControlItem4.Location = New System.Drawing.Point(0, 72)
        Me.LayoutControlItem4.Name = "LayoutControlItem4"
        Me.LayoutControlItem4.Size = New System.Drawing.Size(526, 250)
        Me.LayoutControlItem4.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem4.TextVisible = False
        '
        'LayoutControlItem5
        '
        Me.LayoutControlItem5.Control = Me.btnClose
        Me.LayoutControlItem5.Location = New System.Drawing.Point(432, 322)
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
        Me.LayoutControlItem6.Control = Me.btnApply
        Me.LayoutControlItem6.Location = New System.Drawing.Point(338, 322)
        Me.LayoutControlItem6.MaxSize = New System.Drawing.Size(94, 29)
        Me.LayoutControlItem6.MinSize = New System.Drawing.Size(94, 29)
        Me.LayoutControlItem6.Name = "LayoutControlItem6"
        Me.LayoutControlItem6.Size = New System.Drawing.Size(94, 29)
        Me.LayoutControlItem6.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        Me.LayoutControlItem6.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem6.TextVisible = False
        '
        'msgProjectName
        '
        Me.msgProjectName.Buttons = System.Windows.Forms.MessageBoxButtons.OK
        Me.msgProjectName.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.msgProjectName.FormLocation = New System.Drawing.Point(0, 0)
        Me.msgProjectName.ParentForm = Nothing
        Me.msgProjectName.Text = "To continue please enter the project name."
        Me.msgProjectName.Title = "Project Name"
        Me.msgProjectName.WinLocation = System.Windows.Forms.FormStartPosition.CenterScreen
        '
        'msgNoProject
        '
        Me.msgNoProject.Buttons = System.Windows.Forms.MessageBoxButtons.OK
        Me.msgNoProject.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.msgNoProject.FormLocation = New System.Drawing.Point(0, 0)
        Me.msgNoProject.ParentForm = Nothing
        Me.msgNoProject.Text = "There is no project in the list to update."
        Me.msgNoProject.Title = "Project"
        Me.msgNoProject.WinLocation = System.Windows.Forms.FormStartPosition.CenterScreen
        '
        'msgSelectProject
        '
        Me.msgSelectProject.Buttons = System.Windows.Forms.MessageBoxButtons.OK
        Me.msgSelectProject.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.msgSelectProject.FormLocation = New System.Drawing.Point(0, 0)
        Me.msgSelectProject.ParentForm = Nothing
        Me.msgSelectProject.Text = "Please select the project from the list to update."
        Me.msgSelectProject.Title = "Update"
        Me.msgSelectProject.WinLocation = System.Windows.Forms.FormStartPosition.CenterScreen
        '
        'msgUpdateProject
        '
        Me.msgUpdateProject.Buttons = System.Windows.Forms.MessageBoxButtons.YesNo
        Me.msgUpdateProject.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.msgUpdateProject.FormLocation = New System.Drawing.Point(0, 0)
        Me.msgUpdateProject.ParentForm = Nothing
        Me.msgUpdateProject.Text = "Do you want to update the selected project?"
        Me.msgUpdateProject.Title = "Update"
        Me.msgUpdateProject.WinLocation = System.Windows.Forms.FormStartPosition.CenterScreen
        '
        'frmSaveProject
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(546, 371)
        Me.Controls.Add(Me.LayoutControl1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmSaveProject"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Save Project"
        CType(Me.LayoutControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.LayoutControl1.ResumeLayout(False)
        CType(Me.dgv00, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgv01, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtProjectName.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.rbUpdate.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.rbNew.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.EmptySpaceItem2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem6, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
End Namespace
