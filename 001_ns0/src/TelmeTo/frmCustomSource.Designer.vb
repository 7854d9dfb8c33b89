Namespace TelmeTo
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCustomSource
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
        Me.UcFrom1 = New ucFrom()
        Me.SuspendLayout()
        '
        'UcFrom1
        '
        Me.UcFrom1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.UcFrom1.IsCustomThumbnail = False
        Me.UcFrom1.Location = New System.Drawing.Point(0, 0)
        Me.UcFrom1.Name = "UcFrom1"
        Me.UcFrom1.Size = New System.Drawing.Size(689, 428)
        Me.UcFrom1.TabIndex = 0
        '
        'frmCustomSource
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(689, 428)
        Me.Controls.Add(Me.UcFrom1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmCustomSource"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "From Custom Source"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents UcFrom1 As ucFrom
End Class
End Namespace
