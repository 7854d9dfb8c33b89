Namespace TelmeTo
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmTexture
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmTexture))
        Me.UcTexture1 = New ucTexture()
        Me.SuspendLayout()
        '
        'UcTexture1
        '
        Me.UcTexture1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.UcTexture1.Location = New System.Drawing.Point(0, 0)
        Me.UcTexture1.Name = "UcTexture1"
        Me.UcTexture1.Paths = CType(resources.GetObject("UcTexture1.Paths"), System.Collections.Generic.List(Of String))
        Me.UcTexture1.ShowSwitch = DevExpress.XtraLayout.Utils.LayoutVisibility.Always
        Me.UcTexture1.Size = New System.Drawing.Size(940, 620)
        Me.UcTexture1.TabIndex = 0
        '
        'frmTexture
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(940, 620)
        Me.Controls.Add(Me.UcTexture1)
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(950, 625)
        Me.Name = "frmTexture"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Folder Texture"
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents UcTexture1 As ucTexture
End Class
End Namespace
