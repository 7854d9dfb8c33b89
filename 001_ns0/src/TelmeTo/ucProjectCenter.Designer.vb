Namespace TelmeTo
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ucProjectCenter
    Inherits DevExpress.XtraEditors.XtraUserControl

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ucProjectCenter))
        Me.LayoutControl1 = New DevExpress.XtraLayout.LayoutControl()
        Me.btnImport = New DevExpress.XtraEditors.SimpleButton()
        Me.btnExport = New DevExpress.XtraEditors.SimpleButton()
        Me.btnDelete = New DevExpress.XtraEditors.SimpleButton()
        Me.dgv00 = New DevExpress.XtraGrid.GridControl()
        Me.dgv01 = New DevExpress.XtraGrid.Views.WinExplorer.WinExplorerView()
        Me.clmTitle = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.clmPreview = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.LayoutControlGroup1 = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.LayoutControlItem1 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.EmptySpaceItem1 = New DevExpress.XtraLayout.EmptySpaceItem()
        Me.LayoutControlItem2 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem3 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem4 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.msgDelete = New TelvaLin.Message.Message()
        Me.msgSelectProject = New TelvaLin.Message.Message()
        Me.msgTelvaLinProject = New TelvaLin.Message.Message()
        CType(Me.LayoutControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.LayoutControl1.SuspendLayout()
        CType(Me.dgv00, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgv01, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlGroup1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.EmptySpaceItem1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'LayoutControl1
        '
        Me.LayoutControl1.Controls.Add(Me.btnImport)
        Me.LayoutControl1.Controls.Add(Me.btnExport)
        Me.LayoutControl1.Controls.Add(Me.btnDelete)
        Me.LayoutControl1.Controls.Add(Me.dgv00)
        Me.LayoutControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LayoutControl1.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControl1.Name = "LayoutControl1"
        Me.LayoutControl1.Root = Me.LayoutControlGroup1
        Me.LayoutControl1.Size = New System.Drawing.Size(593, 366)
        Me.LayoutControl1.TabIndex = 1
        Me.LayoutControl1.Text = "LayoutControl1"
        '
        'btnImport
        '
        Me.btnImport.Image = CType(resources.GetObject("btnImport.Image"), System.Drawing.Image)
        Me.btnImport.Location = New System.Drawing.Point(313, 339)
        Me.btnImport.MinimumSize = New System.Drawing.Size(90, 25)
        Me.btnImport.Name = "btnImport"
        Me.btnImport.Size = New System.Drawing.Size(90, 25)
        Me.btnImport.StyleController = Me.LayoutControl1
        Me.btnImport.TabIndex = 16
        Me.btnImport.Text = "Import"
        '
        'btnExport
        '
        Me.btnExport.Image = CType(resources.GetObject("btnExport.Image"), System.Drawing.Image)
        Me.btnExport.Location = New System.Drawing.Point(407, 339)
        Me.btnExport.MinimumSize = New System.Drawing.Size(90, 25)
        Me.btnExport.Name = "btnExport"
        Me.btnExport.Size = New System.Drawing.Size(90, 25)
        Me.btnExport.StyleController = Me.LayoutControl1
        Me.btnExport.TabIndex = 16
        Me.btnExport.Text = "Export"
        '
        'btnDelete
        '
        Me.btnDelete.Image = CType(resources.GetObject("btnDelete.Image"), System.Drawing.Image)
        Me.btnDelete.Location = New System.Drawing.Point(501, 339)
        Me.btnDelete.MinimumSize = New System.Drawing.Size(90, 25)
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.Size = New System.Drawing.Size(90, 25)
        Me.btnDelete.StyleController = Me.LayoutControl1
        Me.btnDelete.TabIndex = 17
        Me.btnDelete.Text = "Delete"
        '
        'dgv00
        '
        Me.dgv00.Location = New System.Drawing.Point(2, 2)
        Me.dgv00.MainView = Me.dgv01
        Me.dgv00.Name = "dgv00"
        Me.dgv00.Size = New System.Drawing.Size(589, 333)
        Me.dgv00.TabIndex = 8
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
        'LayoutControlGroup1
        '
        Me.LayoutControlGroup1.EnableIndentsWithoutBorders = DevExpress.Utils.DefaultBoolean.[True]
        Me.LayoutControlGroup1.GroupBordersVisible = False
        Me.LayoutControlGroup1.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem1, Me.EmptySpaceItem1, Me.LayoutControlItem2, Me.LayoutControlItem3, Me.LayoutControlItem4})
        Me.LayoutControlGroup1.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlGroup1.Name = "LayoutControlGroup1"
        Me.LayoutControlGroup1.Padding = New DevExpress.XtraLayout.Utils.Padding(0, 0, 0, 0)
        Me.LayoutControlGroup1.Size = New System.Drawing.Size(593, 366)
        Me.LayoutControlGroup1.TextVisible = False
        '
        'LayoutControlItem1
        '
        Me.LayoutControlItem1.Control = Me.dgv00
        Me.LayoutControlItem1.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem1.Name = "LayoutControlItem1"
        Me.LayoutControlItem1.Size = New System.Drawing.Size(593, 337)
        Me.LayoutControlItem1.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem1.TextVisible = False
        '
        'EmptySpaceItem1
        '
        Me.EmptySpaceItem1.AllowHotTrack = False
        Me.EmptySpaceItem1.Location = New System.Drawing.Point(0, 337)
        Me.EmptySpaceItem1.Name = "EmptySpaceItem1"
        Me.EmptySpaceItem1.Size = New System.Drawing.Size(311, 29)
        Me.EmptySpaceItem1.TextSize = New System.Drawing.Size(0, 0)
        '
        'LayoutControlItem2
        '
        Me.LayoutControlItem2.Control = Me.btnDelete
        Me.LayoutControlItem2.Location = New System.Drawing.Point(499, 337)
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
        Me.LayoutControlItem3.Control = Me.btnExport
        Me.LayoutControlItem3.Location = New System.Drawing.Point(405, 337)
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
        Me.LayoutControlItem4.Control = Me.btnImport
        Me.LayoutControlItem4.Location = New System.Drawing.Point(311, 337)
        Me.LayoutControlItem4.MaxSize = New System.Drawing.Size(94, 29)
        Me.LayoutControlItem4.MinSize = New System.Drawing.Size(94, 29)
        Me.LayoutControlItem4.Name = "LayoutControlItem4"
        Me.LayoutControlItem4.Size = New System.Drawing.Size(94, 29)
        Me.LayoutControlItem4.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        Me.LayoutControlItem4.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem4.TextVisible = False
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
        'msgTelvaLinProject
        '
        Me.msgTelvaLinProject.Buttons = System.Windows.Forms.MessageBoxButtons.OK
        Me.msgTelvaLinProject.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.msgTelvaLinProject.FormLocation = New System.Drawing.Point(0, 0)
        Me.msgTelvaLinProject.ParentForm = Nothing
        Me.msgTelvaLinProject.Text = "You are not allowed to export the premium project."
        Me.msgTelvaLinProject.Title = "Export"
        Me.msgTelvaLinProject.WinLocation = System.Windows.Forms.FormStartPosition.CenterScreen
        '
        'ucProjectCenter
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.LayoutControl1)
        Me.Name = "ucProjectCenter"
        Me.Size = New System.Drawing.Size(593, 366)
        CType(Me.LayoutControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.LayoutControl1.ResumeLayout(False)
        CType(Me.dgv00, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgv01, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.EmptySpaceItem1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents LayoutControl1 As DevExpress.XtraLayout.LayoutControl
    Friend WithEvents LayoutControlGroup1 As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents dgv00 As DevExpress.XtraGrid.GridControl
    Friend WithEvents dgv01 As DevExpress.XtraGrid.Views.WinExplorer.WinExplorerView
    Friend WithEvents clmTitle As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents clmPreview As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents LayoutControlItem1 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents EmptySpaceItem1 As DevExpress.XtraLayout.EmptySpaceItem
    Friend WithEvents btnImport As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnExport As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnDelete As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents LayoutControlItem2 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem3 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem4 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents msgDelete As TelvaLin.Message.Message
    Friend WithEvents msgSelectProject As TelvaLin.Message.Message
    Friend WithEvents msgTelvaLinProject As TelvaLin.Message.Message
End Class
End Namespace
