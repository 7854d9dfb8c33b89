Namespace TelmeTo
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmChangeWindows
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
        Me.dsTables = New System.Data.DataSet()
        Me.tblFolders = New System.Data.DataTable()
        Me.DataColumn1 = New System.Data.DataColumn()
        Me.DataColumn2 = New System.Data.DataColumn()
        Me.DataColumn3 = New System.Data.DataColumn()
        Me.UcWindowsIcons1 = New ucWindowsIcons()
        CType(Me.dsTables, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tblFolders, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'dsTables
        '
        Me.dsTables.DataSetName = "NewDataSet"
        Me.dsTables.Tables.AddRange(New System.Data.DataTable() {Me.tblFolders})
        '
        'tblFolders
        '
        Me.tblFolders.Columns.AddRange(New System.Data.DataColumn() {Me.DataColumn1, Me.DataColumn2, Me.DataColumn3})
        Me.tblFolders.TableName = "tblFolders"
        '
        'DataColumn1
        '
        Me.DataColumn1.ColumnName = "clmImage"
        Me.DataColumn1.DataType = GetType(Byte())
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
        'UcWindowsIcons1
        '
        Me.UcWindowsIcons1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.UcWindowsIcons1.Location = New System.Drawing.Point(0, 0)
        Me.UcWindowsIcons1.Name = "UcWindowsIcons1"
        Me.UcWindowsIcons1.Size = New System.Drawing.Size(736, 505)
        Me.UcWindowsIcons1.TabIndex = 0
        '
        'frmChangeWindows
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(736, 505)
        Me.Controls.Add(Me.UcWindowsIcons1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmChangeWindows"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Change With Windows Default Icons"
        CType(Me.dsTables, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tblFolders, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents dsTables As System.Data.DataSet
    Friend WithEvents tblFolders As System.Data.DataTable
    Friend WithEvents DataColumn1 As System.Data.DataColumn
    Friend WithEvents DataColumn2 As System.Data.DataColumn
    Friend WithEvents DataColumn3 As System.Data.DataColumn
    Friend WithEvents UcWindowsIcons1 As ucWindowsIcons
End Class
End Namespace
