Namespace TelvaLin
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAddShape
    Inherits DevExpress.XtraEditors.XtraForm

    'Form overrides dispose to clean up the component list.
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
        Me.btnSearch = New DevExpress.XtraEditors.SimpleButton()
        Me.txtSearch = New DevExpress.XtraEditors.TextEdit()
        Me.chkTotal = New DevExpress.XtraEditors.CheckEdit()
        Me.chkGroup = New DevExpress.XtraEditors.CheckEdit()
        Me.gc01 = New DevExpress.XtraGrid.GridControl()
        Me.dgv02 = New DevExpress.XtraGrid.Views.WinExplorer.WinExplorerView()
        Me.clmImage = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.clmTitle = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.SearchControl1 = New DevExpress.XtraEditors.SearchControl()
        Me.btnApply = New DevExpress.XtraEditors.SimpleButton()
        Me.btnClose = New DevExpress.XtraEditors.SimpleButton()
        Me.msgUnRegistered = New TelvaLin.Message.Message()
        Me.lstGroups = New DevExpress.XtraEditors.ListBoxControl()
        CType(Me.txtSearch.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkTotal.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkGroup.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gc01, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgv02, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SearchControl1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lstGroups, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btnSearch
        '
        Me.btnSearch.Location = New System.Drawing.Point(633, 38)
        Me.btnSearch.Name = "btnSearch"
        Me.btnSearch.Size = New System.Drawing.Size(89, 20)
        Me.btnSearch.TabIndex = 35
        Me.btnSearch.Text = "Search"
        '
        'txtSearch
        '
        Me.txtSearch.Location = New System.Drawing.Point(322, 38)
        Me.txtSearch.Name = "txtSearch"
        Me.txtSearch.Size = New System.Drawing.Size(305, 20)
        Me.txtSearch.TabIndex = 34
        '
        'chkTotal
        '
        Me.chkTotal.Location = New System.Drawing.Point(12, 38)
        Me.chkTotal.Name = "chkTotal"
        Me.chkTotal.Properties.Caption = "Search in All Groups"
        Me.chkTotal.Properties.CheckStyle = CType(-1, DevExpress.XtraEditors.Controls.CheckStyles)
        Me.chkTotal.Properties.RadioGroupIndex = 1
        Me.chkTotal.Size = New System.Drawing.Size(124, 19)
        Me.chkTotal.TabIndex = 33
        Me.chkTotal.TabStop = False
        '
        'chkGroup
        '
        Me.chkGroup.EditValue = True
        Me.chkGroup.Location = New System.Drawing.Point(12, 12)
        Me.chkGroup.Name = "chkGroup"
        Me.chkGroup.Properties.Caption = "Search by Group"
        Me.chkGroup.Properties.CheckStyle = CType(-1, DevExpress.XtraEditors.Controls.CheckStyles)
        Me.chkGroup.Properties.RadioGroupIndex = 1
        Me.chkGroup.Size = New System.Drawing.Size(124, 19)
        Me.chkGroup.TabIndex = 32
        '
        'gc01
        '
        Me.gc01.Location = New System.Drawing.Point(322, 64)
        Me.gc01.MainView = Me.dgv02
        Me.gc01.Name = "gc01"
        Me.gc01.Size = New System.Drawing.Size(400, 329)
        Me.gc01.TabIndex = 29
        Me.gc01.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.dgv02})
        '
        'dgv02
        '
        Me.dgv02.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.clmImage, Me.clmTitle})
        Me.dgv02.ColumnSet.ExtraLargeImageColumn = Me.clmImage
        Me.dgv02.ColumnSet.LargeImageColumn = Me.clmImage
        Me.dgv02.ColumnSet.MediumImageColumn = Me.clmImage
        Me.dgv02.ColumnSet.SmallImageColumn = Me.clmImage
        Me.dgv02.ColumnSet.TextColumn = Me.clmTitle
        Me.dgv02.GridControl = Me.gc01
        Me.dgv02.Name = "dgv02"
        '
        'clmImage
        '
        Me.clmImage.Caption = "Image"
        Me.clmImage.FieldName = "clmImage"
        Me.clmImage.Name = "clmImage"
        Me.clmImage.Visible = True
        Me.clmImage.VisibleIndex = 0
        '
        'clmTitle
        '
        Me.clmTitle.Caption = "Title"
        Me.clmTitle.FieldName = "clmTitle"
        Me.clmTitle.Name = "clmTitle"
        Me.clmTitle.Visible = True
        Me.clmTitle.VisibleIndex = 0
        '
        'SearchControl1
        '
        Me.SearchControl1.Client = Me.gc01
        Me.SearchControl1.Location = New System.Drawing.Point(322, 12)
        Me.SearchControl1.Name = "SearchControl1"
        Me.SearchControl1.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Repository.ClearButton(), New DevExpress.XtraEditors.Repository.SearchButton()})
        Me.SearchControl1.Properties.Client = Me.gc01
        Me.SearchControl1.Size = New System.Drawing.Size(400, 20)
        Me.SearchControl1.TabIndex = 30
        '
        'btnApply
        '
        Me.btnApply.Image = Global.My.Resources.Resources.ok_16px
        Me.btnApply.Location = New System.Drawing.Point(538, 399)
        Me.btnApply.MinimumSize = New System.Drawing.Size(90, 25)
        Me.btnApply.Name = "btnApply"
        Me.btnApply.Size = New System.Drawing.Size(90, 25)
        Me.btnApply.TabIndex = 37
        Me.btnApply.Text = "OK"
        '
        'btnClose
        '
        Me.btnClose.Image = Global.My.Resources.Resources.close_window_16px
        Me.btnClose.Location = New System.Drawing.Point(632, 399)
        Me.btnClose.MinimumSize = New System.Drawing.Size(90, 25)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(90, 25)
        Me.btnClose.TabIndex = 36
        Me.btnClose.Text = "Cancel"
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
        'lstGroups
        '
        Me.lstGroups.Location = New System.Drawing.Point(12, 64)
        Me.lstGroups.Name = "lstGroups"
        Me.lstGroups.Size = New System.Drawing.Size(304, 329)
        Me.lstGroups.SortOrder = System.Windows.Forms.SortOrder.Ascending
        Me.lstGroups.TabIndex = 38
        '
        'frmAddShape
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(734, 436)
        Me.Controls.Add(Me.lstGroups)
        Me.Controls.Add(Me.btnApply)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.btnSearch)
        Me.Controls.Add(Me.txtSearch)
        Me.Controls.Add(Me.chkTotal)
        Me.Controls.Add(Me.chkGroup)
        Me.Controls.Add(Me.gc01)
        Me.Controls.Add(Me.SearchControl1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmAddShape"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Add Shape From Library"
        CType(Me.txtSearch.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkTotal.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkGroup.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gc01, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgv02, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SearchControl1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lstGroups, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btnSearch As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents txtSearch As DevExpress.XtraEditors.TextEdit
    Friend WithEvents chkTotal As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents chkGroup As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents gc01 As DevExpress.XtraGrid.GridControl
    Friend WithEvents dgv02 As DevExpress.XtraGrid.Views.WinExplorer.WinExplorerView
    Friend WithEvents clmImage As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents clmTitle As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents SearchControl1 As DevExpress.XtraEditors.SearchControl
    Friend WithEvents btnApply As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnClose As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents msgUnRegistered As TelvaLin.Message.Message
    Friend WithEvents lstGroups As DevExpress.XtraEditors.ListBoxControl
End Class
End Namespace
