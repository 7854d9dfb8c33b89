Namespace TelmeTo
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmIconMerege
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmIconMerege))
        Me.UcIconMerge1 = New ucIconMerge()
        Me.SuspendLayout()
        '
        'UcIconMerge1
        '
        Me.UcIconMerge1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.UcIconMerge1.Location = New System.Drawing.Point(0, 0)
        Me.UcIconMerge1.Name = "UcIconMerge1"
        Me.UcIconMerge1.Paths = CType(resources.GetObject("UcIconMerge1.Paths"), System.Collections.Generic.List(Of String))
        Me.UcIconMerge1.ShowSwitch = DevExpress.XtraLayout.Utils.LayoutVisibility.Always
        Me.UcIconMerge1.Size = New System.Drawing.Size(940, 591)
        Me.UcIconMerge1.TabIndex = 0
        '
        'frmIconMerege
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(940, 591)
        Me.Controls.Add(Me.UcIconMerge1)
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(950, 625)
        Me.Name = "frmIconMerege"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Icon Merge"
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents UcIconMerge1 As ucIconMerge
End Class
End Namespace
